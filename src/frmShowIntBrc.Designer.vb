<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowIntBrc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _lblIntMember1_3 As System.Windows.Forms.Label
    Public WithEvents _lblIntMember1_2 As System.Windows.Forms.Label
    Public WithEvents _lblIntMember1_1 As System.Windows.Forms.Label
    Public WithEvents _lblIntMember1_0 As System.Windows.Forms.Label
    Public WithEvents lblIntBrcType1 As System.Windows.Forms.Label
    Public WithEvents lblShowIntBrc As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShowIntBrc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._lblIntMember1_3 = New System.Windows.Forms.Label
        Me._lblIntMember1_2 = New System.Windows.Forms.Label
        Me._lblIntMember1_1 = New System.Windows.Forms.Label
        Me._lblIntMember1_0 = New System.Windows.Forms.Label
        Me.lblIntBrcType1 = New System.Windows.Forms.Label
        Me.lblShowIntBrc = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        '_lblIntMember1_3
        '
        Me._lblIntMember1_3.BackColor = System.Drawing.Color.White
        Me._lblIntMember1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIntMember1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIntMember1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIntMember1_3.Location = New System.Drawing.Point(248, 136)
        Me._lblIntMember1_3.Name = "_lblIntMember1_3"
        Me._lblIntMember1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIntMember1_3.Size = New System.Drawing.Size(24, 17)
        Me._lblIntMember1_3.TabIndex = 5
        Me._lblIntMember1_3.Text = "4"
        Me._lblIntMember1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIntMember1_2
        '
        Me._lblIntMember1_2.BackColor = System.Drawing.Color.White
        Me._lblIntMember1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIntMember1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIntMember1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIntMember1_2.Location = New System.Drawing.Point(128, 136)
        Me._lblIntMember1_2.Name = "_lblIntMember1_2"
        Me._lblIntMember1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIntMember1_2.Size = New System.Drawing.Size(24, 17)
        Me._lblIntMember1_2.TabIndex = 4
        Me._lblIntMember1_2.Text = "3"
        Me._lblIntMember1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIntMember1_1
        '
        Me._lblIntMember1_1.BackColor = System.Drawing.Color.White
        Me._lblIntMember1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIntMember1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIntMember1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIntMember1_1.Location = New System.Drawing.Point(240, 64)
        Me._lblIntMember1_1.Name = "_lblIntMember1_1"
        Me._lblIntMember1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIntMember1_1.Size = New System.Drawing.Size(24, 17)
        Me._lblIntMember1_1.TabIndex = 3
        Me._lblIntMember1_1.Text = "2"
        Me._lblIntMember1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lblIntMember1_0
        '
        Me._lblIntMember1_0.BackColor = System.Drawing.Color.White
        Me._lblIntMember1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblIntMember1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblIntMember1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblIntMember1_0.Location = New System.Drawing.Point(136, 64)
        Me._lblIntMember1_0.Name = "_lblIntMember1_0"
        Me._lblIntMember1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblIntMember1_0.Size = New System.Drawing.Size(24, 17)
        Me._lblIntMember1_0.TabIndex = 2
        Me._lblIntMember1_0.Text = "1"
        Me._lblIntMember1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIntBrcType1
        '
        Me.lblIntBrcType1.BackColor = System.Drawing.Color.White
        Me.lblIntBrcType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIntBrcType1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntBrcType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIntBrcType1.Location = New System.Drawing.Point(160, 232)
        Me.lblIntBrcType1.Name = "lblIntBrcType1"
        Me.lblIntBrcType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIntBrcType1.Size = New System.Drawing.Size(64, 25)
        Me.lblIntBrcType1.TabIndex = 1
        Me.lblIntBrcType1.Text = "Type 1"
        Me.lblIntBrcType1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblShowIntBrc
        '
        Me.lblShowIntBrc.BackColor = System.Drawing.Color.White
        Me.lblShowIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShowIntBrc.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowIntBrc.ForeColor = System.Drawing.Color.Red
        Me.lblShowIntBrc.Location = New System.Drawing.Point(104, 16)
        Me.lblShowIntBrc.Name = "lblShowIntBrc"
        Me.lblShowIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShowIntBrc.Size = New System.Drawing.Size(192, 24)
        Me.lblShowIntBrc.TabIndex = 0
        Me.lblShowIntBrc.Text = "Internal Brace Types"
        Me.lblShowIntBrc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShowIntBrc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(389, 284)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me._lblIntMember1_3, Me._lblIntMember1_2, Me._lblIntMember1_1, Me._lblIntMember1_0, Me.lblIntBrcType1, Me.lblShowIntBrc})
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowIntBrc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Internal Brace Types"
        Me.ResumeLayout(False)

    End Sub
End Class

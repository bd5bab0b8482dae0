<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowTplBrc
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
    Public WithEvents lblShowTplBrc As System.Windows.Forms.Label
    Public WithEvents lblTplBrcType1 As System.Windows.Forms.Label
    Public WithEvents lblTplBrcType2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShowTplBrc))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblShowTplBrc = New System.Windows.Forms.Label
        Me.lblTplBrcType1 = New System.Windows.Forms.Label
        Me.lblTplBrcType2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblShowTplBrc
        '
        Me.lblShowTplBrc.BackColor = System.Drawing.Color.White
        Me.lblShowTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShowTplBrc.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowTplBrc.ForeColor = System.Drawing.Color.Red
        Me.lblShowTplBrc.Location = New System.Drawing.Point(112, 16)
        Me.lblShowTplBrc.Name = "lblShowTplBrc"
        Me.lblShowTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShowTplBrc.Size = New System.Drawing.Size(216, 24)
        Me.lblShowTplBrc.TabIndex = 2
        Me.lblShowTplBrc.Text = "Top Lateral Brace Types"
        Me.lblShowTplBrc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTplBrcType1
        '
        Me.lblTplBrcType1.BackColor = System.Drawing.Color.White
        Me.lblTplBrcType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTplBrcType1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTplBrcType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTplBrcType1.Location = New System.Drawing.Point(294, 128)
        Me.lblTplBrcType1.Name = "lblTplBrcType1"
        Me.lblTplBrcType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTplBrcType1.Size = New System.Drawing.Size(48, 24)
        Me.lblTplBrcType1.TabIndex = 1
        Me.lblTplBrcType1.Text = "Type 1"
        Me.lblTplBrcType1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTplBrcType2
        '
        Me.lblTplBrcType2.BackColor = System.Drawing.Color.White
        Me.lblTplBrcType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTplBrcType2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTplBrcType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTplBrcType2.Location = New System.Drawing.Point(96, 128)
        Me.lblTplBrcType2.Name = "lblTplBrcType2"
        Me.lblTplBrcType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTplBrcType2.Size = New System.Drawing.Size(48, 24)
        Me.lblTplBrcType2.TabIndex = 0
        Me.lblTplBrcType2.Text = "Type 2"
        Me.lblTplBrcType2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmShowTplBrc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(432, 311)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblShowTplBrc, Me.lblTplBrcType1, Me.lblTplBrcType2})
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowTplBrc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Top Lateral Brace Types"
        Me.ResumeLayout(False)

    End Sub
End Class

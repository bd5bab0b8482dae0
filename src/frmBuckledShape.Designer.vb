Partial Class frmBuckledShape
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBuckledShape))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.lstAnalysis = New System.Windows.Forms.ListBox()
        Me.lstEigenvalue = New System.Windows.Forms.ListBox()
        Me.lstLocation = New System.Windows.Forms.ListBox()
        Me.lblAnalysis = New System.Windows.Forms.Label()
        Me.lblEigenvalue = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblBuckle = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(632, 592)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Text = "Cancel"
        '
        'lstAnalysis
        '
        Me.lstAnalysis.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAnalysis.IntegralHeight = False
        Me.lstAnalysis.ItemHeight = 18
        Me.lstAnalysis.Location = New System.Drawing.Point(426, 504)
        Me.lstAnalysis.Name = "lstAnalysis"
        Me.lstAnalysis.Size = New System.Drawing.Size(89, 22)
        Me.lstAnalysis.TabIndex = 1
        '
        'lstEigenvalue
        '
        Me.lstEigenvalue.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEigenvalue.IntegralHeight = False
        Me.lstEigenvalue.ItemHeight = 18
        Me.lstEigenvalue.Location = New System.Drawing.Point(426, 552)
        Me.lstEigenvalue.Name = "lstEigenvalue"
        Me.lstEigenvalue.Size = New System.Drawing.Size(89, 22)
        Me.lstEigenvalue.TabIndex = 2
        '
        'lstLocation
        '
        Me.lstLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLocation.IntegralHeight = False
        Me.lstLocation.ItemHeight = 18
        Me.lstLocation.Location = New System.Drawing.Point(426, 600)
        Me.lstLocation.Name = "lstLocation"
        Me.lstLocation.Size = New System.Drawing.Size(89, 22)
        Me.lstLocation.TabIndex = 3
        '
        'lblAnalysis
        '
        Me.lblAnalysis.BackColor = System.Drawing.SystemColors.Control
        Me.lblAnalysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnalysis.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnalysis.Location = New System.Drawing.Point(282, 504)
        Me.lblAnalysis.Name = "lblAnalysis"
        Me.lblAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnalysis.Size = New System.Drawing.Size(136, 25)
        Me.lblAnalysis.TabIndex = 15
        Me.lblAnalysis.Text = "Analysis Number"
        '
        'lblEigenvalue
        '
        Me.lblEigenvalue.BackColor = System.Drawing.SystemColors.Control
        Me.lblEigenvalue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEigenvalue.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEigenvalue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEigenvalue.Location = New System.Drawing.Point(282, 552)
        Me.lblEigenvalue.Name = "lblEigenvalue"
        Me.lblEigenvalue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEigenvalue.Size = New System.Drawing.Size(136, 25)
        Me.lblEigenvalue.TabIndex = 17
        Me.lblEigenvalue.Text = "Eigenvalue"
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.SystemColors.Control
        Me.lblLocation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLocation.Location = New System.Drawing.Point(282, 600)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLocation.Size = New System.Drawing.Size(136, 25)
        Me.lblLocation.TabIndex = 18
        Me.lblLocation.Text = "Location (feet)"
        '
        'lblBuckle
        '
        Me.lblBuckle.BackColor = System.Drawing.SystemColors.Control
        Me.lblBuckle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBuckle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuckle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBuckle.Location = New System.Drawing.Point(184, 8)
        Me.lblBuckle.Name = "lblBuckle"
        Me.lblBuckle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBuckle.Size = New System.Drawing.Size(432, 32)
        Me.lblBuckle.TabIndex = 19
        Me.lblBuckle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmBuckledShape
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(794, 639)
        Me.Controls.Add(Me.lblBuckle)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblEigenvalue)
        Me.Controls.Add(Me.lblAnalysis)
        Me.Controls.Add(Me.lstLocation)
        Me.Controls.Add(Me.lstEigenvalue)
        Me.Controls.Add(Me.lstAnalysis)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuckledShape"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buckled Shape"
        Me.ResumeLayout(False)

    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lstAnalysis As System.Windows.Forms.ListBox
    Friend WithEvents lstEigenvalue As System.Windows.Forms.ListBox
    Friend WithEvents lstLocation As System.Windows.Forms.ListBox
    Public WithEvents lblAnalysis As System.Windows.Forms.Label
    Public WithEvents lblEigenvalue As System.Windows.Forms.Label
    Public WithEvents lblLocation As System.Windows.Forms.Label
    Public WithEvents lblBuckle As System.Windows.Forms.Label
#End Region
End Class

Partial Class frmBucklingAnalysis
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Friend WithEvents cmdOkay As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents lblNofEigen As System.Windows.Forms.Label
	Public WithEvents txtNofEigen As System.Windows.Forms.TextBox
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBucklingAnalysis))
        Me.cmdOkay = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblNofEigen = New System.Windows.Forms.Label
        Me.txtNofEigen = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'cmdOkay
        '
        Me.cmdOkay.Location = New System.Drawing.Point(48, 64)
        Me.cmdOkay.Name = "cmdOkay"
        Me.cmdOkay.TabIndex = 2
        Me.cmdOkay.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(152, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'lblNofEigen
        '
        Me.lblNofEigen.Location = New System.Drawing.Point(56, 24)
        Me.lblNofEigen.Name = "lblNofEigen"
        Me.lblNofEigen.Size = New System.Drawing.Size(218, 16)
        Me.lblNofEigen.TabIndex = 0
        Me.lblNofEigen.Text = "Number of buckling modes desired (1 to 5)"
        '
        'txtNofEigen
        '
        Me.txtNofEigen.Location = New System.Drawing.Point(24, 20)
        Me.txtNofEigen.MaxLength = 1
        Me.txtNofEigen.Name = "txtNofEigen"
        Me.txtNofEigen.Size = New System.Drawing.Size(24, 20)
        Me.txtNofEigen.TabIndex = 1
        Me.txtNofEigen.Text = "2"
        Me.txtNofEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmBucklingAnalysis
        '
        Me.AcceptButton = Me.cmdOkay
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(280, 101)
        Me.Controls.Add(Me.txtNofEigen)
        Me.Controls.Add(Me.lblNofEigen)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOkay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBucklingAnalysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buckling Analysis"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

Partial Class frmAbout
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
	Friend WithEvents lblProgram As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.cmdOkay = New System.Windows.Forms.Button
        Me.lblProgram = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdOkay
        '
        Me.cmdOkay.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOkay.Location = New System.Drawing.Point(102, 64)
        Me.cmdOkay.Name = "cmdOkay"
        Me.cmdOkay.TabIndex = 1
        Me.cmdOkay.Text = "OK"
        '
        'lblProgram
        '
        Me.lblProgram.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgram.Location = New System.Drawing.Point(16, 20)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(248, 24)
        Me.lblProgram.TabIndex = 0
        Me.lblProgram.Text = "DalroLin 2.0"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AcceptButton = Me.cmdOkay
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdOkay
        Me.ClientSize = New System.Drawing.Size(280, 101)
        Me.Controls.Add(Me.lblProgram)
        Me.Controls.Add(Me.cmdOkay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About DalroLin 2.0"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

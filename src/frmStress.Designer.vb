Friend Partial Class frmStress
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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStress))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdTabNormal = New System.Windows.Forms.Button
		Me.cmdTabShear = New System.Windows.Forms.Button
		Me.StressGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblStress = New System.Windows.Forms.Label
		Me.lblPoint = New System.Windows.Forms.Label
		Me.cboPoint = New System.Windows.Forms.ComboBox
		Me.fraStress = New System.Windows.Forms.GroupBox
		Me.optTotal = New System.Windows.Forms.RadioButton
		Me.optIncremental = New System.Windows.Forms.RadioButton
		CType(Me.StressGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraStress.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(632, 480)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Cancel"
		'
		'cmdTabNormal
		'
		Me.cmdTabNormal.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabNormal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabNormal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabNormal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabNormal.Location = New System.Drawing.Point(24, 480)
		Me.cmdTabNormal.Name = "cmdTabNormal"
		Me.cmdTabNormal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabNormal.Size = New System.Drawing.Size(144, 33)
		Me.cmdTabNormal.TabIndex = 3
		Me.cmdTabNormal.Text = "Tabulate Normal Stress"
		'
		'cmdTabShear
		'
		Me.cmdTabShear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabShear.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabShear.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabShear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabShear.Location = New System.Drawing.Point(224, 480)
		Me.cmdTabShear.Name = "cmdTabShear"
		Me.cmdTabShear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabShear.Size = New System.Drawing.Size(144, 33)
		Me.cmdTabShear.TabIndex = 1
		Me.cmdTabShear.Text = "Tabulate Shear Stress"
		'
		'StressGrid
		'
		Me.StressGrid.Location = New System.Drawing.Point(24, 48)
		Me.StressGrid.Name = "StressGrid"
		Me.StressGrid.OcxState = CType(resources.GetObject("StressGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.StressGrid.Size = New System.Drawing.Size(753, 417)
		Me.StressGrid.TabIndex = 0
		Me.StressGrid.TabStop = False
		'
		'lblStress
		'
		Me.lblStress.BackColor = System.Drawing.SystemColors.Control
		Me.lblStress.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStress.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStress.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStress.Location = New System.Drawing.Point(24, 8)
		Me.lblStress.Name = "lblStress"
		Me.lblStress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStress.Size = New System.Drawing.Size(336, 33)
		Me.lblStress.TabIndex = 8
		Me.lblStress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblPoint
		'
		Me.lblPoint.Location = New System.Drawing.Point(424, 16)
		Me.lblPoint.Name = "lblPoint"
		Me.lblPoint.Size = New System.Drawing.Size(80, 21)
		Me.lblPoint.TabIndex = 10
		Me.lblPoint.Text = "Section Point"
		Me.lblPoint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboPoint
		'
		Me.cboPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPoint.Location = New System.Drawing.Point(512, 16)
		Me.cboPoint.Name = "cboPoint"
		Me.cboPoint.Size = New System.Drawing.Size(64, 21)
		Me.cboPoint.TabIndex = 11
		'
		'fraStress
		'
		Me.fraStress.BackColor = System.Drawing.SystemColors.Control
		Me.fraStress.Controls.Add(Me.optTotal)
		Me.fraStress.Controls.Add(Me.optIncremental)
		Me.fraStress.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStress.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraStress.Location = New System.Drawing.Point(630, 8)
		Me.fraStress.Name = "fraStress"
		Me.fraStress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStress.Size = New System.Drawing.Size(146, 33)
		Me.fraStress.TabIndex = 9
		Me.fraStress.TabStop = False
		'
		'optTotal
		'
		Me.optTotal.BackColor = System.Drawing.SystemColors.Control
		Me.optTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTotal.Location = New System.Drawing.Point(96, 8)
		Me.optTotal.Name = "optTotal"
		Me.optTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTotal.Size = New System.Drawing.Size(48, 21)
		Me.optTotal.TabIndex = 6
		Me.optTotal.TabStop = True
		Me.optTotal.Text = "Total"
		'
		'optIncremental
		'
		Me.optIncremental.BackColor = System.Drawing.SystemColors.Control
		Me.optIncremental.Cursor = System.Windows.Forms.Cursors.Default
		Me.optIncremental.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optIncremental.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optIncremental.Location = New System.Drawing.Point(8, 8)
		Me.optIncremental.Name = "optIncremental"
		Me.optIncremental.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optIncremental.Size = New System.Drawing.Size(81, 21)
		Me.optIncremental.TabIndex = 5
		Me.optIncremental.TabStop = True
		Me.optIncremental.Text = "Incremental"
		'
		'frmStress
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(801, 535)
		Me.Controls.Add(Me.fraStress)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdTabNormal)
		Me.Controls.Add(Me.cmdTabShear)
		Me.Controls.Add(Me.StressGrid)
		Me.Controls.Add(Me.lblStress)
		Me.Controls.Add(Me.lblPoint)
		Me.Controls.Add(Me.cboPoint)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmStress"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Stresses"
		CType(Me.StressGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraStress.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdTabNormal As System.Windows.Forms.Button
    Public WithEvents cmdTabShear As System.Windows.Forms.Button
    Public WithEvents StressGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblStress As System.Windows.Forms.Label
    Public WithEvents lblPoint As System.Windows.Forms.Label
    Public WithEvents cboPoint As System.Windows.Forms.ComboBox
    Public WithEvents optTotal As System.Windows.Forms.RadioButton
    Public WithEvents optIncremental As System.Windows.Forms.RadioButton
    Public WithEvents fraStress As System.Windows.Forms.GroupBox
#End Region 
End Class

Friend Partial Class frmCsecForces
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCsecForces))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdPlotTorque = New System.Windows.Forms.Button
		Me.cmdPlotMoment = New System.Windows.Forms.Button
		Me.cmdPlotShear = New System.Windows.Forms.Button
		Me.cmdTabTorque = New System.Windows.Forms.Button
		Me.cmdTabMoment = New System.Windows.Forms.Button
		Me.cmdTabShear = New System.Windows.Forms.Button
		Me.CsecForGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblCsecFor = New System.Windows.Forms.Label
		Me.fraCsecForces = New System.Windows.Forms.GroupBox
		Me.optTotal = New System.Windows.Forms.RadioButton
		Me.optIncremental = New System.Windows.Forms.RadioButton
		CType(Me.CsecForGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraCsecForces.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(632, 528)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Cancel"
		'
		'cmdPlotTorque
		'
		Me.cmdPlotTorque.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotTorque.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotTorque.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlotTorque.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotTorque.Location = New System.Drawing.Point(424, 528)
		Me.cmdPlotTorque.Name = "cmdPlotTorque"
		Me.cmdPlotTorque.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotTorque.Size = New System.Drawing.Size(144, 33)
		Me.cmdPlotTorque.TabIndex = 6
		Me.cmdPlotTorque.Text = "Plot Torsion Diagram"
		'
		'cmdPlotMoment
		'
		Me.cmdPlotMoment.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotMoment.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotMoment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlotMoment.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotMoment.Location = New System.Drawing.Point(224, 528)
		Me.cmdPlotMoment.Name = "cmdPlotMoment"
		Me.cmdPlotMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotMoment.Size = New System.Drawing.Size(144, 33)
		Me.cmdPlotMoment.TabIndex = 5
		Me.cmdPlotMoment.Text = "Plot Moment Diagram"
		'
		'cmdPlotShear
		'
		Me.cmdPlotShear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotShear.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotShear.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlotShear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotShear.Location = New System.Drawing.Point(24, 528)
		Me.cmdPlotShear.Name = "cmdPlotShear"
		Me.cmdPlotShear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotShear.Size = New System.Drawing.Size(144, 33)
		Me.cmdPlotShear.TabIndex = 4
		Me.cmdPlotShear.Text = "Plot Shear Diagram"
		'
		'cmdTabTorque
		'
		Me.cmdTabTorque.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabTorque.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabTorque.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabTorque.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabTorque.Location = New System.Drawing.Point(424, 480)
		Me.cmdTabTorque.Name = "cmdTabTorque"
		Me.cmdTabTorque.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabTorque.Size = New System.Drawing.Size(144, 33)
		Me.cmdTabTorque.TabIndex = 3
		Me.cmdTabTorque.Text = "Tabulate Torque"
		'
		'cmdTabMoment
		'
		Me.cmdTabMoment.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabMoment.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabMoment.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabMoment.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabMoment.Location = New System.Drawing.Point(224, 480)
		Me.cmdTabMoment.Name = "cmdTabMoment"
		Me.cmdTabMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabMoment.Size = New System.Drawing.Size(144, 33)
		Me.cmdTabMoment.TabIndex = 2
		Me.cmdTabMoment.Text = "Tabulate Moment"
		'
		'cmdTabShear
		'
		Me.cmdTabShear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabShear.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabShear.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabShear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabShear.Location = New System.Drawing.Point(24, 480)
		Me.cmdTabShear.Name = "cmdTabShear"
		Me.cmdTabShear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabShear.Size = New System.Drawing.Size(144, 33)
		Me.cmdTabShear.TabIndex = 1
		Me.cmdTabShear.Text = "Tabulate Shear"
		'
		'CsecForGrid
		'
		Me.CsecForGrid.Location = New System.Drawing.Point(24, 48)
		Me.CsecForGrid.Name = "CsecForGrid"
		Me.CsecForGrid.OcxState = CType(resources.GetObject("CsecForGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.CsecForGrid.Size = New System.Drawing.Size(753, 417)
		Me.CsecForGrid.TabIndex = 0
		Me.CsecForGrid.TabStop = False
		'
		'lblCsecFor
		'
		Me.lblCsecFor.BackColor = System.Drawing.SystemColors.Control
		Me.lblCsecFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCsecFor.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCsecFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCsecFor.Location = New System.Drawing.Point(24, 8)
		Me.lblCsecFor.Name = "lblCsecFor"
		Me.lblCsecFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCsecFor.Size = New System.Drawing.Size(336, 33)
		Me.lblCsecFor.TabIndex = 8
		Me.lblCsecFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'fraCsecForces
		'
		Me.fraCsecForces.BackColor = System.Drawing.SystemColors.Control
		Me.fraCsecForces.Controls.Add(Me.optTotal)
		Me.fraCsecForces.Controls.Add(Me.optIncremental)
		Me.fraCsecForces.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraCsecForces.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraCsecForces.Location = New System.Drawing.Point(630, 8)
		Me.fraCsecForces.Name = "fraCsecForces"
		Me.fraCsecForces.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraCsecForces.Size = New System.Drawing.Size(146, 33)
		Me.fraCsecForces.TabIndex = 9
		Me.fraCsecForces.TabStop = False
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
		'frmCsecForces
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(801, 583)
		Me.Controls.Add(Me.fraCsecForces)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdPlotTorque)
		Me.Controls.Add(Me.cmdPlotMoment)
		Me.Controls.Add(Me.cmdPlotShear)
		Me.Controls.Add(Me.cmdTabTorque)
		Me.Controls.Add(Me.cmdTabMoment)
		Me.Controls.Add(Me.cmdTabShear)
		Me.Controls.Add(Me.CsecForGrid)
		Me.Controls.Add(Me.lblCsecFor)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCsecForces"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Cross Sectional Forces"
		CType(Me.CsecForGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraCsecForces.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdPlotTorque As System.Windows.Forms.Button
    Public WithEvents cmdPlotMoment As System.Windows.Forms.Button
    Public WithEvents cmdPlotShear As System.Windows.Forms.Button
    Public WithEvents cmdTabTorque As System.Windows.Forms.Button
    Public WithEvents cmdTabMoment As System.Windows.Forms.Button
    Public WithEvents cmdTabShear As System.Windows.Forms.Button
    Public WithEvents CsecForGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblCsecFor As System.Windows.Forms.Label
    Public WithEvents optTotal As System.Windows.Forms.RadioButton
    Public WithEvents optIncremental As System.Windows.Forms.RadioButton
    Public WithEvents fraCsecForces As System.Windows.Forms.GroupBox
#End Region 
End Class

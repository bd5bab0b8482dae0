<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInternalBrace
	Inherits System.Windows.Forms.Form

	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lstMember As System.Windows.Forms.ListBox
	Public WithEvents cmdPlotTotFor As System.Windows.Forms.Button
	Public WithEvents cmdPlotIncFor As System.Windows.Forms.Button
	Public WithEvents cmdTabTotFor As System.Windows.Forms.Button
	Public WithEvents cmdTabIncFor As System.Windows.Forms.Button
	Public WithEvents IntForGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblIntBrc As System.Windows.Forms.Label
	Public WithEvents lblMember As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmInternalBrace))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.lstMember = New System.Windows.Forms.ListBox
		Me.cmdPlotTotFor = New System.Windows.Forms.Button
		Me.cmdPlotIncFor = New System.Windows.Forms.Button
		Me.cmdTabTotFor = New System.Windows.Forms.Button
		Me.cmdTabIncFor = New System.Windows.Forms.Button
		Me.IntForGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblIntBrc = New System.Windows.Forms.Label
		Me.lblMember = New System.Windows.Forms.Label
		CType(Me.IntForGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(624, 584)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel.TabIndex = 7
		Me.cmdCancel.Text = "Cancel"
		'
		'lstMember
		'
		Me.lstMember.BackColor = System.Drawing.SystemColors.Window
		Me.lstMember.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstMember.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstMember.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstMember.IntegralHeight = False
		Me.lstMember.ItemHeight = 18
		Me.lstMember.Location = New System.Drawing.Point(472, 568)
		Me.lstMember.Name = "lstMember"
		Me.lstMember.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstMember.Size = New System.Drawing.Size(88, 22)
		Me.lstMember.TabIndex = 6
		'
		'cmdPlotTotFor
		'
		Me.cmdPlotTotFor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotTotFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotTotFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlotTotFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotTotFor.Location = New System.Drawing.Point(240, 584)
		Me.cmdPlotTotFor.Name = "cmdPlotTotFor"
		Me.cmdPlotTotFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotTotFor.Size = New System.Drawing.Size(177, 33)
		Me.cmdPlotTotFor.TabIndex = 4
		Me.cmdPlotTotFor.Text = "Plot Total Forces"
		'
		'cmdPlotIncFor
		'
		Me.cmdPlotIncFor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlotIncFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPlotIncFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlotIncFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlotIncFor.Location = New System.Drawing.Point(24, 584)
		Me.cmdPlotIncFor.Name = "cmdPlotIncFor"
		Me.cmdPlotIncFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPlotIncFor.Size = New System.Drawing.Size(177, 33)
		Me.cmdPlotIncFor.TabIndex = 3
		Me.cmdPlotIncFor.Text = "Plot Incremental Forces"
		'
		'cmdTabTotFor
		'
		Me.cmdTabTotFor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabTotFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabTotFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabTotFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabTotFor.Location = New System.Drawing.Point(240, 536)
		Me.cmdTabTotFor.Name = "cmdTabTotFor"
		Me.cmdTabTotFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabTotFor.Size = New System.Drawing.Size(177, 33)
		Me.cmdTabTotFor.TabIndex = 2
		Me.cmdTabTotFor.Text = "Tabulate Total Forces"
		'
		'cmdTabIncFor
		'
		Me.cmdTabIncFor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTabIncFor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTabIncFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTabIncFor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTabIncFor.Location = New System.Drawing.Point(24, 536)
		Me.cmdTabIncFor.Name = "cmdTabIncFor"
		Me.cmdTabIncFor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTabIncFor.Size = New System.Drawing.Size(177, 33)
		Me.cmdTabIncFor.TabIndex = 1
		Me.cmdTabIncFor.Text = "Tabulate Incremental Forces"
		'
		'IntForGrid
		'
		Me.IntForGrid.Location = New System.Drawing.Point(24, 48)
		Me.IntForGrid.Name = "IntForGrid"
		Me.IntForGrid.OcxState = CType(resources.GetObject("IntForGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.IntForGrid.Size = New System.Drawing.Size(745, 465)
		Me.IntForGrid.TabIndex = 0
		Me.IntForGrid.TabStop = False
		'
		'lblIntBrc
		'
		Me.lblIntBrc.BackColor = System.Drawing.SystemColors.Control
		Me.lblIntBrc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIntBrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIntBrc.Location = New System.Drawing.Point(24, 8)
		Me.lblIntBrc.Name = "lblIntBrc"
		Me.lblIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIntBrc.Size = New System.Drawing.Size(433, 33)
		Me.lblIntBrc.TabIndex = 8
		Me.lblIntBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblMember
		'
		Me.lblMember.BackColor = System.Drawing.SystemColors.Control
		Me.lblMember.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMember.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMember.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember.Location = New System.Drawing.Point(456, 544)
		Me.lblMember.Name = "lblMember"
		Me.lblMember.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMember.Size = New System.Drawing.Size(136, 25)
		Me.lblMember.TabIndex = 5
		Me.lblMember.Text = "Member Number"
		Me.lblMember.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmInternalBrace
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(794, 640)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.lstMember)
		Me.Controls.Add(Me.cmdPlotTotFor)
		Me.Controls.Add(Me.cmdPlotIncFor)
		Me.Controls.Add(Me.cmdTabTotFor)
		Me.Controls.Add(Me.cmdTabIncFor)
		Me.Controls.Add(Me.IntForGrid)
		Me.Controls.Add(Me.lblIntBrc)
		Me.Controls.Add(Me.lblMember)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInternalBrace"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Internal Brace Forces"
		CType(Me.IntForGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
End Class

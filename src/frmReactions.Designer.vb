<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReactions
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer
	Private WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents ReactionGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents optTotal As System.Windows.Forms.RadioButton
	Public WithEvents optIncremental As System.Windows.Forms.RadioButton
	Public WithEvents lblReactions As System.Windows.Forms.Label
	Public WithEvents fraReactions As System.Windows.Forms.GroupBox

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReactions))
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.ReactionGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.optTotal = New System.Windows.Forms.RadioButton
		Me.optIncremental = New System.Windows.Forms.RadioButton
		Me.lblReactions = New System.Windows.Forms.Label
		Me.fraReactions = New System.Windows.Forms.GroupBox
		CType(Me.ReactionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraReactions.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(132, 272)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel.TabIndex = 0
		Me.cmdCancel.Text = "Cancel"
		'
		'ReactionGrid
		'
		Me.ReactionGrid.Location = New System.Drawing.Point(16, 64)
		Me.ReactionGrid.Name = "ReactionGrid"
		Me.ReactionGrid.OcxState = CType(resources.GetObject("ReactionGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.ReactionGrid.Size = New System.Drawing.Size(376, 192)
		Me.ReactionGrid.TabIndex = 1
		Me.ReactionGrid.TabStop = False
		'
		'optTotal
		'
		Me.optTotal.BackColor = System.Drawing.SystemColors.Control
		Me.optTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTotal.Location = New System.Drawing.Point(104, 8)
		Me.optTotal.Name = "optTotal"
		Me.optTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTotal.Size = New System.Drawing.Size(48, 21)
		Me.optTotal.TabIndex = 7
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
		Me.optIncremental.Size = New System.Drawing.Size(80, 21)
		Me.optIncremental.TabIndex = 8
		Me.optIncremental.TabStop = True
		Me.optIncremental.Text = "Incremental"
		'
		'lblReactions
		'
		Me.lblReactions.BackColor = System.Drawing.SystemColors.Control
		Me.lblReactions.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblReactions.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblReactions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblReactions.Location = New System.Drawing.Point(16, 14)
		Me.lblReactions.Name = "lblReactions"
		Me.lblReactions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblReactions.Size = New System.Drawing.Size(224, 33)
		Me.lblReactions.TabIndex = 9
		Me.lblReactions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'fraReactions
		'
		Me.fraReactions.BackColor = System.Drawing.SystemColors.Control
		Me.fraReactions.Controls.Add(Me.optIncremental)
		Me.fraReactions.Controls.Add(Me.optTotal)
		Me.fraReactions.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraReactions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraReactions.Location = New System.Drawing.Point(222, 12)
		Me.fraReactions.Name = "fraReactions"
		Me.fraReactions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraReactions.Size = New System.Drawing.Size(169, 33)
		Me.fraReactions.TabIndex = 10
		Me.fraReactions.TabStop = False
		'
		'frmReactions
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(408, 319)
		Me.Controls.Add(Me.fraReactions)
		Me.Controls.Add(Me.ReactionGrid)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.lblReactions)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmReactions"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Support Reactions"
		CType(Me.ReactionGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraReactions.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class

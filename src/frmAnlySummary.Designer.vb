Partial Friend Class frmAnlySummary
	Inherits System.Windows.Forms.Form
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents SummaryGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblTitle1 As System.Windows.Forms.Label
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAnlySummary))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SummaryGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblTitle1 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.SummaryGrid.Location = New System.Drawing.Point(32, 40)
		Me.SummaryGrid.Name = "SummaryGrid"
		Me.SummaryGrid.OcxState = CType(resources.GetObject("SummaryGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.SummaryGrid.Size = New System.Drawing.Size(609, 481)
		Me.SummaryGrid.TabIndex = 0
		Me.SummaryGrid.TabStop = False
		Me.lblTitle1.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle1.Location = New System.Drawing.Point(32, 8)
		Me.lblTitle1.Name = "lblTitle1"
		Me.lblTitle1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle1.Size = New System.Drawing.Size(368, 25)
		Me.lblTitle1.TabIndex = 1
		Me.lblTitle1.Text = "Summary of Maximum Quantities"
		Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cmdCancel.ForeColor = System.Drawing.Color.Transparent
		Me.cmdCancel.Location = New System.Drawing.Point(1, 1)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(1, 1)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.TabStop = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(671, 550)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.SummaryGrid)
		Me.Controls.Add(Me.lblTitle1)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAnlySummary"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Analysis Summary"
		CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class

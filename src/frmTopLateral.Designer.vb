Partial Friend Class frmTopLateral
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
	Public WithEvents cmdPlotTotFor As System.Windows.Forms.Button
	Public WithEvents cmdPlotIncFor As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdTotForces As System.Windows.Forms.Button
	Public WithEvents cmdIncForces As System.Windows.Forms.Button
	Public WithEvents TplForGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblTopLtrFor As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTopLateral))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdPlotTotFor = New System.Windows.Forms.Button
        Me.cmdPlotIncFor = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdTotForces = New System.Windows.Forms.Button
        Me.cmdIncForces = New System.Windows.Forms.Button
        Me.TplForGrid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.lblTopLtrFor = New System.Windows.Forms.Label
        CType(Me.TplForGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdTotForces
        '
        Me.cmdTotForces.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTotForces.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTotForces.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTotForces.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTotForces.Location = New System.Drawing.Point(240, 536)
        Me.cmdTotForces.Name = "cmdTotForces"
        Me.cmdTotForces.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTotForces.Size = New System.Drawing.Size(177, 33)
        Me.cmdTotForces.TabIndex = 2
        Me.cmdTotForces.Text = "Tabulate Total Forces"
        '
        'cmdIncForces
        '
        Me.cmdIncForces.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncForces.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIncForces.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncForces.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncForces.Location = New System.Drawing.Point(24, 536)
        Me.cmdIncForces.Name = "cmdIncForces"
        Me.cmdIncForces.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIncForces.Size = New System.Drawing.Size(177, 33)
        Me.cmdIncForces.TabIndex = 1
        Me.cmdIncForces.Text = "Tabulate Incremental Forces"
        '
        'TplForGrid
        '
        Me.TplForGrid.Location = New System.Drawing.Point(24, 48)
        Me.TplForGrid.Name = "TplForGrid"
        Me.TplForGrid.OcxState = CType(resources.GetObject("TplForGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TplForGrid.Size = New System.Drawing.Size(745, 465)
        Me.TplForGrid.TabIndex = 0
        Me.TplForGrid.TabStop = False
        '
        'lblTopLtrFor
        '
        Me.lblTopLtrFor.BackColor = System.Drawing.SystemColors.Control
        Me.lblTopLtrFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTopLtrFor.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTopLtrFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTopLtrFor.Location = New System.Drawing.Point(24, 8)
        Me.lblTopLtrFor.Name = "lblTopLtrFor"
        Me.lblTopLtrFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTopLtrFor.Size = New System.Drawing.Size(328, 33)
        Me.lblTopLtrFor.TabIndex = 6
        Me.lblTopLtrFor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmTopLateral
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(794, 640)
        Me.Controls.Add(Me.cmdPlotTotFor)
        Me.Controls.Add(Me.cmdPlotIncFor)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdTotForces)
        Me.Controls.Add(Me.cmdIncForces)
        Me.Controls.Add(Me.TplForGrid)
        Me.Controls.Add(Me.lblTopLtrFor)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTopLateral"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Top Lateral Forces"
        CType(Me.TplForGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

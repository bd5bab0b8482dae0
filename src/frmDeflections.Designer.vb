Partial Friend Class frmDeflections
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdPlotTotDeflect As System.Windows.Forms.Button
	Public WithEvents cmdPlotIncDeflect As System.Windows.Forms.Button
	Public WithEvents cmdTotDeflect As System.Windows.Forms.Button
	Public WithEvents cmdIncDeflect As System.Windows.Forms.Button
	Public WithEvents DeflectionGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblDeflect As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDeflections))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdPlotTotDeflect = New System.Windows.Forms.Button
        Me.cmdPlotIncDeflect = New System.Windows.Forms.Button
        Me.cmdTotDeflect = New System.Windows.Forms.Button
        Me.cmdIncDeflect = New System.Windows.Forms.Button
        Me.DeflectionGrid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.lblDeflect = New System.Windows.Forms.Label
        CType(Me.DeflectionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(496, 496)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdPlotTotDeflect
        '
        Me.cmdPlotTotDeflect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlotTotDeflect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlotTotDeflect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlotTotDeflect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlotTotDeflect.Location = New System.Drawing.Point(256, 496)
        Me.cmdPlotTotDeflect.Name = "cmdPlotTotDeflect"
        Me.cmdPlotTotDeflect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlotTotDeflect.Size = New System.Drawing.Size(184, 33)
        Me.cmdPlotTotDeflect.TabIndex = 4
        Me.cmdPlotTotDeflect.Text = "Plot Total Deflections"
        '
        'cmdPlotIncDeflect
        '
        Me.cmdPlotIncDeflect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlotIncDeflect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlotIncDeflect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlotIncDeflect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlotIncDeflect.Location = New System.Drawing.Point(24, 496)
        Me.cmdPlotIncDeflect.Name = "cmdPlotIncDeflect"
        Me.cmdPlotIncDeflect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlotIncDeflect.Size = New System.Drawing.Size(184, 33)
        Me.cmdPlotIncDeflect.TabIndex = 3
        Me.cmdPlotIncDeflect.Text = "Plot Incremental Deflections"
        '
        'cmdTotDeflect
        '
        Me.cmdTotDeflect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTotDeflect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTotDeflect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTotDeflect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTotDeflect.Location = New System.Drawing.Point(256, 448)
        Me.cmdTotDeflect.Name = "cmdTotDeflect"
        Me.cmdTotDeflect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTotDeflect.Size = New System.Drawing.Size(184, 33)
        Me.cmdTotDeflect.TabIndex = 2
        Me.cmdTotDeflect.Text = "Tabulate Total Deflections"
        '
        'cmdIncDeflect
        '
        Me.cmdIncDeflect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncDeflect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIncDeflect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncDeflect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncDeflect.Location = New System.Drawing.Point(24, 448)
        Me.cmdIncDeflect.Name = "cmdIncDeflect"
        Me.cmdIncDeflect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIncDeflect.Size = New System.Drawing.Size(184, 33)
        Me.cmdIncDeflect.TabIndex = 1
        Me.cmdIncDeflect.Text = "Tabulate Incremental Deflections"
        '
        'DeflectionGrid
        '
        Me.DeflectionGrid.Location = New System.Drawing.Point(24, 48)
        Me.DeflectionGrid.Name = "DeflectionGrid"
        Me.DeflectionGrid.OcxState = CType(resources.GetObject("DeflectionGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.DeflectionGrid.Size = New System.Drawing.Size(616, 385)
        Me.DeflectionGrid.TabIndex = 0
        Me.DeflectionGrid.TabStop = False
        '
        'lblDeflect
        '
        Me.lblDeflect.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeflect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDeflect.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeflect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeflect.Location = New System.Drawing.Point(24, 8)
        Me.lblDeflect.Name = "lblDeflect"
        Me.lblDeflect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDeflect.Size = New System.Drawing.Size(264, 33)
        Me.lblDeflect.TabIndex = 6
        Me.lblDeflect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDeflections
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(664, 551)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdPlotTotDeflect)
        Me.Controls.Add(Me.cmdPlotIncDeflect)
        Me.Controls.Add(Me.cmdTotDeflect)
        Me.Controls.Add(Me.cmdIncDeflect)
        Me.Controls.Add(Me.DeflectionGrid)
        Me.Controls.Add(Me.lblDeflect)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeflections"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Deflections"
        CType(Me.DeflectionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

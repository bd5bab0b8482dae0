Partial Class frmExternalBrace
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
    Public WithEvents lstMember As System.Windows.Forms.ListBox
    Public WithEvents cmdPlotTotFor As System.Windows.Forms.Button
    Public WithEvents cmdPlotIncFor As System.Windows.Forms.Button
    Public WithEvents cmdTabTotFor As System.Windows.Forms.Button
    Public WithEvents cmdTabIncFor As System.Windows.Forms.Button
    Public WithEvents ExtForGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblMember As System.Windows.Forms.Label
    Public WithEvents lblExtBrc As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExternalBrace))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lstMember = New System.Windows.Forms.ListBox
        Me.cmdPlotTotFor = New System.Windows.Forms.Button
        Me.cmdPlotIncFor = New System.Windows.Forms.Button
        Me.cmdTabTotFor = New System.Windows.Forms.Button
        Me.cmdTabIncFor = New System.Windows.Forms.Button
        Me.ExtForGrid = New AxMSFlexGridLib.AxMSFlexGrid
        Me.lblMember = New System.Windows.Forms.Label
        Me.lblExtBrc = New System.Windows.Forms.Label
        CType(Me.ExtForGrid, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdCancel.TabIndex = 8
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
        Me.lstMember.TabIndex = 7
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
        Me.cmdPlotTotFor.TabIndex = 5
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
        Me.cmdPlotIncFor.TabIndex = 4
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
        Me.cmdTabTotFor.TabIndex = 3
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
        Me.cmdTabIncFor.TabIndex = 2
        Me.cmdTabIncFor.Text = "Tabulate Incremental Forces"
        '
        'ExtForGrid
        '
        Me.ExtForGrid.Location = New System.Drawing.Point(24, 48)
        Me.ExtForGrid.Name = "ExtForGrid"
        Me.ExtForGrid.OcxState = CType(resources.GetObject("ExtForGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ExtForGrid.Size = New System.Drawing.Size(745, 465)
        Me.ExtForGrid.TabIndex = 0
        Me.ExtForGrid.TabStop = False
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
        Me.lblMember.Size = New System.Drawing.Size(136, 16)
        Me.lblMember.TabIndex = 6
        Me.lblMember.Text = "Member Number"
        Me.lblMember.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblExtBrc
        '
        Me.lblExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExtBrc.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExtBrc.Location = New System.Drawing.Point(24, 8)
        Me.lblExtBrc.Name = "lblExtBrc"
        Me.lblExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExtBrc.Size = New System.Drawing.Size(433, 32)
        Me.lblExtBrc.TabIndex = 1
        Me.lblExtBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmExternalBrace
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
        Me.Controls.Add(Me.ExtForGrid)
        Me.Controls.Add(Me.lblMember)
        Me.Controls.Add(Me.lblExtBrc)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExternalBrace"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "External Brace Forces"
        CType(Me.ExtForGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class

Partial Class frmSupport
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSupport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel05 = New System.Windows.Forms.Button()
        Me.cmdSaveData = New System.Windows.Forms.Button()
        Me.txtRemSupport = New System.Windows.Forms.TextBox()
        Me.cmdRemSupport = New System.Windows.Forms.Button()
        Me.txtAddSupport = New System.Windows.Forms.TextBox()
        Me.cmdAddSupport = New System.Windows.Forms.Button()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.SupportGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblRemSupport = New System.Windows.Forms.Label()
        Me.lblAddSupport = New System.Windows.Forms.Label()
        CType(Me.SupportGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel05
        '
        Me.cmdCancel05.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel05.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel05.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel05.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel05.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel05.Location = New System.Drawing.Point(208, 184)
        Me.cmdCancel05.Name = "cmdCancel05"
        Me.cmdCancel05.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel05.Size = New System.Drawing.Size(144, 33)
        Me.cmdCancel05.TabIndex = 9
        Me.cmdCancel05.Text = "Cancel"
        '
        'cmdSaveData
        '
        Me.cmdSaveData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveData.Location = New System.Drawing.Point(208, 136)
        Me.cmdSaveData.Name = "cmdSaveData"
        Me.cmdSaveData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveData.Size = New System.Drawing.Size(144, 33)
        Me.cmdSaveData.TabIndex = 8
        Me.cmdSaveData.Text = "Save Data"
        '
        'txtRemSupport
        '
        Me.txtRemSupport.AcceptsReturn = True
        Me.txtRemSupport.AutoSize = False
        Me.txtRemSupport.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemSupport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemSupport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemSupport.Location = New System.Drawing.Point(334, 64)
        Me.txtRemSupport.MaxLength = 0
        Me.txtRemSupport.Name = "txtRemSupport"
        Me.txtRemSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemSupport.Size = New System.Drawing.Size(25, 25)
        Me.txtRemSupport.TabIndex = 7
        Me.txtRemSupport.Text = ""
        '
        'cmdRemSupport
        '
        Me.cmdRemSupport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemSupport.Location = New System.Drawing.Point(208, 64)
        Me.cmdRemSupport.Name = "cmdRemSupport"
        Me.cmdRemSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemSupport.Size = New System.Drawing.Size(73, 25)
        Me.cmdRemSupport.TabIndex = 5
        Me.cmdRemSupport.Text = "Remove"
        '
        'txtAddSupport
        '
        Me.txtAddSupport.AcceptsReturn = True
        Me.txtAddSupport.AutoSize = False
        Me.txtAddSupport.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddSupport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddSupport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddSupport.Location = New System.Drawing.Point(288, 24)
        Me.txtAddSupport.MaxLength = 0
        Me.txtAddSupport.Name = "txtAddSupport"
        Me.txtAddSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddSupport.Size = New System.Drawing.Size(25, 25)
        Me.txtAddSupport.TabIndex = 3
        Me.txtAddSupport.Text = ""
        '
        'cmdAddSupport
        '
        Me.cmdAddSupport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddSupport.Location = New System.Drawing.Point(208, 24)
        Me.cmdAddSupport.Name = "cmdAddSupport"
        Me.cmdAddSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddSupport.Size = New System.Drawing.Size(73, 25)
        Me.cmdAddSupport.TabIndex = 2
        Me.cmdAddSupport.Text = "Add"
        '
        'txtText1
        '
        Me.txtText1.AcceptsReturn = True
        Me.txtText1.AutoSize = False
        Me.txtText1.BackColor = System.Drawing.SystemColors.Window
        Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtText1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtText1.Location = New System.Drawing.Point(24, 224)
        Me.txtText1.MaxLength = 0
        Me.txtText1.Name = "txtText1"
        Me.txtText1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText1.Size = New System.Drawing.Size(56, 16)
        Me.txtText1.TabIndex = 1
        Me.txtText1.Text = ""
        Me.txtText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SupportGrid
        '
        Me.SupportGrid.Location = New System.Drawing.Point(24, 24)
        Me.SupportGrid.Name = "SupportGrid"
        Me.SupportGrid.OcxState = CType(resources.GetObject("SupportGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SupportGrid.Size = New System.Drawing.Size(158, 193)
        Me.SupportGrid.TabIndex = 0
        Me.SupportGrid.TabStop = False
        '
        'lblRemSupport
        '
        Me.lblRemSupport.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemSupport.Location = New System.Drawing.Point(288, 64)
        Me.lblRemSupport.Name = "lblRemSupport"
        Me.lblRemSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemSupport.Size = New System.Drawing.Size(41, 24)
        Me.lblRemSupport.TabIndex = 6
        Me.lblRemSupport.Text = "support"
        Me.lblRemSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddSupport
        '
        Me.lblAddSupport.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddSupport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddSupport.Location = New System.Drawing.Point(318, 24)
        Me.lblAddSupport.Name = "lblAddSupport"
        Me.lblAddSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddSupport.Size = New System.Drawing.Size(49, 24)
        Me.lblAddSupport.TabIndex = 4
        Me.lblAddSupport.Text = "supports"
        Me.lblAddSupport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmSupport
        '
        Me.AcceptButton = Me.cmdSaveData
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel05
        Me.ClientSize = New System.Drawing.Size(384, 248)
        Me.Controls.Add(Me.cmdCancel05)
        Me.Controls.Add(Me.cmdSaveData)
        Me.Controls.Add(Me.txtRemSupport)
        Me.Controls.Add(Me.cmdRemSupport)
        Me.Controls.Add(Me.txtAddSupport)
        Me.Controls.Add(Me.cmdAddSupport)
        Me.Controls.Add(Me.txtText1)
        Me.Controls.Add(Me.SupportGrid)
        Me.Controls.Add(Me.lblRemSupport)
        Me.Controls.Add(Me.lblAddSupport)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSupport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Support Locations"
        CType(Me.SupportGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdCancel05 As System.Windows.Forms.Button
    Public WithEvents cmdSaveData As System.Windows.Forms.Button
    Public WithEvents txtRemSupport As System.Windows.Forms.TextBox
    Public WithEvents cmdRemSupport As System.Windows.Forms.Button
    Public WithEvents txtAddSupport As System.Windows.Forms.TextBox
    Public WithEvents cmdAddSupport As System.Windows.Forms.Button
    Public WithEvents txtText1 As System.Windows.Forms.TextBox
    Public WithEvents SupportGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblRemSupport As System.Windows.Forms.Label
    Public WithEvents lblAddSupport As System.Windows.Forms.Label
#End Region 
End Class

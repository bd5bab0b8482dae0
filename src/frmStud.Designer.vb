Option Strict Off
Option Explicit On
Partial Class frmStud
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmStud))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel06 = New System.Windows.Forms.Button()
        Me.cmdSaveData = New System.Windows.Forms.Button()
        Me.txtRemStdSpc = New System.Windows.Forms.TextBox()
        Me.cmdRemStdSpc = New System.Windows.Forms.Button()
        Me.txtAddStdSpc = New System.Windows.Forms.TextBox()
        Me.cmdAddStdSpc = New System.Windows.Forms.Button()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.StudGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblRemStdSpc = New System.Windows.Forms.Label()
        Me.lblAddStdSpc = New System.Windows.Forms.Label()
        Me.cmdRemAllStuds = New System.Windows.Forms.Button()
        CType(Me.StudGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel06
        '
        Me.cmdCancel06.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel06.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel06.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel06.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel06.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel06.Location = New System.Drawing.Point(344, 280)
        Me.cmdCancel06.Name = "cmdCancel06"
        Me.cmdCancel06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel06.Size = New System.Drawing.Size(144, 33)
        Me.cmdCancel06.TabIndex = 9
        Me.cmdCancel06.Text = "Cancel"
        '
        'cmdSaveData
        '
        Me.cmdSaveData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveData.Location = New System.Drawing.Point(344, 232)
        Me.cmdSaveData.Name = "cmdSaveData"
        Me.cmdSaveData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveData.Size = New System.Drawing.Size(144, 33)
        Me.cmdSaveData.TabIndex = 8
        Me.cmdSaveData.Text = "Save Data"
        '
        'txtRemStdSpc
        '
        Me.txtRemStdSpc.AcceptsReturn = True
        Me.txtRemStdSpc.AutoSize = False
        Me.txtRemStdSpc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemStdSpc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemStdSpc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemStdSpc.Location = New System.Drawing.Point(472, 72)
        Me.txtRemStdSpc.MaxLength = 0
        Me.txtRemStdSpc.Name = "txtRemStdSpc"
        Me.txtRemStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemStdSpc.Size = New System.Drawing.Size(25, 25)
        Me.txtRemStdSpc.TabIndex = 5
        Me.txtRemStdSpc.Text = ""
        '
        'cmdRemStdSpc
        '
        Me.cmdRemStdSpc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemStdSpc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemStdSpc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemStdSpc.Location = New System.Drawing.Point(344, 72)
        Me.cmdRemStdSpc.Name = "cmdRemStdSpc"
        Me.cmdRemStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemStdSpc.Size = New System.Drawing.Size(73, 25)
        Me.cmdRemStdSpc.TabIndex = 4
        Me.cmdRemStdSpc.Text = "Remove"
        '
        'txtAddStdSpc
        '
        Me.txtAddStdSpc.AcceptsReturn = True
        Me.txtAddStdSpc.AutoSize = False
        Me.txtAddStdSpc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddStdSpc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddStdSpc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddStdSpc.Location = New System.Drawing.Point(424, 32)
        Me.txtAddStdSpc.MaxLength = 0
        Me.txtAddStdSpc.Name = "txtAddStdSpc"
        Me.txtAddStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddStdSpc.Size = New System.Drawing.Size(25, 25)
        Me.txtAddStdSpc.TabIndex = 3
        Me.txtAddStdSpc.Text = ""
        '
        'cmdAddStdSpc
        '
        Me.cmdAddStdSpc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddStdSpc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddStdSpc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddStdSpc.Location = New System.Drawing.Point(344, 32)
        Me.cmdAddStdSpc.Name = "cmdAddStdSpc"
        Me.cmdAddStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddStdSpc.Size = New System.Drawing.Size(73, 25)
        Me.cmdAddStdSpc.TabIndex = 2
        Me.cmdAddStdSpc.Text = "Add"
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
        Me.txtText1.Location = New System.Drawing.Point(32, 328)
        Me.txtText1.MaxLength = 0
        Me.txtText1.Name = "txtText1"
        Me.txtText1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText1.Size = New System.Drawing.Size(49, 19)
        Me.txtText1.TabIndex = 1
        Me.txtText1.Text = ""
        Me.txtText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StudGrid
        '
        Me.StudGrid.Location = New System.Drawing.Point(32, 32)
        Me.StudGrid.Name = "StudGrid"
        Me.StudGrid.OcxState = CType(resources.GetObject("StudGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.StudGrid.Size = New System.Drawing.Size(299, 281)
        Me.StudGrid.TabIndex = 0
        Me.StudGrid.TabStop = False
        '
        'lblRemStdSpc
        '
        Me.lblRemStdSpc.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemStdSpc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemStdSpc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemStdSpc.Location = New System.Drawing.Point(424, 72)
        Me.lblRemStdSpc.Name = "lblRemStdSpc"
        Me.lblRemStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemStdSpc.Size = New System.Drawing.Size(49, 24)
        Me.lblRemStdSpc.TabIndex = 6
        Me.lblRemStdSpc.Text = "property"
        Me.lblRemStdSpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddStdSpc
        '
        Me.lblAddStdSpc.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddStdSpc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddStdSpc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddStdSpc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddStdSpc.Location = New System.Drawing.Point(456, 32)
        Me.lblAddStdSpc.Name = "lblAddStdSpc"
        Me.lblAddStdSpc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddStdSpc.Size = New System.Drawing.Size(56, 24)
        Me.lblAddStdSpc.TabIndex = 4
        Me.lblAddStdSpc.Text = "properties"
        Me.lblAddStdSpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRemAllStuds
        '
        Me.cmdRemAllStuds.Enabled = False
        Me.cmdRemAllStuds.Location = New System.Drawing.Point(344, 112)
        Me.cmdRemAllStuds.Name = "cmdRemAllStuds"
        Me.cmdRemAllStuds.Size = New System.Drawing.Size(121, 25)
        Me.cmdRemAllStuds.TabIndex = 6
        Me.cmdRemAllStuds.Text = "Remove All Studs"
        Me.cmdRemAllStuds.Visible = False
        '
        'frmStud
        '
        Me.AcceptButton = Me.cmdSaveData
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel06
        Me.ClientSize = New System.Drawing.Size(515, 359)
        Me.Controls.Add(Me.txtText1)
        Me.Controls.Add(Me.txtRemStdSpc)
        Me.Controls.Add(Me.txtAddStdSpc)
        Me.Controls.Add(Me.cmdRemAllStuds)
        Me.Controls.Add(Me.cmdCancel06)
        Me.Controls.Add(Me.cmdSaveData)
        Me.Controls.Add(Me.cmdRemStdSpc)
        Me.Controls.Add(Me.cmdAddStdSpc)
        Me.Controls.Add(Me.StudGrid)
        Me.Controls.Add(Me.lblRemStdSpc)
        Me.Controls.Add(Me.lblAddStdSpc)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStud"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stud Properties"
        CType(Me.StudGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel06 As System.Windows.Forms.Button
    Public WithEvents cmdSaveData As System.Windows.Forms.Button
    Public WithEvents txtRemStdSpc As System.Windows.Forms.TextBox
    Public WithEvents cmdRemStdSpc As System.Windows.Forms.Button
    Public WithEvents txtAddStdSpc As System.Windows.Forms.TextBox
    Public WithEvents cmdAddStdSpc As System.Windows.Forms.Button
    Public WithEvents txtText1 As System.Windows.Forms.TextBox
    Public WithEvents StudGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblRemStdSpc As System.Windows.Forms.Label
    Public WithEvents lblAddStdSpc As System.Windows.Forms.Label
    Friend WithEvents cmdRemAllStuds As System.Windows.Forms.Button
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region
End Class

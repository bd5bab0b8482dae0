Partial Class frmPlate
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
	Public ToolTip1 As System.Windows.Forms.ToolTip

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPlate))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel04 = New System.Windows.Forms.Button
		Me.cmdSaveData = New System.Windows.Forms.Button
		Me.PlateTab = New System.Windows.Forms.TabControl
		Me._PlateTab_TabPage0 = New System.Windows.Forms.TabPage
		Me.txtText1 = New System.Windows.Forms.TextBox
		Me.lblAddWebThk = New System.Windows.Forms.Label
		Me.lblRemWebThk = New System.Windows.Forms.Label
		Me.WebGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.cmdAddWebThk = New System.Windows.Forms.Button
		Me.txtAddWebThk = New System.Windows.Forms.TextBox
		Me.cmdRemWebThk = New System.Windows.Forms.Button
		Me.txtRemWebThk = New System.Windows.Forms.TextBox
		Me._PlateTab_TabPage2 = New System.Windows.Forms.TabPage
		Me.txtText3 = New System.Windows.Forms.TextBox
		Me.txtRemTpfThk = New System.Windows.Forms.TextBox
		Me.cmdRemTpfThk = New System.Windows.Forms.Button
		Me.txtAddTpfThk = New System.Windows.Forms.TextBox
		Me.cmdAddTpfThk = New System.Windows.Forms.Button
		Me.TpfGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblRemTpfThk = New System.Windows.Forms.Label
		Me.lblAddTpfThk = New System.Windows.Forms.Label
		Me._PlateTab_TabPage1 = New System.Windows.Forms.TabPage
		Me.txtText2 = New System.Windows.Forms.TextBox
		Me.txtRemBtfThk = New System.Windows.Forms.TextBox
		Me.cmdRemBtfThk = New System.Windows.Forms.Button
		Me.txtAddBtfThk = New System.Windows.Forms.TextBox
		Me.cmdAddBtfThk = New System.Windows.Forms.Button
		Me.BtfGrid = New AxMSFlexGridLib.AxMSFlexGrid
		Me.lblRemBtfThk = New System.Windows.Forms.Label
		Me.lblAddBtfThk = New System.Windows.Forms.Label
		Me.PlateTab.SuspendLayout()
		Me._PlateTab_TabPage0.SuspendLayout()
		CType(Me.WebGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._PlateTab_TabPage2.SuspendLayout()
		CType(Me.TpfGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._PlateTab_TabPage1.SuspendLayout()
		CType(Me.BtfGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdCancel04
		'
		Me.cmdCancel04.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel04.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel04.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel04.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel04.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel04.Location = New System.Drawing.Point(328, 472)
		Me.cmdCancel04.Name = "cmdCancel04"
		Me.cmdCancel04.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel04.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel04.TabIndex = 26
		Me.cmdCancel04.Text = "Cancel"
		'
		'cmdSaveData
		'
		Me.cmdSaveData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveData.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveData.Location = New System.Drawing.Point(88, 472)
		Me.cmdSaveData.Name = "cmdSaveData"
		Me.cmdSaveData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveData.Size = New System.Drawing.Size(144, 33)
		Me.cmdSaveData.TabIndex = 25
		Me.cmdSaveData.Text = "Save Data"
		'
		'PlateTab
		'
		Me.PlateTab.Controls.Add(Me._PlateTab_TabPage0)
		Me.PlateTab.Controls.Add(Me._PlateTab_TabPage2)
		Me.PlateTab.Controls.Add(Me._PlateTab_TabPage1)
		Me.PlateTab.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PlateTab.ItemSize = New System.Drawing.Size(42, 18)
		Me.PlateTab.Location = New System.Drawing.Point(16, 16)
		Me.PlateTab.Name = "PlateTab"
		Me.PlateTab.Padding = New System.Drawing.Point(29, 3)
		Me.PlateTab.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.PlateTab.SelectedIndex = 0
		Me.PlateTab.Size = New System.Drawing.Size(524, 441)
		Me.PlateTab.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.PlateTab.TabIndex = 0
		Me.PlateTab.TabStop = False
		'
		'_PlateTab_TabPage0
		'
		Me._PlateTab_TabPage0.Controls.Add(Me.txtText1)
		Me._PlateTab_TabPage0.Controls.Add(Me.lblAddWebThk)
		Me._PlateTab_TabPage0.Controls.Add(Me.lblRemWebThk)
		Me._PlateTab_TabPage0.Controls.Add(Me.WebGrid)
		Me._PlateTab_TabPage0.Controls.Add(Me.cmdAddWebThk)
		Me._PlateTab_TabPage0.Controls.Add(Me.txtAddWebThk)
		Me._PlateTab_TabPage0.Controls.Add(Me.cmdRemWebThk)
		Me._PlateTab_TabPage0.Controls.Add(Me.txtRemWebThk)
		Me._PlateTab_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._PlateTab_TabPage0.Name = "_PlateTab_TabPage0"
		Me._PlateTab_TabPage0.Size = New System.Drawing.Size(516, 415)
		Me._PlateTab_TabPage0.TabIndex = 0
		Me._PlateTab_TabPage0.Text = "Web Thickness"
		'
		'txtText1
		'
		Me.txtText1.AcceptsReturn = True
		Me.txtText1.AutoSize = False
		Me.txtText1.BackColor = System.Drawing.SystemColors.Window
		Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtText1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtText1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtText1.Location = New System.Drawing.Point(48, 384)
		Me.txtText1.MaxLength = 0
		Me.txtText1.Name = "txtText1"
		Me.txtText1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtText1.Size = New System.Drawing.Size(73, 16)
		Me.txtText1.TabIndex = 2
		Me.txtText1.Text = ""
		Me.txtText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lblAddWebThk
		'
		Me.lblAddWebThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblAddWebThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddWebThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddWebThk.Location = New System.Drawing.Point(416, 32)
		Me.lblAddWebThk.Name = "lblAddWebThk"
		Me.lblAddWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddWebThk.Size = New System.Drawing.Size(73, 24)
		Me.lblAddWebThk.TabIndex = 5
		Me.lblAddWebThk.Text = "properties"
		Me.lblAddWebThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblRemWebThk
		'
		Me.lblRemWebThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblRemWebThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRemWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRemWebThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRemWebThk.Location = New System.Drawing.Point(368, 80)
		Me.lblRemWebThk.Name = "lblRemWebThk"
		Me.lblRemWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRemWebThk.Size = New System.Drawing.Size(88, 24)
		Me.lblRemWebThk.TabIndex = 7
		Me.lblRemWebThk.Text = "property number"
		Me.lblRemWebThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'WebGrid
		'
		Me.WebGrid.ContainingControl = Me
		Me.WebGrid.Location = New System.Drawing.Point(48, 32)
		Me.WebGrid.Name = "WebGrid"
		Me.WebGrid.OcxState = CType(resources.GetObject("WebGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.WebGrid.Size = New System.Drawing.Size(216, 345)
		Me.WebGrid.TabIndex = 1
		Me.WebGrid.TabStop = False
		'
		'cmdAddWebThk
		'
		Me.cmdAddWebThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddWebThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddWebThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddWebThk.Location = New System.Drawing.Point(288, 32)
		Me.cmdAddWebThk.Name = "cmdAddWebThk"
		Me.cmdAddWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddWebThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdAddWebThk.TabIndex = 3
		Me.cmdAddWebThk.Text = "Add"
		'
		'txtAddWebThk
		'
		Me.txtAddWebThk.AcceptsReturn = True
		Me.txtAddWebThk.AutoSize = False
		Me.txtAddWebThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddWebThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddWebThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddWebThk.Location = New System.Drawing.Point(376, 32)
		Me.txtAddWebThk.MaxLength = 0
		Me.txtAddWebThk.Name = "txtAddWebThk"
		Me.txtAddWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddWebThk.Size = New System.Drawing.Size(33, 25)
		Me.txtAddWebThk.TabIndex = 4
		Me.txtAddWebThk.Text = ""
		'
		'cmdRemWebThk
		'
		Me.cmdRemWebThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemWebThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemWebThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemWebThk.Location = New System.Drawing.Point(288, 80)
		Me.cmdRemWebThk.Name = "cmdRemWebThk"
		Me.cmdRemWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemWebThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdRemWebThk.TabIndex = 6
		Me.cmdRemWebThk.Text = "Remove"
		'
		'txtRemWebThk
		'
		Me.txtRemWebThk.AcceptsReturn = True
		Me.txtRemWebThk.AutoSize = False
		Me.txtRemWebThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemWebThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemWebThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemWebThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemWebThk.Location = New System.Drawing.Point(456, 80)
		Me.txtRemWebThk.MaxLength = 0
		Me.txtRemWebThk.Name = "txtRemWebThk"
		Me.txtRemWebThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemWebThk.Size = New System.Drawing.Size(33, 25)
		Me.txtRemWebThk.TabIndex = 8
		Me.txtRemWebThk.Text = ""
		'
		'_PlateTab_TabPage2
		'
		Me._PlateTab_TabPage2.Controls.Add(Me.txtText3)
		Me._PlateTab_TabPage2.Controls.Add(Me.txtRemTpfThk)
		Me._PlateTab_TabPage2.Controls.Add(Me.cmdRemTpfThk)
		Me._PlateTab_TabPage2.Controls.Add(Me.txtAddTpfThk)
		Me._PlateTab_TabPage2.Controls.Add(Me.cmdAddTpfThk)
		Me._PlateTab_TabPage2.Controls.Add(Me.TpfGrid)
		Me._PlateTab_TabPage2.Controls.Add(Me.lblRemTpfThk)
		Me._PlateTab_TabPage2.Controls.Add(Me.lblAddTpfThk)
		Me._PlateTab_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._PlateTab_TabPage2.Name = "_PlateTab_TabPage2"
		Me._PlateTab_TabPage2.Size = New System.Drawing.Size(516, 415)
		Me._PlateTab_TabPage2.TabIndex = 2
		Me._PlateTab_TabPage2.Text = "Top Flange Thickness"
		'
		'txtText3
		'
		Me.txtText3.AcceptsReturn = True
		Me.txtText3.AutoSize = False
		Me.txtText3.BackColor = System.Drawing.SystemColors.Window
		Me.txtText3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtText3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtText3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtText3.Location = New System.Drawing.Point(48, 384)
		Me.txtText3.MaxLength = 0
		Me.txtText3.Name = "txtText3"
		Me.txtText3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtText3.Size = New System.Drawing.Size(73, 16)
		Me.txtText3.TabIndex = 18
		Me.txtText3.Text = ""
		Me.txtText3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtRemTpfThk
		'
		Me.txtRemTpfThk.AcceptsReturn = True
		Me.txtRemTpfThk.AutoSize = False
		Me.txtRemTpfThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemTpfThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemTpfThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemTpfThk.Location = New System.Drawing.Point(456, 80)
		Me.txtRemTpfThk.MaxLength = 0
		Me.txtRemTpfThk.Name = "txtRemTpfThk"
		Me.txtRemTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemTpfThk.Size = New System.Drawing.Size(33, 25)
		Me.txtRemTpfThk.TabIndex = 24
		Me.txtRemTpfThk.Text = ""
		'
		'cmdRemTpfThk
		'
		Me.cmdRemTpfThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemTpfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemTpfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemTpfThk.Location = New System.Drawing.Point(288, 80)
		Me.cmdRemTpfThk.Name = "cmdRemTpfThk"
		Me.cmdRemTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemTpfThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdRemTpfThk.TabIndex = 22
		Me.cmdRemTpfThk.Text = "Remove"
		'
		'txtAddTpfThk
		'
		Me.txtAddTpfThk.AcceptsReturn = True
		Me.txtAddTpfThk.AutoSize = False
		Me.txtAddTpfThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddTpfThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddTpfThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddTpfThk.Location = New System.Drawing.Point(376, 32)
		Me.txtAddTpfThk.MaxLength = 0
		Me.txtAddTpfThk.Name = "txtAddTpfThk"
		Me.txtAddTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddTpfThk.Size = New System.Drawing.Size(33, 25)
		Me.txtAddTpfThk.TabIndex = 20
		Me.txtAddTpfThk.Text = ""
		'
		'cmdAddTpfThk
		'
		Me.cmdAddTpfThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddTpfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddTpfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddTpfThk.Location = New System.Drawing.Point(288, 32)
		Me.cmdAddTpfThk.Name = "cmdAddTpfThk"
		Me.cmdAddTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddTpfThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdAddTpfThk.TabIndex = 19
		Me.cmdAddTpfThk.Text = "Add"
		'
		'TpfGrid
		'
		Me.TpfGrid.ContainingControl = Me
		Me.TpfGrid.Location = New System.Drawing.Point(48, 32)
		Me.TpfGrid.Name = "TpfGrid"
		Me.TpfGrid.OcxState = CType(resources.GetObject("TpfGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.TpfGrid.Size = New System.Drawing.Size(216, 345)
		Me.TpfGrid.TabIndex = 17
		Me.TpfGrid.TabStop = False
		'
		'lblRemTpfThk
		'
		Me.lblRemTpfThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblRemTpfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRemTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRemTpfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRemTpfThk.Location = New System.Drawing.Point(368, 80)
		Me.lblRemTpfThk.Name = "lblRemTpfThk"
		Me.lblRemTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRemTpfThk.Size = New System.Drawing.Size(88, 24)
		Me.lblRemTpfThk.TabIndex = 23
		Me.lblRemTpfThk.Text = "property number"
		Me.lblRemTpfThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblAddTpfThk
		'
		Me.lblAddTpfThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblAddTpfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddTpfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddTpfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddTpfThk.Location = New System.Drawing.Point(416, 32)
		Me.lblAddTpfThk.Name = "lblAddTpfThk"
		Me.lblAddTpfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddTpfThk.Size = New System.Drawing.Size(65, 24)
		Me.lblAddTpfThk.TabIndex = 21
		Me.lblAddTpfThk.Text = "properties"
		Me.lblAddTpfThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_PlateTab_TabPage1
		'
		Me._PlateTab_TabPage1.Controls.Add(Me.txtText2)
		Me._PlateTab_TabPage1.Controls.Add(Me.txtRemBtfThk)
		Me._PlateTab_TabPage1.Controls.Add(Me.cmdRemBtfThk)
		Me._PlateTab_TabPage1.Controls.Add(Me.txtAddBtfThk)
		Me._PlateTab_TabPage1.Controls.Add(Me.cmdAddBtfThk)
		Me._PlateTab_TabPage1.Controls.Add(Me.BtfGrid)
		Me._PlateTab_TabPage1.Controls.Add(Me.lblRemBtfThk)
		Me._PlateTab_TabPage1.Controls.Add(Me.lblAddBtfThk)
		Me._PlateTab_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._PlateTab_TabPage1.Name = "_PlateTab_TabPage1"
		Me._PlateTab_TabPage1.Size = New System.Drawing.Size(516, 415)
		Me._PlateTab_TabPage1.TabIndex = 1
		Me._PlateTab_TabPage1.Text = "Bottom Flange Thickness"
		'
		'txtText2
		'
		Me.txtText2.AcceptsReturn = True
		Me.txtText2.AutoSize = False
		Me.txtText2.BackColor = System.Drawing.SystemColors.Window
		Me.txtText2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtText2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtText2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtText2.Location = New System.Drawing.Point(48, 384)
		Me.txtText2.MaxLength = 0
		Me.txtText2.Name = "txtText2"
		Me.txtText2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtText2.Size = New System.Drawing.Size(73, 16)
		Me.txtText2.TabIndex = 10
		Me.txtText2.Text = ""
		Me.txtText2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtRemBtfThk
		'
		Me.txtRemBtfThk.AcceptsReturn = True
		Me.txtRemBtfThk.AutoSize = False
		Me.txtRemBtfThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemBtfThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemBtfThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemBtfThk.Location = New System.Drawing.Point(456, 80)
		Me.txtRemBtfThk.MaxLength = 0
		Me.txtRemBtfThk.Name = "txtRemBtfThk"
		Me.txtRemBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemBtfThk.Size = New System.Drawing.Size(33, 25)
		Me.txtRemBtfThk.TabIndex = 16
		Me.txtRemBtfThk.Text = ""
		'
		'cmdRemBtfThk
		'
		Me.cmdRemBtfThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemBtfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemBtfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemBtfThk.Location = New System.Drawing.Point(288, 80)
		Me.cmdRemBtfThk.Name = "cmdRemBtfThk"
		Me.cmdRemBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemBtfThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdRemBtfThk.TabIndex = 14
		Me.cmdRemBtfThk.Text = "Remove"
		'
		'txtAddBtfThk
		'
		Me.txtAddBtfThk.AcceptsReturn = True
		Me.txtAddBtfThk.AutoSize = False
		Me.txtAddBtfThk.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddBtfThk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddBtfThk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddBtfThk.Location = New System.Drawing.Point(376, 32)
		Me.txtAddBtfThk.MaxLength = 0
		Me.txtAddBtfThk.Name = "txtAddBtfThk"
		Me.txtAddBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddBtfThk.Size = New System.Drawing.Size(33, 25)
		Me.txtAddBtfThk.TabIndex = 12
		Me.txtAddBtfThk.Text = ""
		'
		'cmdAddBtfThk
		'
		Me.cmdAddBtfThk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddBtfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddBtfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddBtfThk.Location = New System.Drawing.Point(288, 32)
		Me.cmdAddBtfThk.Name = "cmdAddBtfThk"
		Me.cmdAddBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddBtfThk.Size = New System.Drawing.Size(73, 25)
		Me.cmdAddBtfThk.TabIndex = 11
		Me.cmdAddBtfThk.Text = "Add"
		'
		'BtfGrid
		'
		Me.BtfGrid.ContainingControl = Me
		Me.BtfGrid.Location = New System.Drawing.Point(48, 32)
		Me.BtfGrid.Name = "BtfGrid"
		Me.BtfGrid.OcxState = CType(resources.GetObject("BtfGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.BtfGrid.Size = New System.Drawing.Size(216, 345)
		Me.BtfGrid.TabIndex = 9
		Me.BtfGrid.TabStop = False
		'
		'lblRemBtfThk
		'
		Me.lblRemBtfThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblRemBtfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRemBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRemBtfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRemBtfThk.Location = New System.Drawing.Point(368, 80)
		Me.lblRemBtfThk.Name = "lblRemBtfThk"
		Me.lblRemBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRemBtfThk.Size = New System.Drawing.Size(88, 24)
		Me.lblRemBtfThk.TabIndex = 15
		Me.lblRemBtfThk.Text = "property number"
		Me.lblRemBtfThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblAddBtfThk
		'
		Me.lblAddBtfThk.BackColor = System.Drawing.SystemColors.Control
		Me.lblAddBtfThk.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddBtfThk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddBtfThk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddBtfThk.Location = New System.Drawing.Point(416, 32)
		Me.lblAddBtfThk.Name = "lblAddBtfThk"
		Me.lblAddBtfThk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddBtfThk.Size = New System.Drawing.Size(65, 24)
		Me.lblAddBtfThk.TabIndex = 13
		Me.lblAddBtfThk.Text = "properties"
		Me.lblAddBtfThk.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmPlate
		'
		Me.AcceptButton = Me.cmdSaveData
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel04
		Me.ClientSize = New System.Drawing.Size(554, 527)
		Me.Controls.Add(Me.cmdCancel04)
		Me.Controls.Add(Me.cmdSaveData)
		Me.Controls.Add(Me.PlateTab)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPlate"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Plate Properties"
		Me.PlateTab.ResumeLayout(False)
		Me._PlateTab_TabPage0.ResumeLayout(False)
		CType(Me.WebGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me._PlateTab_TabPage2.ResumeLayout(False)
		CType(Me.TpfGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me._PlateTab_TabPage1.ResumeLayout(False)
		CType(Me.BtfGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region

    Public WithEvents cmdCancel04 As System.Windows.Forms.Button
    Public WithEvents cmdSaveData As System.Windows.Forms.Button
    Public WithEvents lblAddWebThk As System.Windows.Forms.Label
    Public WithEvents lblRemWebThk As System.Windows.Forms.Label
    Public WithEvents WebGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtText1 As System.Windows.Forms.TextBox
    Public WithEvents cmdAddWebThk As System.Windows.Forms.Button
    Public WithEvents txtAddWebThk As System.Windows.Forms.TextBox
    Public WithEvents cmdRemWebThk As System.Windows.Forms.Button
    Public WithEvents txtRemWebThk As System.Windows.Forms.TextBox
    Public WithEvents _PlateTab_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txtRemBtfThk As System.Windows.Forms.TextBox
    Public WithEvents cmdRemBtfThk As System.Windows.Forms.Button
    Public WithEvents txtAddBtfThk As System.Windows.Forms.TextBox
    Public WithEvents txtText2 As System.Windows.Forms.TextBox
    Public WithEvents cmdAddBtfThk As System.Windows.Forms.Button
    Public WithEvents BtfGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblRemBtfThk As System.Windows.Forms.Label
    Public WithEvents lblAddBtfThk As System.Windows.Forms.Label
    Public WithEvents _PlateTab_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents txtRemTpfThk As System.Windows.Forms.TextBox
    Public WithEvents cmdRemTpfThk As System.Windows.Forms.Button
    Public WithEvents txtAddTpfThk As System.Windows.Forms.TextBox
    Public WithEvents cmdAddTpfThk As System.Windows.Forms.Button
    Public WithEvents txtText3 As System.Windows.Forms.TextBox
    Public WithEvents TpfGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblRemTpfThk As System.Windows.Forms.Label
    Public WithEvents lblAddTpfThk As System.Windows.Forms.Label
    Public WithEvents _PlateTab_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents PlateTab As System.Windows.Forms.TabControl
End Class

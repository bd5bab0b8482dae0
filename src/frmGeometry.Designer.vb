Partial Class frmGeometry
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmGeometry))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdCancel01 = New System.Windows.Forms.Button
		Me.cmdSaveData01 = New System.Windows.Forms.Button
		Me.txtDeckThickness = New System.Windows.Forms.TextBox
		Me.txtDeckWidth = New System.Windows.Forms.TextBox
		Me.txtTopFlangeWidth = New System.Windows.Forms.TextBox
		Me.txtTopWidth = New System.Windows.Forms.TextBox
		Me.txtBottomFlangeWidth = New System.Windows.Forms.TextBox
		Me.txtWebDepth = New System.Windows.Forms.TextBox
		Me.txtGirderOffset = New System.Windows.Forms.TextBox
		Me.txtLengthOfBridge = New System.Windows.Forms.TextBox
		Me.txtRadiusOfCurvature = New System.Windows.Forms.TextBox
		Me.fraNumberOfGirders = New System.Windows.Forms.GroupBox
		Me.optOneGirder = New System.Windows.Forms.RadioButton
		Me.optTwoGirder = New System.Windows.Forms.RadioButton
		Me.txtProjectName = New System.Windows.Forms.TextBox
		Me.lblNumberOfGirders = New System.Windows.Forms.Label
		Me.lblDeckThickness = New System.Windows.Forms.Label
		Me.lblDeckWidth = New System.Windows.Forms.Label
		Me.lblTopFlangeWidth = New System.Windows.Forms.Label
		Me.lblTopWidth = New System.Windows.Forms.Label
		Me.lblBottomFlangeWidth = New System.Windows.Forms.Label
		Me.lblWebDepth = New System.Windows.Forms.Label
		Me.lblSectionDimensions = New System.Windows.Forms.Label
		Me.lblOffset = New System.Windows.Forms.Label
		Me.lblLengthOfBridge = New System.Windows.Forms.Label
		Me.lblRadiusOfCurvature = New System.Windows.Forms.Label
		Me.lblProjectName = New System.Windows.Forms.Label
		Me.fraStraightCurved = New System.Windows.Forms.GroupBox
		Me.optStraight = New System.Windows.Forms.RadioButton
		Me.optCurved = New System.Windows.Forms.RadioButton
		Me.lblGeometry = New System.Windows.Forms.Label
		Me.lblFeet1 = New System.Windows.Forms.Label
		Me.lblFeet2 = New System.Windows.Forms.Label
		Me.lblInches = New System.Windows.Forms.Label
		Me.fraNumberOfGirders.SuspendLayout()
		Me.fraStraightCurved.SuspendLayout()
		Me.SuspendLayout()
		Me.cmdCancel01.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel01.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel01.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel01.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel01.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel01.Location = New System.Drawing.Point(495, 536)
		Me.cmdCancel01.Name = "cmdCancel01"
		Me.cmdCancel01.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel01.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel01.TabIndex = 26
		Me.cmdCancel01.Text = "Cancel"
		Me.cmdSaveData01.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveData01.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveData01.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveData01.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveData01.Location = New System.Drawing.Point(208, 536)
		Me.cmdSaveData01.Name = "cmdSaveData01"
		Me.cmdSaveData01.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveData01.Size = New System.Drawing.Size(144, 33)
		Me.cmdSaveData01.TabIndex = 25
		Me.cmdSaveData01.Text = "Save Data"
		Me.txtDeckThickness.AcceptsReturn = True
		Me.txtDeckThickness.AutoSize = False
		Me.txtDeckThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtDeckThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDeckThickness.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDeckThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDeckThickness.Location = New System.Drawing.Point(728, 240)
		Me.txtDeckThickness.MaxLength = 0
		Me.txtDeckThickness.Name = "txtDeckThickness"
		Me.txtDeckThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDeckThickness.Size = New System.Drawing.Size(65, 19)
		Me.txtDeckThickness.TabIndex = 24
		Me.txtDeckThickness.Text = ""
		Me.txtDeckWidth.AcceptsReturn = True
		Me.txtDeckWidth.AutoSize = False
		Me.txtDeckWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtDeckWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDeckWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDeckWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDeckWidth.Location = New System.Drawing.Point(728, 208)
		Me.txtDeckWidth.MaxLength = 0
		Me.txtDeckWidth.Name = "txtDeckWidth"
		Me.txtDeckWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDeckWidth.Size = New System.Drawing.Size(65, 19)
		Me.txtDeckWidth.TabIndex = 23
		Me.txtDeckWidth.Text = ""
		Me.txtTopFlangeWidth.AcceptsReturn = True
		Me.txtTopFlangeWidth.AutoSize = False
		Me.txtTopFlangeWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtTopFlangeWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTopFlangeWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTopFlangeWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTopFlangeWidth.Location = New System.Drawing.Point(728, 176)
		Me.txtTopFlangeWidth.MaxLength = 0
		Me.txtTopFlangeWidth.Name = "txtTopFlangeWidth"
		Me.txtTopFlangeWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTopFlangeWidth.Size = New System.Drawing.Size(65, 19)
		Me.txtTopFlangeWidth.TabIndex = 22
		Me.txtTopFlangeWidth.Text = ""
		Me.txtTopWidth.AcceptsReturn = True
		Me.txtTopWidth.AutoSize = False
		Me.txtTopWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtTopWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTopWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTopWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTopWidth.Location = New System.Drawing.Point(728, 144)
		Me.txtTopWidth.MaxLength = 0
		Me.txtTopWidth.Name = "txtTopWidth"
		Me.txtTopWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTopWidth.Size = New System.Drawing.Size(65, 19)
		Me.txtTopWidth.TabIndex = 21
		Me.txtTopWidth.Text = ""
		Me.txtBottomFlangeWidth.AcceptsReturn = True
		Me.txtBottomFlangeWidth.AutoSize = False
		Me.txtBottomFlangeWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtBottomFlangeWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBottomFlangeWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBottomFlangeWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBottomFlangeWidth.Location = New System.Drawing.Point(728, 112)
		Me.txtBottomFlangeWidth.MaxLength = 0
		Me.txtBottomFlangeWidth.Name = "txtBottomFlangeWidth"
		Me.txtBottomFlangeWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBottomFlangeWidth.Size = New System.Drawing.Size(65, 19)
		Me.txtBottomFlangeWidth.TabIndex = 20
		Me.txtBottomFlangeWidth.Text = ""
		Me.txtWebDepth.AcceptsReturn = True
		Me.txtWebDepth.AutoSize = False
		Me.txtWebDepth.BackColor = System.Drawing.SystemColors.Window
		Me.txtWebDepth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWebDepth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWebDepth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWebDepth.Location = New System.Drawing.Point(728, 80)
		Me.txtWebDepth.MaxLength = 0
		Me.txtWebDepth.Name = "txtWebDepth"
		Me.txtWebDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWebDepth.Size = New System.Drawing.Size(65, 19)
		Me.txtWebDepth.TabIndex = 19
		Me.txtWebDepth.Text = ""
		Me.txtGirderOffset.AcceptsReturn = True
		Me.txtGirderOffset.AutoSize = False
		Me.txtGirderOffset.BackColor = System.Drawing.SystemColors.Window
		Me.txtGirderOffset.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGirderOffset.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGirderOffset.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGirderOffset.Location = New System.Drawing.Point(168, 232)
		Me.txtGirderOffset.MaxLength = 0
		Me.txtGirderOffset.Name = "txtGirderOffset"
		Me.txtGirderOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGirderOffset.Size = New System.Drawing.Size(105, 25)
		Me.txtGirderOffset.TabIndex = 18
		Me.txtGirderOffset.Text = ""
		Me.txtLengthOfBridge.AcceptsReturn = True
		Me.txtLengthOfBridge.AutoSize = False
		Me.txtLengthOfBridge.BackColor = System.Drawing.SystemColors.Window
		Me.txtLengthOfBridge.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLengthOfBridge.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLengthOfBridge.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLengthOfBridge.Location = New System.Drawing.Point(168, 152)
		Me.txtLengthOfBridge.MaxLength = 0
		Me.txtLengthOfBridge.Name = "txtLengthOfBridge"
		Me.txtLengthOfBridge.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLengthOfBridge.Size = New System.Drawing.Size(105, 25)
		Me.txtLengthOfBridge.TabIndex = 16
		Me.txtLengthOfBridge.Text = ""
		Me.txtRadiusOfCurvature.AcceptsReturn = True
		Me.txtRadiusOfCurvature.AutoSize = False
		Me.txtRadiusOfCurvature.BackColor = System.Drawing.SystemColors.Window
		Me.txtRadiusOfCurvature.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRadiusOfCurvature.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRadiusOfCurvature.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRadiusOfCurvature.Location = New System.Drawing.Point(168, 192)
		Me.txtRadiusOfCurvature.MaxLength = 0
		Me.txtRadiusOfCurvature.Name = "txtRadiusOfCurvature"
		Me.txtRadiusOfCurvature.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRadiusOfCurvature.Size = New System.Drawing.Size(105, 25)
		Me.txtRadiusOfCurvature.TabIndex = 17
		Me.txtRadiusOfCurvature.Text = ""
		Me.fraNumberOfGirders.BackColor = System.Drawing.SystemColors.Control
		Me.fraNumberOfGirders.Controls.Add(Me.optOneGirder)
		Me.fraNumberOfGirders.Controls.Add(Me.optTwoGirder)
		Me.fraNumberOfGirders.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraNumberOfGirders.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraNumberOfGirders.Location = New System.Drawing.Point(168, 56)
		Me.fraNumberOfGirders.Name = "fraNumberOfGirders"
		Me.fraNumberOfGirders.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraNumberOfGirders.Size = New System.Drawing.Size(184, 41)
		Me.fraNumberOfGirders.TabIndex = 13
		Me.fraNumberOfGirders.TabStop = False
		Me.optOneGirder.BackColor = System.Drawing.SystemColors.Control
		Me.optOneGirder.Cursor = System.Windows.Forms.Cursors.Default
		Me.optOneGirder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOneGirder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOneGirder.Location = New System.Drawing.Point(16, 8)
		Me.optOneGirder.Name = "optOneGirder"
		Me.optOneGirder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optOneGirder.Size = New System.Drawing.Size(57, 30)
		Me.optOneGirder.TabIndex = 12
		Me.optOneGirder.TabStop = True
		Me.optOneGirder.Text = "1"
		Me.optOneGirder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.optTwoGirder.BackColor = System.Drawing.SystemColors.Control
		Me.optTwoGirder.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTwoGirder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTwoGirder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTwoGirder.Location = New System.Drawing.Point(104, 8)
		Me.optTwoGirder.Name = "optTwoGirder"
		Me.optTwoGirder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTwoGirder.Size = New System.Drawing.Size(57, 30)
		Me.optTwoGirder.TabIndex = 13
		Me.optTwoGirder.TabStop = True
		Me.optTwoGirder.Text = "2"
		Me.optTwoGirder.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.txtProjectName.AcceptsReturn = True
		Me.txtProjectName.AutoSize = False
		Me.txtProjectName.BackColor = System.Drawing.SystemColors.Window
		Me.txtProjectName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtProjectName.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtProjectName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtProjectName.Location = New System.Drawing.Point(168, 24)
		Me.txtProjectName.MaxLength = 36
		Me.txtProjectName.Name = "txtProjectName"
		Me.txtProjectName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtProjectName.Size = New System.Drawing.Size(321, 25)
		Me.txtProjectName.TabIndex = 11
		Me.txtProjectName.Text = ""
		Me.lblNumberOfGirders.BackColor = System.Drawing.Color.Transparent
		Me.lblNumberOfGirders.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNumberOfGirders.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNumberOfGirders.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNumberOfGirders.Location = New System.Drawing.Point(16, 64)
		Me.lblNumberOfGirders.Name = "lblNumberOfGirders"
		Me.lblNumberOfGirders.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNumberOfGirders.Size = New System.Drawing.Size(144, 32)
		Me.lblNumberOfGirders.TabIndex = 12
		Me.lblNumberOfGirders.Text = "Number of Girders"
		Me.lblNumberOfGirders.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblDeckThickness.BackColor = System.Drawing.Color.Transparent
		Me.lblDeckThickness.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDeckThickness.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDeckThickness.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDeckThickness.Location = New System.Drawing.Point(511, 240)
		Me.lblDeckThickness.Name = "lblDeckThickness"
		Me.lblDeckThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDeckThickness.Size = New System.Drawing.Size(195, 17)
		Me.lblDeckThickness.TabIndex = 10
		Me.lblDeckThickness.Text = "Thickness of Concrete Deck (in)"
		Me.lblDeckThickness.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblDeckWidth.BackColor = System.Drawing.Color.Transparent
		Me.lblDeckWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDeckWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDeckWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDeckWidth.Location = New System.Drawing.Point(512, 208)
		Me.lblDeckWidth.Name = "lblDeckWidth"
		Me.lblDeckWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDeckWidth.Size = New System.Drawing.Size(193, 17)
		Me.lblDeckWidth.TabIndex = 9
		Me.lblDeckWidth.Text = "Width of Deck (in)"
		Me.lblDeckWidth.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblTopFlangeWidth.BackColor = System.Drawing.Color.Transparent
		Me.lblTopFlangeWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTopFlangeWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTopFlangeWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTopFlangeWidth.Location = New System.Drawing.Point(512, 176)
		Me.lblTopFlangeWidth.Name = "lblTopFlangeWidth"
		Me.lblTopFlangeWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTopFlangeWidth.Size = New System.Drawing.Size(193, 17)
		Me.lblTopFlangeWidth.TabIndex = 8
		Me.lblTopFlangeWidth.Text = "Top Flange Width (in)"
		Me.lblTopFlangeWidth.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblTopWidth.BackColor = System.Drawing.Color.Transparent
		Me.lblTopWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTopWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTopWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTopWidth.Location = New System.Drawing.Point(512, 144)
		Me.lblTopWidth.Name = "lblTopWidth"
		Me.lblTopWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTopWidth.Size = New System.Drawing.Size(193, 17)
		Me.lblTopWidth.TabIndex = 7
		Me.lblTopWidth.Text = "Top Width (in)"
		Me.lblTopWidth.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblBottomFlangeWidth.BackColor = System.Drawing.Color.Transparent
		Me.lblBottomFlangeWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBottomFlangeWidth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBottomFlangeWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBottomFlangeWidth.Location = New System.Drawing.Point(512, 112)
		Me.lblBottomFlangeWidth.Name = "lblBottomFlangeWidth"
		Me.lblBottomFlangeWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBottomFlangeWidth.Size = New System.Drawing.Size(193, 17)
		Me.lblBottomFlangeWidth.TabIndex = 6
		Me.lblBottomFlangeWidth.Text = "Width of Bottom Flange (in)"
		Me.lblBottomFlangeWidth.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblWebDepth.BackColor = System.Drawing.Color.Transparent
		Me.lblWebDepth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWebDepth.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWebDepth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWebDepth.Location = New System.Drawing.Point(455, 80)
		Me.lblWebDepth.Name = "lblWebDepth"
		Me.lblWebDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWebDepth.Size = New System.Drawing.Size(256, 17)
		Me.lblWebDepth.TabIndex = 5
		Me.lblWebDepth.Text = "Web Depth (between flange centroids) (in)"
		Me.lblWebDepth.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblSectionDimensions.BackColor = System.Drawing.Color.Transparent
		Me.lblSectionDimensions.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSectionDimensions.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSectionDimensions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSectionDimensions.Location = New System.Drawing.Point(576, 32)
		Me.lblSectionDimensions.Name = "lblSectionDimensions"
		Me.lblSectionDimensions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSectionDimensions.Size = New System.Drawing.Size(224, 25)
		Me.lblSectionDimensions.TabIndex = 4
		Me.lblSectionDimensions.Text = "Cross Section Dimensions"
		Me.lblSectionDimensions.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblOffset.BackColor = System.Drawing.Color.Transparent
		Me.lblOffset.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOffset.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOffset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOffset.Location = New System.Drawing.Point(16, 232)
		Me.lblOffset.Name = "lblOffset"
		Me.lblOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOffset.Size = New System.Drawing.Size(148, 25)
		Me.lblOffset.TabIndex = 3
		Me.lblOffset.Text = "Girder Offset"
		Me.lblOffset.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblLengthOfBridge.BackColor = System.Drawing.Color.Transparent
		Me.lblLengthOfBridge.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLengthOfBridge.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLengthOfBridge.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLengthOfBridge.Location = New System.Drawing.Point(16, 152)
		Me.lblLengthOfBridge.Name = "lblLengthOfBridge"
		Me.lblLengthOfBridge.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLengthOfBridge.Size = New System.Drawing.Size(148, 25)
		Me.lblLengthOfBridge.TabIndex = 2
		Me.lblLengthOfBridge.Text = "Length of Bridge"
		Me.lblLengthOfBridge.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblRadiusOfCurvature.BackColor = System.Drawing.Color.Transparent
		Me.lblRadiusOfCurvature.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRadiusOfCurvature.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRadiusOfCurvature.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRadiusOfCurvature.Location = New System.Drawing.Point(16, 192)
		Me.lblRadiusOfCurvature.Name = "lblRadiusOfCurvature"
		Me.lblRadiusOfCurvature.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRadiusOfCurvature.Size = New System.Drawing.Size(152, 25)
		Me.lblRadiusOfCurvature.TabIndex = 1
		Me.lblRadiusOfCurvature.Text = "Radius of Curvature"
		Me.lblRadiusOfCurvature.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblProjectName.BackColor = System.Drawing.Color.Transparent
		Me.lblProjectName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblProjectName.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblProjectName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblProjectName.Location = New System.Drawing.Point(16, 24)
		Me.lblProjectName.Name = "lblProjectName"
		Me.lblProjectName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblProjectName.Size = New System.Drawing.Size(145, 25)
		Me.lblProjectName.TabIndex = 0
		Me.lblProjectName.Text = "Project Name"
		Me.fraStraightCurved.BackColor = System.Drawing.SystemColors.Control
		Me.fraStraightCurved.Controls.Add(Me.optStraight)
		Me.fraStraightCurved.Controls.Add(Me.optCurved)
		Me.fraStraightCurved.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStraightCurved.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraStraightCurved.Location = New System.Drawing.Point(168, 100)
		Me.fraStraightCurved.Name = "fraStraightCurved"
		Me.fraStraightCurved.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStraightCurved.Size = New System.Drawing.Size(184, 41)
		Me.fraStraightCurved.TabIndex = 15
		Me.fraStraightCurved.TabStop = False
		Me.optStraight.BackColor = System.Drawing.SystemColors.Control
		Me.optStraight.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStraight.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStraight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStraight.Location = New System.Drawing.Point(16, 8)
		Me.optStraight.Name = "optStraight"
		Me.optStraight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStraight.Size = New System.Drawing.Size(72, 30)
		Me.optStraight.TabIndex = 14
		Me.optStraight.TabStop = True
		Me.optStraight.Text = "Straight"
		Me.optStraight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.optCurved.BackColor = System.Drawing.SystemColors.Control
		Me.optCurved.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCurved.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCurved.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCurved.Location = New System.Drawing.Point(104, 8)
		Me.optCurved.Name = "optCurved"
		Me.optCurved.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCurved.Size = New System.Drawing.Size(72, 30)
		Me.optCurved.TabIndex = 15
		Me.optCurved.TabStop = True
		Me.optCurved.Text = "Curved"
		Me.optCurved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblGeometry.BackColor = System.Drawing.Color.Transparent
		Me.lblGeometry.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeometry.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeometry.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGeometry.Location = New System.Drawing.Point(16, 108)
		Me.lblGeometry.Name = "lblGeometry"
		Me.lblGeometry.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeometry.Size = New System.Drawing.Size(148, 32)
		Me.lblGeometry.TabIndex = 28
		Me.lblGeometry.Text = "Geometry"
		Me.lblGeometry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblFeet1.BackColor = System.Drawing.Color.Transparent
		Me.lblFeet1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFeet1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFeet1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFeet1.Location = New System.Drawing.Point(280, 152)
		Me.lblFeet1.Name = "lblFeet1"
		Me.lblFeet1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFeet1.Size = New System.Drawing.Size(40, 25)
		Me.lblFeet1.TabIndex = 29
		Me.lblFeet1.Text = "feet"
		Me.lblFeet1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblFeet2.BackColor = System.Drawing.Color.Transparent
		Me.lblFeet2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFeet2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFeet2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFeet2.Location = New System.Drawing.Point(280, 192)
		Me.lblFeet2.Name = "lblFeet2"
		Me.lblFeet2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFeet2.Size = New System.Drawing.Size(40, 25)
		Me.lblFeet2.TabIndex = 30
		Me.lblFeet2.Text = "feet"
		Me.lblFeet2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblInches.BackColor = System.Drawing.Color.Transparent
		Me.lblInches.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInches.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInches.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.Location = New System.Drawing.Point(280, 232)
		Me.lblInches.Name = "lblInches"
		Me.lblInches.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInches.Size = New System.Drawing.Size(56, 25)
		Me.lblInches.TabIndex = 31
		Me.lblInches.Text = "inches"
		Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.AcceptButton = Me.cmdSaveData01
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel01
		Me.ClientSize = New System.Drawing.Size(841, 592)
		Me.Controls.Add(Me.lblInches)
		Me.Controls.Add(Me.lblFeet2)
		Me.Controls.Add(Me.lblFeet1)
		Me.Controls.Add(Me.lblGeometry)
		Me.Controls.Add(Me.fraStraightCurved)
		Me.Controls.Add(Me.cmdCancel01)
		Me.Controls.Add(Me.cmdSaveData01)
		Me.Controls.Add(Me.txtDeckThickness)
		Me.Controls.Add(Me.txtDeckWidth)
		Me.Controls.Add(Me.txtTopFlangeWidth)
		Me.Controls.Add(Me.txtTopWidth)
		Me.Controls.Add(Me.txtBottomFlangeWidth)
		Me.Controls.Add(Me.txtWebDepth)
		Me.Controls.Add(Me.txtGirderOffset)
		Me.Controls.Add(Me.txtLengthOfBridge)
		Me.Controls.Add(Me.txtRadiusOfCurvature)
		Me.Controls.Add(Me.txtProjectName)
		Me.Controls.Add(Me.fraNumberOfGirders)
		Me.Controls.Add(Me.lblNumberOfGirders)
		Me.Controls.Add(Me.lblDeckThickness)
		Me.Controls.Add(Me.lblDeckWidth)
		Me.Controls.Add(Me.lblTopFlangeWidth)
		Me.Controls.Add(Me.lblTopWidth)
		Me.Controls.Add(Me.lblBottomFlangeWidth)
		Me.Controls.Add(Me.lblWebDepth)
		Me.Controls.Add(Me.lblSectionDimensions)
		Me.Controls.Add(Me.lblOffset)
		Me.Controls.Add(Me.lblLengthOfBridge)
		Me.Controls.Add(Me.lblRadiusOfCurvature)
		Me.Controls.Add(Me.lblProjectName)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmGeometry"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Geometric Properties"
		Me.fraNumberOfGirders.ResumeLayout(False)
		Me.fraStraightCurved.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel01 As System.Windows.Forms.Button
	Public WithEvents cmdSaveData01 As System.Windows.Forms.Button
	Public WithEvents txtDeckThickness As System.Windows.Forms.TextBox
	Public WithEvents txtDeckWidth As System.Windows.Forms.TextBox
	Public WithEvents txtTopFlangeWidth As System.Windows.Forms.TextBox
	Public WithEvents txtTopWidth As System.Windows.Forms.TextBox
	Public WithEvents txtBottomFlangeWidth As System.Windows.Forms.TextBox
	Public WithEvents txtWebDepth As System.Windows.Forms.TextBox
	Public WithEvents txtGirderOffset As System.Windows.Forms.TextBox
	Public WithEvents txtLengthOfBridge As System.Windows.Forms.TextBox
	Public WithEvents txtRadiusOfCurvature As System.Windows.Forms.TextBox
	Public WithEvents optOneGirder As System.Windows.Forms.RadioButton
	Public WithEvents optTwoGirder As System.Windows.Forms.RadioButton
	Public WithEvents fraNumberOfGirders As System.Windows.Forms.GroupBox
	Public WithEvents txtProjectName As System.Windows.Forms.TextBox
	Public WithEvents lblNumberOfGirders As System.Windows.Forms.Label
	Public WithEvents lblDeckThickness As System.Windows.Forms.Label
	Public WithEvents lblDeckWidth As System.Windows.Forms.Label
	Public WithEvents lblTopFlangeWidth As System.Windows.Forms.Label
	Public WithEvents lblTopWidth As System.Windows.Forms.Label
	Public WithEvents lblBottomFlangeWidth As System.Windows.Forms.Label
	Public WithEvents lblWebDepth As System.Windows.Forms.Label
	Public WithEvents lblSectionDimensions As System.Windows.Forms.Label
	Public WithEvents lblOffset As System.Windows.Forms.Label
	Public WithEvents lblLengthOfBridge As System.Windows.Forms.Label
	Public WithEvents lblRadiusOfCurvature As System.Windows.Forms.Label
	Public WithEvents lblProjectName As System.Windows.Forms.Label
	Public WithEvents fraStraightCurved As System.Windows.Forms.GroupBox
	Public WithEvents optStraight As System.Windows.Forms.RadioButton
	Public WithEvents optCurved As System.Windows.Forms.RadioButton
	Public WithEvents lblGeometry As System.Windows.Forms.Label
	Public WithEvents lblFeet1 As System.Windows.Forms.Label
	Public WithEvents lblFeet2 As System.Windows.Forms.Label
	Public WithEvents lblInches As System.Windows.Forms.Label
#End Region 
End Class

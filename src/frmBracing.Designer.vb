Partial Class frmBracing
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBracing))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel02 = New System.Windows.Forms.Button()
        Me.cmdSaveData02 = New System.Windows.Forms.Button()
        Me.BracingTab3 = New System.Windows.Forms.TabControl()
        Me._BracingTab3_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txtText1 = New System.Windows.Forms.TextBox()
        Me.lblAddIntBrc = New System.Windows.Forms.Label()
        Me.lblRemIntBrc = New System.Windows.Forms.Label()
        Me.lblIden1 = New System.Windows.Forms.Label()
        Me.lblEsIntBrc01 = New System.Windows.Forms.Label()
        Me.lblEsIntBrc02 = New System.Windows.Forms.Label()
        Me.lblEsIntBrc03 = New System.Windows.Forms.Label()
        Me.lblEsIntBrc04 = New System.Windows.Forms.Label()
        Me.IntBrcGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.cmdAddIntBrc = New System.Windows.Forms.Button()
        Me.txtAddIntBrc = New System.Windows.Forms.TextBox()
        Me.cmdremIntBrace = New System.Windows.Forms.Button()
        Me.txtRemIntBrc = New System.Windows.Forms.TextBox()
        Me.cmdTypeIntBrc = New System.Windows.Forms.Button()
        Me.txtTypeIntBrc = New System.Windows.Forms.TextBox()
        Me.cmdAreaIntBrc = New System.Windows.Forms.Button()
        Me.txtAreaIntBrc = New System.Windows.Forms.TextBox()
        Me.cmdRemAllIntBrc = New System.Windows.Forms.Button()
        Me.txtEsIntBrcNum = New System.Windows.Forms.TextBox()
        Me.txtEsIntBrcL1 = New System.Windows.Forms.TextBox()
        Me.txtEsIntBrcL2 = New System.Windows.Forms.TextBox()
        Me.cmdEsIntBrc = New System.Windows.Forms.Button()
        Me.cmdShowIntBrc = New System.Windows.Forms.Button()
        Me._BracingTab3_TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtText2 = New System.Windows.Forms.TextBox()
        Me.cmdShowExtBrc = New System.Windows.Forms.Button()
        Me.txtEsExtBrcL2 = New System.Windows.Forms.TextBox()
        Me.txtEsExtBrcL1 = New System.Windows.Forms.TextBox()
        Me.txtEsExtBrcNum = New System.Windows.Forms.TextBox()
        Me.cmdEsExtBrc = New System.Windows.Forms.Button()
        Me.cmdRemAllExtBrc = New System.Windows.Forms.Button()
        Me.txtAreaExtBrc = New System.Windows.Forms.TextBox()
        Me.cmdAreaExtBrc = New System.Windows.Forms.Button()
        Me.txtTypeExtBrc = New System.Windows.Forms.TextBox()
        Me.cmdTypeExtBrc = New System.Windows.Forms.Button()
        Me.txtRemExtBrc = New System.Windows.Forms.TextBox()
        Me.cmdRemExtBrace = New System.Windows.Forms.Button()
        Me.txtAddExtBrc = New System.Windows.Forms.TextBox()
        Me.cmdAddExtBrc = New System.Windows.Forms.Button()
        Me.ExtBrcGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblEsExtBrc04 = New System.Windows.Forms.Label()
        Me.lblEsExtBrc03 = New System.Windows.Forms.Label()
        Me.lblEsExtBrc02 = New System.Windows.Forms.Label()
        Me.lblEsExtBrc01 = New System.Windows.Forms.Label()
        Me.lblIden2 = New System.Windows.Forms.Label()
        Me.lblRemExtBrc = New System.Windows.Forms.Label()
        Me.lblAddExtBrc = New System.Windows.Forms.Label()
        Me._BracingTab3_TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtText4 = New System.Windows.Forms.TextBox()
        Me.cmdMatchIntBrc = New System.Windows.Forms.Button()
        Me.cmdWidthWebStf = New System.Windows.Forms.Button()
        Me.txtWidthWebStf = New System.Windows.Forms.TextBox()
        Me.cmdThWebStf = New System.Windows.Forms.Button()
        Me.txtThWebStf = New System.Windows.Forms.TextBox()
        Me.cmdremWebStf = New System.Windows.Forms.Button()
        Me.txtRemWebStf = New System.Windows.Forms.TextBox()
        Me.cmdRemAllWebStf = New System.Windows.Forms.Button()
        Me.txtEsWebStfL1 = New System.Windows.Forms.TextBox()
        Me.txtEsWebStfL2 = New System.Windows.Forms.TextBox()
        Me.txtEsWebStfNum = New System.Windows.Forms.TextBox()
        Me.cmdEsWebStf = New System.Windows.Forms.Button()
        Me.txtAddWebStf = New System.Windows.Forms.TextBox()
        Me.cmdAddWebStf = New System.Windows.Forms.Button()
        Me.WebStfGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblIden4 = New System.Windows.Forms.Label()
        Me.lblRemWebStf = New System.Windows.Forms.Label()
        Me.lblEsWebStf02 = New System.Windows.Forms.Label()
        Me.lblEsWebStf03 = New System.Windows.Forms.Label()
        Me.lblEsWebStf04 = New System.Windows.Forms.Label()
        Me.lblEsWebStf01 = New System.Windows.Forms.Label()
        Me.lblAddWebStf = New System.Windows.Forms.Label()
        Me._BracingTab3_TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtText3 = New System.Windows.Forms.TextBox()
        Me.cmdShowTplBrc = New System.Windows.Forms.Button()
        Me.txtEsTplBrcL2 = New System.Windows.Forms.TextBox()
        Me.txtEsTplBrcL1 = New System.Windows.Forms.TextBox()
        Me.txtEsTplBrcNum = New System.Windows.Forms.TextBox()
        Me.cmdEsTplBrc = New System.Windows.Forms.Button()
        Me.cmdRemAllTplBrc = New System.Windows.Forms.Button()
        Me.txtAreaTplBrc = New System.Windows.Forms.TextBox()
        Me.cmdAreaTplBrc = New System.Windows.Forms.Button()
        Me.cmdAlter2 = New System.Windows.Forms.Button()
        Me.cmdAlter1 = New System.Windows.Forms.Button()
        Me.cmdAllType2 = New System.Windows.Forms.Button()
        Me.cmdAllType1 = New System.Windows.Forms.Button()
        Me.txtRemTplBrc = New System.Windows.Forms.TextBox()
        Me.cmdRemTplBrace = New System.Windows.Forms.Button()
        Me.txtAddTplBrc = New System.Windows.Forms.TextBox()
        Me.cmdAddTplBrc = New System.Windows.Forms.Button()
        Me.TplBrcGrid = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.lblEsTplBrc04 = New System.Windows.Forms.Label()
        Me.lblEsTplBrc03 = New System.Windows.Forms.Label()
        Me.lblEsTplBrc02 = New System.Windows.Forms.Label()
        Me.lblEsTplBrc01 = New System.Windows.Forms.Label()
        Me.lblIden3 = New System.Windows.Forms.Label()
        Me.lblRemTplBrc = New System.Windows.Forms.Label()
        Me.lblAddTplBrc = New System.Windows.Forms.Label()
        Me.BracingTab3.SuspendLayout()
        Me._BracingTab3_TabPage0.SuspendLayout()
        CType(Me.IntBrcGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._BracingTab3_TabPage1.SuspendLayout()
        CType(Me.ExtBrcGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._BracingTab3_TabPage3.SuspendLayout()
        CType(Me.WebStfGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._BracingTab3_TabPage2.SuspendLayout()
        CType(Me.TplBrcGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel02
        '
        Me.cmdCancel02.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel02.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel02.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel02.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel02.Location = New System.Drawing.Point(360, 464)
        Me.cmdCancel02.Name = "cmdCancel02"
        Me.cmdCancel02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel02.Size = New System.Drawing.Size(144, 33)
        Me.cmdCancel02.TabIndex = 76
        Me.cmdCancel02.Text = "Cancel"
        '
        'cmdSaveData02
        '
        Me.cmdSaveData02.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveData02.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveData02.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveData02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveData02.Location = New System.Drawing.Point(120, 464)
        Me.cmdSaveData02.Name = "cmdSaveData02"
        Me.cmdSaveData02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveData02.Size = New System.Drawing.Size(144, 33)
        Me.cmdSaveData02.TabIndex = 75
        Me.cmdSaveData02.Text = "Save Data"
        '
        'BracingTab3
        '
        Me.BracingTab3.Controls.Add(Me._BracingTab3_TabPage0)
        Me.BracingTab3.Controls.Add(Me._BracingTab3_TabPage1)
        Me.BracingTab3.Controls.Add(Me._BracingTab3_TabPage2)
        Me.BracingTab3.Controls.Add(Me._BracingTab3_TabPage3)
        Me.BracingTab3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BracingTab3.ItemSize = New System.Drawing.Size(42, 18)
        Me.BracingTab3.Location = New System.Drawing.Point(16, 16)
        Me.BracingTab3.Name = "BracingTab3"
        Me.BracingTab3.Padding = New System.Drawing.Point(30, 3)
        Me.BracingTab3.SelectedIndex = 0
        Me.BracingTab3.Size = New System.Drawing.Size(597, 441)
        Me.BracingTab3.TabIndex = 0
        Me.BracingTab3.TabStop = False
        '
        '_BracingTab3_TabPage0
        '
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtText1)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblAddIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblRemIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblIden1)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblEsIntBrc01)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblEsIntBrc02)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblEsIntBrc03)
        Me._BracingTab3_TabPage0.Controls.Add(Me.lblEsIntBrc04)
        Me._BracingTab3_TabPage0.Controls.Add(Me.IntBrcGrid)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdAddIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtAddIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdremIntBrace)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtRemIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdTypeIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtTypeIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdAreaIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtAreaIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdRemAllIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtEsIntBrcNum)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtEsIntBrcL1)
        Me._BracingTab3_TabPage0.Controls.Add(Me.txtEsIntBrcL2)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdEsIntBrc)
        Me._BracingTab3_TabPage0.Controls.Add(Me.cmdShowIntBrc)
        Me._BracingTab3_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._BracingTab3_TabPage0.Name = "_BracingTab3_TabPage0"
        Me._BracingTab3_TabPage0.Size = New System.Drawing.Size(589, 415)
        Me._BracingTab3_TabPage0.TabIndex = 0
        Me._BracingTab3_TabPage0.Text = "Internal Braces"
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
        Me.txtText1.Location = New System.Drawing.Point(32, 384)
        Me.txtText1.MaxLength = 0
        Me.txtText1.Name = "txtText1"
        Me.txtText1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText1.Size = New System.Drawing.Size(89, 24)
        Me.txtText1.TabIndex = 49
        Me.txtText1.Text = ""
        Me.txtText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblAddIntBrc
        '
        Me.lblAddIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddIntBrc.Location = New System.Drawing.Point(456, 32)
        Me.lblAddIntBrc.Name = "lblAddIntBrc"
        Me.lblAddIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddIntBrc.Size = New System.Drawing.Size(88, 24)
        Me.lblAddIntBrc.TabIndex = 64
        Me.lblAddIntBrc.Text = "internal braces"
        Me.lblAddIntBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemIntBrc
        '
        Me.lblRemIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemIntBrc.Location = New System.Drawing.Point(424, 168)
        Me.lblRemIntBrc.Name = "lblRemIntBrc"
        Me.lblRemIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemIntBrc.Size = New System.Drawing.Size(72, 24)
        Me.lblRemIntBrc.TabIndex = 65
        Me.lblRemIntBrc.Text = "brace number"
        Me.lblRemIntBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIden1
        '
        Me.lblIden1.BackColor = System.Drawing.SystemColors.Control
        Me.lblIden1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIden1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIden1.ForeColor = System.Drawing.Color.Red
        Me.lblIden1.Location = New System.Drawing.Point(360, 240)
        Me.lblIden1.Name = "lblIden1"
        Me.lblIden1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIden1.Size = New System.Drawing.Size(161, 25)
        Me.lblIden1.TabIndex = 66
        Me.lblIden1.Text = "Uniform Brace Properties"
        Me.lblIden1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsIntBrc01
        '
        Me.lblEsIntBrc01.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsIntBrc01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsIntBrc01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsIntBrc01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsIntBrc01.Location = New System.Drawing.Point(496, 88)
        Me.lblEsIntBrc01.Name = "lblEsIntBrc01"
        Me.lblEsIntBrc01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsIntBrc01.Size = New System.Drawing.Size(41, 24)
        Me.lblEsIntBrc01.TabIndex = 77
        Me.lblEsIntBrc01.Text = "braces"
        Me.lblEsIntBrc01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsIntBrc02
        '
        Me.lblEsIntBrc02.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsIntBrc02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsIntBrc02.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsIntBrc02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsIntBrc02.Location = New System.Drawing.Point(360, 120)
        Me.lblEsIntBrc02.Name = "lblEsIntBrc02"
        Me.lblEsIntBrc02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsIntBrc02.Size = New System.Drawing.Size(48, 24)
        Me.lblEsIntBrc02.TabIndex = 78
        Me.lblEsIntBrc02.Text = "between"
        Me.lblEsIntBrc02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsIntBrc03
        '
        Me.lblEsIntBrc03.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsIntBrc03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsIntBrc03.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsIntBrc03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsIntBrc03.Location = New System.Drawing.Point(454, 120)
        Me.lblEsIntBrc03.Name = "lblEsIntBrc03"
        Me.lblEsIntBrc03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsIntBrc03.Size = New System.Drawing.Size(24, 24)
        Me.lblEsIntBrc03.TabIndex = 79
        Me.lblEsIntBrc03.Text = "and"
        Me.lblEsIntBrc03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsIntBrc04
        '
        Me.lblEsIntBrc04.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsIntBrc04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsIntBrc04.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsIntBrc04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsIntBrc04.Location = New System.Drawing.Point(528, 120)
        Me.lblEsIntBrc04.Name = "lblEsIntBrc04"
        Me.lblEsIntBrc04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsIntBrc04.Size = New System.Drawing.Size(25, 24)
        Me.lblEsIntBrc04.TabIndex = 80
        Me.lblEsIntBrc04.Text = "feet"
        Me.lblEsIntBrc04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IntBrcGrid
        '
        Me.IntBrcGrid.ContainingControl = Me
        Me.IntBrcGrid.Location = New System.Drawing.Point(34, 32)
        Me.IntBrcGrid.Name = "IntBrcGrid"
        Me.IntBrcGrid.OcxState = CType(resources.GetObject("IntBrcGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.IntBrcGrid.Size = New System.Drawing.Size(294, 345)
        Me.IntBrcGrid.TabIndex = 48
        Me.IntBrcGrid.TabStop = False
        '
        'cmdAddIntBrc
        '
        Me.cmdAddIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddIntBrc.Location = New System.Drawing.Point(360, 32)
        Me.cmdAddIntBrc.Name = "cmdAddIntBrc"
        Me.cmdAddIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddIntBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdAddIntBrc.TabIndex = 50
        Me.cmdAddIntBrc.Text = "Add"
        '
        'txtAddIntBrc
        '
        Me.txtAddIntBrc.AcceptsReturn = True
        Me.txtAddIntBrc.AutoSize = False
        Me.txtAddIntBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddIntBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddIntBrc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddIntBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddIntBrc.Location = New System.Drawing.Point(424, 32)
        Me.txtAddIntBrc.MaxLength = 0
        Me.txtAddIntBrc.Name = "txtAddIntBrc"
        Me.txtAddIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddIntBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtAddIntBrc.TabIndex = 51
        Me.txtAddIntBrc.Text = ""
        Me.txtAddIntBrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdremIntBrace
        '
        Me.cmdremIntBrace.BackColor = System.Drawing.SystemColors.Control
        Me.cmdremIntBrace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdremIntBrace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdremIntBrace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdremIntBrace.Location = New System.Drawing.Point(360, 168)
        Me.cmdremIntBrace.Name = "cmdremIntBrace"
        Me.cmdremIntBrace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdremIntBrace.Size = New System.Drawing.Size(57, 25)
        Me.cmdremIntBrace.TabIndex = 56
        Me.cmdremIntBrace.Text = "Remove"
        '
        'txtRemIntBrc
        '
        Me.txtRemIntBrc.AcceptsReturn = True
        Me.txtRemIntBrc.AutoSize = False
        Me.txtRemIntBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemIntBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemIntBrc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemIntBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemIntBrc.Location = New System.Drawing.Point(496, 168)
        Me.txtRemIntBrc.MaxLength = 0
        Me.txtRemIntBrc.Name = "txtRemIntBrc"
        Me.txtRemIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemIntBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtRemIntBrc.TabIndex = 57
        Me.txtRemIntBrc.Text = ""
        Me.txtRemIntBrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdTypeIntBrc
        '
        Me.cmdTypeIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTypeIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTypeIntBrc.Enabled = False
        Me.cmdTypeIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTypeIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTypeIntBrc.Location = New System.Drawing.Point(360, 272)
        Me.cmdTypeIntBrc.Name = "cmdTypeIntBrc"
        Me.cmdTypeIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTypeIntBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdTypeIntBrc.TabIndex = 59
        Me.cmdTypeIntBrc.Text = "Type"
        '
        'txtTypeIntBrc
        '
        Me.txtTypeIntBrc.AcceptsReturn = True
        Me.txtTypeIntBrc.AutoSize = False
        Me.txtTypeIntBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtTypeIntBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeIntBrc.Enabled = False
        Me.txtTypeIntBrc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeIntBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeIntBrc.Location = New System.Drawing.Point(432, 272)
        Me.txtTypeIntBrc.MaxLength = 0
        Me.txtTypeIntBrc.Name = "txtTypeIntBrc"
        Me.txtTypeIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTypeIntBrc.Size = New System.Drawing.Size(41, 25)
        Me.txtTypeIntBrc.TabIndex = 60
        Me.txtTypeIntBrc.Text = ""
        Me.txtTypeIntBrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAreaIntBrc
        '
        Me.cmdAreaIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAreaIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAreaIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAreaIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAreaIntBrc.Location = New System.Drawing.Point(360, 312)
        Me.cmdAreaIntBrc.Name = "cmdAreaIntBrc"
        Me.cmdAreaIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAreaIntBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdAreaIntBrc.TabIndex = 61
        Me.cmdAreaIntBrc.Text = "Area"
        '
        'txtAreaIntBrc
        '
        Me.txtAreaIntBrc.AcceptsReturn = True
        Me.txtAreaIntBrc.AutoSize = False
        Me.txtAreaIntBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAreaIntBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAreaIntBrc.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaIntBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAreaIntBrc.Location = New System.Drawing.Point(432, 312)
        Me.txtAreaIntBrc.MaxLength = 0
        Me.txtAreaIntBrc.Name = "txtAreaIntBrc"
        Me.txtAreaIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAreaIntBrc.Size = New System.Drawing.Size(41, 25)
        Me.txtAreaIntBrc.TabIndex = 62
        Me.txtAreaIntBrc.Text = ""
        Me.txtAreaIntBrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdRemAllIntBrc
        '
        Me.cmdRemAllIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemAllIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemAllIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemAllIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemAllIntBrc.Location = New System.Drawing.Point(360, 208)
        Me.cmdRemAllIntBrc.Name = "cmdRemAllIntBrc"
        Me.cmdRemAllIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemAllIntBrc.Size = New System.Drawing.Size(121, 25)
        Me.cmdRemAllIntBrc.TabIndex = 58
        Me.cmdRemAllIntBrc.Text = "Remove All Braces"
        '
        'txtEsIntBrcNum
        '
        Me.txtEsIntBrcNum.AcceptsReturn = True
        Me.txtEsIntBrcNum.AutoSize = False
        Me.txtEsIntBrcNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsIntBrcNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsIntBrcNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsIntBrcNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsIntBrcNum.Location = New System.Drawing.Point(464, 88)
        Me.txtEsIntBrcNum.MaxLength = 0
        Me.txtEsIntBrcNum.Name = "txtEsIntBrcNum"
        Me.txtEsIntBrcNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsIntBrcNum.Size = New System.Drawing.Size(25, 25)
        Me.txtEsIntBrcNum.TabIndex = 53
        Me.txtEsIntBrcNum.Text = ""
        Me.txtEsIntBrcNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEsIntBrcL1
        '
        Me.txtEsIntBrcL1.AcceptsReturn = True
        Me.txtEsIntBrcL1.AutoSize = False
        Me.txtEsIntBrcL1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsIntBrcL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsIntBrcL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsIntBrcL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsIntBrcL1.Location = New System.Drawing.Point(408, 120)
        Me.txtEsIntBrcL1.MaxLength = 0
        Me.txtEsIntBrcL1.Name = "txtEsIntBrcL1"
        Me.txtEsIntBrcL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsIntBrcL1.Size = New System.Drawing.Size(41, 25)
        Me.txtEsIntBrcL1.TabIndex = 54
        Me.txtEsIntBrcL1.Text = ""
        Me.txtEsIntBrcL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEsIntBrcL2
        '
        Me.txtEsIntBrcL2.AcceptsReturn = True
        Me.txtEsIntBrcL2.AutoSize = False
        Me.txtEsIntBrcL2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsIntBrcL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsIntBrcL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsIntBrcL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsIntBrcL2.Location = New System.Drawing.Point(480, 120)
        Me.txtEsIntBrcL2.MaxLength = 0
        Me.txtEsIntBrcL2.Name = "txtEsIntBrcL2"
        Me.txtEsIntBrcL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsIntBrcL2.Size = New System.Drawing.Size(41, 25)
        Me.txtEsIntBrcL2.TabIndex = 55
        Me.txtEsIntBrcL2.Text = ""
        Me.txtEsIntBrcL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdEsIntBrc
        '
        Me.cmdEsIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEsIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEsIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEsIntBrc.Location = New System.Drawing.Point(360, 88)
        Me.cmdEsIntBrc.Name = "cmdEsIntBrc"
        Me.cmdEsIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEsIntBrc.Size = New System.Drawing.Size(97, 25)
        Me.cmdEsIntBrc.TabIndex = 52
        Me.cmdEsIntBrc.Text = "Equally Space"
        '
        'cmdShowIntBrc
        '
        Me.cmdShowIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowIntBrc.Location = New System.Drawing.Point(360, 352)
        Me.cmdShowIntBrc.Name = "cmdShowIntBrc"
        Me.cmdShowIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowIntBrc.Size = New System.Drawing.Size(169, 25)
        Me.cmdShowIntBrc.TabIndex = 63
        Me.cmdShowIntBrc.Text = "Show Internal Brace Types"
        '
        '_BracingTab3_TabPage1
        '
        Me._BracingTab3_TabPage1.AllowDrop = True
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtText2)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdShowExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtEsExtBrcL2)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtEsExtBrcL1)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtEsExtBrcNum)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdEsExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdRemAllExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtAreaExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdAreaExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtTypeExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdTypeExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtRemExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdRemExtBrace)
        Me._BracingTab3_TabPage1.Controls.Add(Me.txtAddExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.cmdAddExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.ExtBrcGrid)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblEsExtBrc04)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblEsExtBrc03)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblEsExtBrc02)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblEsExtBrc01)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblIden2)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblRemExtBrc)
        Me._BracingTab3_TabPage1.Controls.Add(Me.lblAddExtBrc)
        Me._BracingTab3_TabPage1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._BracingTab3_TabPage1.ForeColor = System.Drawing.Color.Blue
        Me._BracingTab3_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._BracingTab3_TabPage1.Name = "_BracingTab3_TabPage1"
        Me._BracingTab3_TabPage1.Size = New System.Drawing.Size(589, 415)
        Me._BracingTab3_TabPage1.TabIndex = 1
        Me._BracingTab3_TabPage1.Text = "External Braces"
        '
        'txtText2
        '
        Me.txtText2.AcceptsReturn = True
        Me.txtText2.AutoSize = False
        Me.txtText2.BackColor = System.Drawing.SystemColors.Window
        Me.txtText2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtText2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtText2.Location = New System.Drawing.Point(32, 384)
        Me.txtText2.MaxLength = 0
        Me.txtText2.Name = "txtText2"
        Me.txtText2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText2.Size = New System.Drawing.Size(89, 24)
        Me.txtText2.TabIndex = 34
        Me.txtText2.Text = ""
        Me.txtText2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdShowExtBrc
        '
        Me.cmdShowExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowExtBrc.Location = New System.Drawing.Point(360, 352)
        Me.cmdShowExtBrc.Name = "cmdShowExtBrc"
        Me.cmdShowExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowExtBrc.Size = New System.Drawing.Size(169, 25)
        Me.cmdShowExtBrc.TabIndex = 48
        Me.cmdShowExtBrc.Text = "Show External Brace Types"
        '
        'txtEsExtBrcL2
        '
        Me.txtEsExtBrcL2.AcceptsReturn = True
        Me.txtEsExtBrcL2.AutoSize = False
        Me.txtEsExtBrcL2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsExtBrcL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsExtBrcL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsExtBrcL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsExtBrcL2.Location = New System.Drawing.Point(480, 120)
        Me.txtEsExtBrcL2.MaxLength = 0
        Me.txtEsExtBrcL2.Name = "txtEsExtBrcL2"
        Me.txtEsExtBrcL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsExtBrcL2.Size = New System.Drawing.Size(41, 25)
        Me.txtEsExtBrcL2.TabIndex = 40
        Me.txtEsExtBrcL2.Text = ""
        '
        'txtEsExtBrcL1
        '
        Me.txtEsExtBrcL1.AcceptsReturn = True
        Me.txtEsExtBrcL1.AutoSize = False
        Me.txtEsExtBrcL1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsExtBrcL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsExtBrcL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsExtBrcL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsExtBrcL1.Location = New System.Drawing.Point(408, 120)
        Me.txtEsExtBrcL1.MaxLength = 0
        Me.txtEsExtBrcL1.Name = "txtEsExtBrcL1"
        Me.txtEsExtBrcL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsExtBrcL1.Size = New System.Drawing.Size(41, 25)
        Me.txtEsExtBrcL1.TabIndex = 39
        Me.txtEsExtBrcL1.Text = ""
        '
        'txtEsExtBrcNum
        '
        Me.txtEsExtBrcNum.AcceptsReturn = True
        Me.txtEsExtBrcNum.AutoSize = False
        Me.txtEsExtBrcNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsExtBrcNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsExtBrcNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsExtBrcNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsExtBrcNum.Location = New System.Drawing.Point(464, 88)
        Me.txtEsExtBrcNum.MaxLength = 0
        Me.txtEsExtBrcNum.Name = "txtEsExtBrcNum"
        Me.txtEsExtBrcNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsExtBrcNum.Size = New System.Drawing.Size(25, 25)
        Me.txtEsExtBrcNum.TabIndex = 38
        Me.txtEsExtBrcNum.Text = ""
        '
        'cmdEsExtBrc
        '
        Me.cmdEsExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEsExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEsExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEsExtBrc.Location = New System.Drawing.Point(360, 88)
        Me.cmdEsExtBrc.Name = "cmdEsExtBrc"
        Me.cmdEsExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEsExtBrc.Size = New System.Drawing.Size(97, 25)
        Me.cmdEsExtBrc.TabIndex = 37
        Me.cmdEsExtBrc.Text = "Equally Space"
        '
        'cmdRemAllExtBrc
        '
        Me.cmdRemAllExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemAllExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemAllExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemAllExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemAllExtBrc.Location = New System.Drawing.Point(360, 208)
        Me.cmdRemAllExtBrc.Name = "cmdRemAllExtBrc"
        Me.cmdRemAllExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemAllExtBrc.Size = New System.Drawing.Size(121, 25)
        Me.cmdRemAllExtBrc.TabIndex = 43
        Me.cmdRemAllExtBrc.Text = "Remove All Braces"
        '
        'txtAreaExtBrc
        '
        Me.txtAreaExtBrc.AcceptsReturn = True
        Me.txtAreaExtBrc.AutoSize = False
        Me.txtAreaExtBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAreaExtBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAreaExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaExtBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAreaExtBrc.Location = New System.Drawing.Point(432, 312)
        Me.txtAreaExtBrc.MaxLength = 0
        Me.txtAreaExtBrc.Name = "txtAreaExtBrc"
        Me.txtAreaExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAreaExtBrc.Size = New System.Drawing.Size(41, 25)
        Me.txtAreaExtBrc.TabIndex = 47
        Me.txtAreaExtBrc.Text = ""
        '
        'cmdAreaExtBrc
        '
        Me.cmdAreaExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAreaExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAreaExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAreaExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAreaExtBrc.Location = New System.Drawing.Point(360, 312)
        Me.cmdAreaExtBrc.Name = "cmdAreaExtBrc"
        Me.cmdAreaExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAreaExtBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdAreaExtBrc.TabIndex = 46
        Me.cmdAreaExtBrc.Text = "Area"
        '
        'txtTypeExtBrc
        '
        Me.txtTypeExtBrc.AcceptsReturn = True
        Me.txtTypeExtBrc.AutoSize = False
        Me.txtTypeExtBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtTypeExtBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTypeExtBrc.Enabled = False
        Me.txtTypeExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeExtBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTypeExtBrc.Location = New System.Drawing.Point(432, 272)
        Me.txtTypeExtBrc.MaxLength = 0
        Me.txtTypeExtBrc.Name = "txtTypeExtBrc"
        Me.txtTypeExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTypeExtBrc.Size = New System.Drawing.Size(41, 25)
        Me.txtTypeExtBrc.TabIndex = 45
        Me.txtTypeExtBrc.Text = ""
        '
        'cmdTypeExtBrc
        '
        Me.cmdTypeExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTypeExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTypeExtBrc.Enabled = False
        Me.cmdTypeExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTypeExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTypeExtBrc.Location = New System.Drawing.Point(360, 272)
        Me.cmdTypeExtBrc.Name = "cmdTypeExtBrc"
        Me.cmdTypeExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTypeExtBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdTypeExtBrc.TabIndex = 44
        Me.cmdTypeExtBrc.Text = "Type"
        '
        'txtRemExtBrc
        '
        Me.txtRemExtBrc.AcceptsReturn = True
        Me.txtRemExtBrc.AutoSize = False
        Me.txtRemExtBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemExtBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemExtBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemExtBrc.Location = New System.Drawing.Point(496, 168)
        Me.txtRemExtBrc.MaxLength = 0
        Me.txtRemExtBrc.Name = "txtRemExtBrc"
        Me.txtRemExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemExtBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtRemExtBrc.TabIndex = 42
        Me.txtRemExtBrc.Text = ""
        '
        'cmdRemExtBrace
        '
        Me.cmdRemExtBrace.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemExtBrace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemExtBrace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemExtBrace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemExtBrace.Location = New System.Drawing.Point(360, 168)
        Me.cmdRemExtBrace.Name = "cmdRemExtBrace"
        Me.cmdRemExtBrace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemExtBrace.Size = New System.Drawing.Size(57, 25)
        Me.cmdRemExtBrace.TabIndex = 41
        Me.cmdRemExtBrace.Text = "Remove"
        '
        'txtAddExtBrc
        '
        Me.txtAddExtBrc.AcceptsReturn = True
        Me.txtAddExtBrc.AutoSize = False
        Me.txtAddExtBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddExtBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddExtBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddExtBrc.Location = New System.Drawing.Point(424, 32)
        Me.txtAddExtBrc.MaxLength = 0
        Me.txtAddExtBrc.Name = "txtAddExtBrc"
        Me.txtAddExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddExtBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtAddExtBrc.TabIndex = 36
        Me.txtAddExtBrc.Text = ""
        '
        'cmdAddExtBrc
        '
        Me.cmdAddExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddExtBrc.Location = New System.Drawing.Point(360, 32)
        Me.cmdAddExtBrc.Name = "cmdAddExtBrc"
        Me.cmdAddExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddExtBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdAddExtBrc.TabIndex = 35
        Me.cmdAddExtBrc.Text = "Add"
        '
        'ExtBrcGrid
        '
        Me.ExtBrcGrid.ContainingControl = Me
        Me.ExtBrcGrid.Location = New System.Drawing.Point(34, 32)
        Me.ExtBrcGrid.Name = "ExtBrcGrid"
        Me.ExtBrcGrid.OcxState = CType(resources.GetObject("ExtBrcGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ExtBrcGrid.Size = New System.Drawing.Size(294, 345)
        Me.ExtBrcGrid.TabIndex = 33
        Me.ExtBrcGrid.TabStop = False
        '
        'lblEsExtBrc04
        '
        Me.lblEsExtBrc04.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsExtBrc04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsExtBrc04.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsExtBrc04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsExtBrc04.Location = New System.Drawing.Point(528, 120)
        Me.lblEsExtBrc04.Name = "lblEsExtBrc04"
        Me.lblEsExtBrc04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsExtBrc04.Size = New System.Drawing.Size(25, 24)
        Me.lblEsExtBrc04.TabIndex = 84
        Me.lblEsExtBrc04.Text = "feet"
        Me.lblEsExtBrc04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsExtBrc03
        '
        Me.lblEsExtBrc03.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsExtBrc03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsExtBrc03.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsExtBrc03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsExtBrc03.Location = New System.Drawing.Point(454, 120)
        Me.lblEsExtBrc03.Name = "lblEsExtBrc03"
        Me.lblEsExtBrc03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsExtBrc03.Size = New System.Drawing.Size(24, 24)
        Me.lblEsExtBrc03.TabIndex = 83
        Me.lblEsExtBrc03.Text = "and"
        Me.lblEsExtBrc03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsExtBrc02
        '
        Me.lblEsExtBrc02.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsExtBrc02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsExtBrc02.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsExtBrc02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsExtBrc02.Location = New System.Drawing.Point(360, 120)
        Me.lblEsExtBrc02.Name = "lblEsExtBrc02"
        Me.lblEsExtBrc02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsExtBrc02.Size = New System.Drawing.Size(48, 24)
        Me.lblEsExtBrc02.TabIndex = 82
        Me.lblEsExtBrc02.Text = "between"
        Me.lblEsExtBrc02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsExtBrc01
        '
        Me.lblEsExtBrc01.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsExtBrc01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsExtBrc01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsExtBrc01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsExtBrc01.Location = New System.Drawing.Point(496, 88)
        Me.lblEsExtBrc01.Name = "lblEsExtBrc01"
        Me.lblEsExtBrc01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsExtBrc01.Size = New System.Drawing.Size(57, 24)
        Me.lblEsExtBrc01.TabIndex = 81
        Me.lblEsExtBrc01.Text = "braces"
        Me.lblEsExtBrc01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIden2
        '
        Me.lblIden2.BackColor = System.Drawing.SystemColors.Control
        Me.lblIden2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIden2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIden2.ForeColor = System.Drawing.Color.Red
        Me.lblIden2.Location = New System.Drawing.Point(360, 240)
        Me.lblIden2.Name = "lblIden2"
        Me.lblIden2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIden2.Size = New System.Drawing.Size(161, 25)
        Me.lblIden2.TabIndex = 70
        Me.lblIden2.Text = "Uniform Brace Properties"
        Me.lblIden2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemExtBrc
        '
        Me.lblRemExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemExtBrc.Location = New System.Drawing.Point(424, 168)
        Me.lblRemExtBrc.Name = "lblRemExtBrc"
        Me.lblRemExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemExtBrc.Size = New System.Drawing.Size(72, 24)
        Me.lblRemExtBrc.TabIndex = 69
        Me.lblRemExtBrc.Text = "brace number"
        Me.lblRemExtBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddExtBrc
        '
        Me.lblAddExtBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddExtBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddExtBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddExtBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddExtBrc.Location = New System.Drawing.Point(452, 32)
        Me.lblAddExtBrc.Name = "lblAddExtBrc"
        Me.lblAddExtBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddExtBrc.Size = New System.Drawing.Size(88, 24)
        Me.lblAddExtBrc.TabIndex = 68
        Me.lblAddExtBrc.Text = "external braces"
        Me.lblAddExtBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_BracingTab3_TabPage3
        '
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtText4)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdMatchIntBrc)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdWidthWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtWidthWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdThWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtThWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdremWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtRemWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdRemAllWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtEsWebStfL1)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtEsWebStfL2)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtEsWebStfNum)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdEsWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.txtAddWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.cmdAddWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.WebStfGrid)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblIden4)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblRemWebStf)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblEsWebStf02)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblEsWebStf03)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblEsWebStf04)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblEsWebStf01)
        Me._BracingTab3_TabPage3.Controls.Add(Me.lblAddWebStf)
        Me._BracingTab3_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._BracingTab3_TabPage3.Name = "_BracingTab3_TabPage3"
        Me._BracingTab3_TabPage3.Size = New System.Drawing.Size(589, 415)
        Me._BracingTab3_TabPage3.TabIndex = 3
        Me._BracingTab3_TabPage3.Text = "Web Stiffeners"
        '
        'txtText4
        '
        Me.txtText4.AcceptsReturn = True
        Me.txtText4.AutoSize = False
        Me.txtText4.BackColor = System.Drawing.SystemColors.Window
        Me.txtText4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtText4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtText4.Location = New System.Drawing.Point(32, 384)
        Me.txtText4.MaxLength = 0
        Me.txtText4.Name = "txtText4"
        Me.txtText4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText4.Size = New System.Drawing.Size(89, 24)
        Me.txtText4.TabIndex = 1
        Me.txtText4.Text = ""
        Me.txtText4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdMatchIntBrc
        '
        Me.cmdMatchIntBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMatchIntBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMatchIntBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMatchIntBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMatchIntBrc.Location = New System.Drawing.Point(360, 128)
        Me.cmdMatchIntBrc.Name = "cmdMatchIntBrc"
        Me.cmdMatchIntBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMatchIntBrc.Size = New System.Drawing.Size(168, 25)
        Me.cmdMatchIntBrc.TabIndex = 8
        Me.cmdMatchIntBrc.Text = "Match Internal Brace Locations"
        '
        'cmdWidthWebStf
        '
        Me.cmdWidthWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWidthWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWidthWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWidthWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWidthWebStf.Location = New System.Drawing.Point(360, 272)
        Me.cmdWidthWebStf.Name = "cmdWidthWebStf"
        Me.cmdWidthWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWidthWebStf.Size = New System.Drawing.Size(65, 25)
        Me.cmdWidthWebStf.TabIndex = 12
        Me.cmdWidthWebStf.Text = "Width"
        '
        'txtWidthWebStf
        '
        Me.txtWidthWebStf.AcceptsReturn = True
        Me.txtWidthWebStf.AutoSize = False
        Me.txtWidthWebStf.BackColor = System.Drawing.SystemColors.Window
        Me.txtWidthWebStf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWidthWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWidthWebStf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWidthWebStf.Location = New System.Drawing.Point(432, 272)
        Me.txtWidthWebStf.MaxLength = 0
        Me.txtWidthWebStf.Name = "txtWidthWebStf"
        Me.txtWidthWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWidthWebStf.Size = New System.Drawing.Size(41, 25)
        Me.txtWidthWebStf.TabIndex = 13
        Me.txtWidthWebStf.Text = ""
        '
        'cmdThWebStf
        '
        Me.cmdThWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdThWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdThWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdThWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdThWebStf.Location = New System.Drawing.Point(360, 312)
        Me.cmdThWebStf.Name = "cmdThWebStf"
        Me.cmdThWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdThWebStf.Size = New System.Drawing.Size(65, 25)
        Me.cmdThWebStf.TabIndex = 14
        Me.cmdThWebStf.Text = "Thickness"
        '
        'txtThWebStf
        '
        Me.txtThWebStf.AcceptsReturn = True
        Me.txtThWebStf.AutoSize = False
        Me.txtThWebStf.BackColor = System.Drawing.SystemColors.Window
        Me.txtThWebStf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtThWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThWebStf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThWebStf.Location = New System.Drawing.Point(432, 312)
        Me.txtThWebStf.MaxLength = 0
        Me.txtThWebStf.Name = "txtThWebStf"
        Me.txtThWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtThWebStf.Size = New System.Drawing.Size(41, 25)
        Me.txtThWebStf.TabIndex = 15
        Me.txtThWebStf.Text = ""
        '
        'cmdremWebStf
        '
        Me.cmdremWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdremWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdremWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdremWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdremWebStf.Location = New System.Drawing.Point(360, 168)
        Me.cmdremWebStf.Name = "cmdremWebStf"
        Me.cmdremWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdremWebStf.Size = New System.Drawing.Size(57, 25)
        Me.cmdremWebStf.TabIndex = 9
        Me.cmdremWebStf.Text = "Remove"
        '
        'txtRemWebStf
        '
        Me.txtRemWebStf.AcceptsReturn = True
        Me.txtRemWebStf.AutoSize = False
        Me.txtRemWebStf.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemWebStf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemWebStf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemWebStf.Location = New System.Drawing.Point(506, 168)
        Me.txtRemWebStf.MaxLength = 0
        Me.txtRemWebStf.Name = "txtRemWebStf"
        Me.txtRemWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemWebStf.Size = New System.Drawing.Size(25, 25)
        Me.txtRemWebStf.TabIndex = 10
        Me.txtRemWebStf.Text = ""
        '
        'cmdRemAllWebStf
        '
        Me.cmdRemAllWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemAllWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemAllWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemAllWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemAllWebStf.Location = New System.Drawing.Point(360, 208)
        Me.cmdRemAllWebStf.Name = "cmdRemAllWebStf"
        Me.cmdRemAllWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemAllWebStf.Size = New System.Drawing.Size(121, 25)
        Me.cmdRemAllWebStf.TabIndex = 11
        Me.cmdRemAllWebStf.Text = "Remove All Stiffeners"
        '
        'txtEsWebStfL1
        '
        Me.txtEsWebStfL1.AcceptsReturn = True
        Me.txtEsWebStfL1.AutoSize = False
        Me.txtEsWebStfL1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsWebStfL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsWebStfL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsWebStfL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsWebStfL1.Location = New System.Drawing.Point(408, 96)
        Me.txtEsWebStfL1.MaxLength = 0
        Me.txtEsWebStfL1.Name = "txtEsWebStfL1"
        Me.txtEsWebStfL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsWebStfL1.Size = New System.Drawing.Size(41, 25)
        Me.txtEsWebStfL1.TabIndex = 6
        Me.txtEsWebStfL1.Text = ""
        '
        'txtEsWebStfL2
        '
        Me.txtEsWebStfL2.AcceptsReturn = True
        Me.txtEsWebStfL2.AutoSize = False
        Me.txtEsWebStfL2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsWebStfL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsWebStfL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsWebStfL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsWebStfL2.Location = New System.Drawing.Point(480, 96)
        Me.txtEsWebStfL2.MaxLength = 0
        Me.txtEsWebStfL2.Name = "txtEsWebStfL2"
        Me.txtEsWebStfL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsWebStfL2.Size = New System.Drawing.Size(41, 25)
        Me.txtEsWebStfL2.TabIndex = 7
        Me.txtEsWebStfL2.Text = ""
        '
        'txtEsWebStfNum
        '
        Me.txtEsWebStfNum.AcceptsReturn = True
        Me.txtEsWebStfNum.AutoSize = False
        Me.txtEsWebStfNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsWebStfNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsWebStfNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsWebStfNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsWebStfNum.Location = New System.Drawing.Point(464, 64)
        Me.txtEsWebStfNum.MaxLength = 0
        Me.txtEsWebStfNum.Name = "txtEsWebStfNum"
        Me.txtEsWebStfNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsWebStfNum.Size = New System.Drawing.Size(25, 25)
        Me.txtEsWebStfNum.TabIndex = 5
        Me.txtEsWebStfNum.Text = ""
        '
        'cmdEsWebStf
        '
        Me.cmdEsWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEsWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEsWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEsWebStf.Location = New System.Drawing.Point(360, 64)
        Me.cmdEsWebStf.Name = "cmdEsWebStf"
        Me.cmdEsWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEsWebStf.Size = New System.Drawing.Size(97, 25)
        Me.cmdEsWebStf.TabIndex = 4
        Me.cmdEsWebStf.Text = "Equally Space"
        '
        'txtAddWebStf
        '
        Me.txtAddWebStf.AcceptsReturn = True
        Me.txtAddWebStf.AutoSize = False
        Me.txtAddWebStf.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddWebStf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddWebStf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddWebStf.Location = New System.Drawing.Point(424, 32)
        Me.txtAddWebStf.MaxLength = 0
        Me.txtAddWebStf.Name = "txtAddWebStf"
        Me.txtAddWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddWebStf.Size = New System.Drawing.Size(25, 25)
        Me.txtAddWebStf.TabIndex = 3
        Me.txtAddWebStf.Text = ""
        '
        'cmdAddWebStf
        '
        Me.cmdAddWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddWebStf.Location = New System.Drawing.Point(360, 32)
        Me.cmdAddWebStf.Name = "cmdAddWebStf"
        Me.cmdAddWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddWebStf.Size = New System.Drawing.Size(57, 25)
        Me.cmdAddWebStf.TabIndex = 2
        Me.cmdAddWebStf.Text = "Add"
        '
        'WebStfGrid
        '
        Me.WebStfGrid.ContainingControl = Me
        Me.WebStfGrid.Location = New System.Drawing.Point(34, 32)
        Me.WebStfGrid.Name = "WebStfGrid"
        Me.WebStfGrid.OcxState = CType(resources.GetObject("WebStfGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebStfGrid.Size = New System.Drawing.Size(294, 345)
        Me.WebStfGrid.TabIndex = 0
        Me.WebStfGrid.TabStop = False
        '
        'lblIden4
        '
        Me.lblIden4.BackColor = System.Drawing.SystemColors.Control
        Me.lblIden4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIden4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIden4.ForeColor = System.Drawing.Color.Red
        Me.lblIden4.Location = New System.Drawing.Point(360, 240)
        Me.lblIden4.Name = "lblIden4"
        Me.lblIden4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIden4.Size = New System.Drawing.Size(177, 25)
        Me.lblIden4.TabIndex = 95
        Me.lblIden4.Text = "Uniform Stiffener Properties"
        Me.lblIden4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRemWebStf
        '
        Me.lblRemWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemWebStf.Location = New System.Drawing.Point(422, 168)
        Me.lblRemWebStf.Name = "lblRemWebStf"
        Me.lblRemWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemWebStf.Size = New System.Drawing.Size(88, 24)
        Me.lblRemWebStf.TabIndex = 94
        Me.lblRemWebStf.Text = "stiffener number"
        Me.lblRemWebStf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsWebStf02
        '
        Me.lblEsWebStf02.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsWebStf02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsWebStf02.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsWebStf02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsWebStf02.Location = New System.Drawing.Point(360, 96)
        Me.lblEsWebStf02.Name = "lblEsWebStf02"
        Me.lblEsWebStf02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsWebStf02.Size = New System.Drawing.Size(49, 24)
        Me.lblEsWebStf02.TabIndex = 93
        Me.lblEsWebStf02.Text = "between"
        Me.lblEsWebStf02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsWebStf03
        '
        Me.lblEsWebStf03.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsWebStf03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsWebStf03.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsWebStf03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsWebStf03.Location = New System.Drawing.Point(454, 96)
        Me.lblEsWebStf03.Name = "lblEsWebStf03"
        Me.lblEsWebStf03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsWebStf03.Size = New System.Drawing.Size(24, 24)
        Me.lblEsWebStf03.TabIndex = 92
        Me.lblEsWebStf03.Text = "and"
        Me.lblEsWebStf03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsWebStf04
        '
        Me.lblEsWebStf04.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsWebStf04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsWebStf04.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsWebStf04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsWebStf04.Location = New System.Drawing.Point(526, 96)
        Me.lblEsWebStf04.Name = "lblEsWebStf04"
        Me.lblEsWebStf04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsWebStf04.Size = New System.Drawing.Size(25, 24)
        Me.lblEsWebStf04.TabIndex = 91
        Me.lblEsWebStf04.Text = "feet"
        Me.lblEsWebStf04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsWebStf01
        '
        Me.lblEsWebStf01.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsWebStf01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsWebStf01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsWebStf01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsWebStf01.Location = New System.Drawing.Point(496, 64)
        Me.lblEsWebStf01.Name = "lblEsWebStf01"
        Me.lblEsWebStf01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsWebStf01.Size = New System.Drawing.Size(49, 24)
        Me.lblEsWebStf01.TabIndex = 90
        Me.lblEsWebStf01.Text = "stiffeners"
        Me.lblEsWebStf01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddWebStf
        '
        Me.lblAddWebStf.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddWebStf.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddWebStf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddWebStf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddWebStf.Location = New System.Drawing.Point(456, 32)
        Me.lblAddWebStf.Name = "lblAddWebStf"
        Me.lblAddWebStf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddWebStf.Size = New System.Drawing.Size(80, 24)
        Me.lblAddWebStf.TabIndex = 89
        Me.lblAddWebStf.Text = "web stiffeners"
        Me.lblAddWebStf.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_BracingTab3_TabPage2
        '
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtText3)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdShowTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtEsTplBrcL2)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtEsTplBrcL1)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtEsTplBrcNum)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdEsTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdRemAllTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtAreaTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAreaTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAlter2)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAlter1)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAllType2)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAllType1)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtRemTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdRemTplBrace)
        Me._BracingTab3_TabPage2.Controls.Add(Me.txtAddTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.cmdAddTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.TplBrcGrid)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblEsTplBrc04)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblEsTplBrc03)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblEsTplBrc02)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblEsTplBrc01)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblIden3)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblRemTplBrc)
        Me._BracingTab3_TabPage2.Controls.Add(Me.lblAddTplBrc)
        Me._BracingTab3_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._BracingTab3_TabPage2.Name = "_BracingTab3_TabPage2"
        Me._BracingTab3_TabPage2.Size = New System.Drawing.Size(589, 415)
        Me._BracingTab3_TabPage2.TabIndex = 2
        Me._BracingTab3_TabPage2.Text = "Top Lateral Braces"
        '
        'txtText3
        '
        Me.txtText3.AcceptsReturn = True
        Me.txtText3.AutoSize = False
        Me.txtText3.BackColor = System.Drawing.SystemColors.Window
        Me.txtText3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtText3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtText3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtText3.Location = New System.Drawing.Point(32, 384)
        Me.txtText3.MaxLength = 0
        Me.txtText3.Name = "txtText3"
        Me.txtText3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtText3.Size = New System.Drawing.Size(89, 24)
        Me.txtText3.TabIndex = 16
        Me.txtText3.Text = ""
        Me.txtText3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdShowTplBrc
        '
        Me.cmdShowTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdShowTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdShowTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShowTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdShowTplBrc.Location = New System.Drawing.Point(400, 376)
        Me.cmdShowTplBrc.Name = "cmdShowTplBrc"
        Me.cmdShowTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdShowTplBrc.Size = New System.Drawing.Size(169, 25)
        Me.cmdShowTplBrc.TabIndex = 32
        Me.cmdShowTplBrc.Text = "Show Top Lateral Brace Types"
        '
        'txtEsTplBrcL2
        '
        Me.txtEsTplBrcL2.AcceptsReturn = True
        Me.txtEsTplBrcL2.AutoSize = False
        Me.txtEsTplBrcL2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsTplBrcL2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsTplBrcL2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsTplBrcL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsTplBrcL2.Location = New System.Drawing.Point(520, 96)
        Me.txtEsTplBrcL2.MaxLength = 0
        Me.txtEsTplBrcL2.Name = "txtEsTplBrcL2"
        Me.txtEsTplBrcL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsTplBrcL2.Size = New System.Drawing.Size(41, 25)
        Me.txtEsTplBrcL2.TabIndex = 22
        Me.txtEsTplBrcL2.Text = ""
        '
        'txtEsTplBrcL1
        '
        Me.txtEsTplBrcL1.AcceptsReturn = True
        Me.txtEsTplBrcL1.AutoSize = False
        Me.txtEsTplBrcL1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsTplBrcL1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsTplBrcL1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsTplBrcL1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsTplBrcL1.Location = New System.Drawing.Point(448, 96)
        Me.txtEsTplBrcL1.MaxLength = 0
        Me.txtEsTplBrcL1.Name = "txtEsTplBrcL1"
        Me.txtEsTplBrcL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsTplBrcL1.Size = New System.Drawing.Size(41, 25)
        Me.txtEsTplBrcL1.TabIndex = 21
        Me.txtEsTplBrcL1.Text = ""
        '
        'txtEsTplBrcNum
        '
        Me.txtEsTplBrcNum.AcceptsReturn = True
        Me.txtEsTplBrcNum.AutoSize = False
        Me.txtEsTplBrcNum.BackColor = System.Drawing.SystemColors.Window
        Me.txtEsTplBrcNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEsTplBrcNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEsTplBrcNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEsTplBrcNum.Location = New System.Drawing.Point(496, 64)
        Me.txtEsTplBrcNum.MaxLength = 0
        Me.txtEsTplBrcNum.Name = "txtEsTplBrcNum"
        Me.txtEsTplBrcNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEsTplBrcNum.Size = New System.Drawing.Size(25, 25)
        Me.txtEsTplBrcNum.TabIndex = 20
        Me.txtEsTplBrcNum.Text = ""
        '
        'cmdEsTplBrc
        '
        Me.cmdEsTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEsTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEsTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEsTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEsTplBrc.Location = New System.Drawing.Point(400, 64)
        Me.cmdEsTplBrc.Name = "cmdEsTplBrc"
        Me.cmdEsTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEsTplBrc.Size = New System.Drawing.Size(89, 25)
        Me.cmdEsTplBrc.TabIndex = 19
        Me.cmdEsTplBrc.Text = "Equally Space"
        '
        'cmdRemAllTplBrc
        '
        Me.cmdRemAllTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemAllTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemAllTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemAllTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemAllTplBrc.Location = New System.Drawing.Point(400, 160)
        Me.cmdRemAllTplBrc.Name = "cmdRemAllTplBrc"
        Me.cmdRemAllTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemAllTplBrc.Size = New System.Drawing.Size(121, 25)
        Me.cmdRemAllTplBrc.TabIndex = 25
        Me.cmdRemAllTplBrc.Text = "Remove All Braces"
        '
        'txtAreaTplBrc
        '
        Me.txtAreaTplBrc.AcceptsReturn = True
        Me.txtAreaTplBrc.AutoSize = False
        Me.txtAreaTplBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAreaTplBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAreaTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAreaTplBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAreaTplBrc.Location = New System.Drawing.Point(472, 344)
        Me.txtAreaTplBrc.MaxLength = 0
        Me.txtAreaTplBrc.Name = "txtAreaTplBrc"
        Me.txtAreaTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAreaTplBrc.Size = New System.Drawing.Size(49, 25)
        Me.txtAreaTplBrc.TabIndex = 31
        Me.txtAreaTplBrc.Text = ""
        '
        'cmdAreaTplBrc
        '
        Me.cmdAreaTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAreaTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAreaTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAreaTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAreaTplBrc.Location = New System.Drawing.Point(400, 344)
        Me.cmdAreaTplBrc.Name = "cmdAreaTplBrc"
        Me.cmdAreaTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAreaTplBrc.Size = New System.Drawing.Size(65, 25)
        Me.cmdAreaTplBrc.TabIndex = 30
        Me.cmdAreaTplBrc.Text = "Area"
        '
        'cmdAlter2
        '
        Me.cmdAlter2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlter2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlter2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlter2.Location = New System.Drawing.Point(400, 312)
        Me.cmdAlter2.Name = "cmdAlter2"
        Me.cmdAlter2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlter2.Size = New System.Drawing.Size(169, 25)
        Me.cmdAlter2.TabIndex = 29
        Me.cmdAlter2.Text = "Alternating Starting with Type 2"
        '
        'cmdAlter1
        '
        Me.cmdAlter1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAlter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlter1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAlter1.Location = New System.Drawing.Point(400, 280)
        Me.cmdAlter1.Name = "cmdAlter1"
        Me.cmdAlter1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlter1.Size = New System.Drawing.Size(169, 25)
        Me.cmdAlter1.TabIndex = 28
        Me.cmdAlter1.Text = "Alternating Starting with Type 1"
        '
        'cmdAllType2
        '
        Me.cmdAllType2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAllType2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllType2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAllType2.Location = New System.Drawing.Point(400, 248)
        Me.cmdAllType2.Name = "cmdAllType2"
        Me.cmdAllType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAllType2.Size = New System.Drawing.Size(169, 25)
        Me.cmdAllType2.TabIndex = 27
        Me.cmdAllType2.Text = "All Type 2"
        '
        'cmdAllType1
        '
        Me.cmdAllType1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAllType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAllType1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAllType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAllType1.Location = New System.Drawing.Point(400, 216)
        Me.cmdAllType1.Name = "cmdAllType1"
        Me.cmdAllType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAllType1.Size = New System.Drawing.Size(169, 25)
        Me.cmdAllType1.TabIndex = 26
        Me.cmdAllType1.Text = "All Type 1"
        '
        'txtRemTplBrc
        '
        Me.txtRemTplBrc.AcceptsReturn = True
        Me.txtRemTplBrc.AutoSize = False
        Me.txtRemTplBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtRemTplBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRemTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemTplBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRemTplBrc.Location = New System.Drawing.Point(536, 128)
        Me.txtRemTplBrc.MaxLength = 0
        Me.txtRemTplBrc.Name = "txtRemTplBrc"
        Me.txtRemTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRemTplBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtRemTplBrc.TabIndex = 24
        Me.txtRemTplBrc.Text = ""
        '
        'cmdRemTplBrace
        '
        Me.cmdRemTplBrace.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemTplBrace.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemTplBrace.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemTplBrace.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemTplBrace.Location = New System.Drawing.Point(400, 128)
        Me.cmdRemTplBrace.Name = "cmdRemTplBrace"
        Me.cmdRemTplBrace.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemTplBrace.Size = New System.Drawing.Size(57, 25)
        Me.cmdRemTplBrace.TabIndex = 23
        Me.cmdRemTplBrace.Text = "Remove"
        '
        'txtAddTplBrc
        '
        Me.txtAddTplBrc.AcceptsReturn = True
        Me.txtAddTplBrc.AutoSize = False
        Me.txtAddTplBrc.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddTplBrc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddTplBrc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddTplBrc.Location = New System.Drawing.Point(464, 32)
        Me.txtAddTplBrc.MaxLength = 0
        Me.txtAddTplBrc.Name = "txtAddTplBrc"
        Me.txtAddTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddTplBrc.Size = New System.Drawing.Size(25, 25)
        Me.txtAddTplBrc.TabIndex = 18
        Me.txtAddTplBrc.Text = ""
        '
        'cmdAddTplBrc
        '
        Me.cmdAddTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddTplBrc.Location = New System.Drawing.Point(400, 32)
        Me.cmdAddTplBrc.Name = "cmdAddTplBrc"
        Me.cmdAddTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddTplBrc.Size = New System.Drawing.Size(57, 25)
        Me.cmdAddTplBrc.TabIndex = 17
        Me.cmdAddTplBrc.Text = "Add"
        '
        'TplBrcGrid
        '
        Me.TplBrcGrid.ContainingControl = Me
        Me.TplBrcGrid.Location = New System.Drawing.Point(34, 32)
        Me.TplBrcGrid.Name = "TplBrcGrid"
        Me.TplBrcGrid.OcxState = CType(resources.GetObject("TplBrcGrid.OcxState"), System.Windows.Forms.AxHost.State)
        Me.TplBrcGrid.Size = New System.Drawing.Size(362, 345)
        Me.TplBrcGrid.TabIndex = 71
        Me.TplBrcGrid.TabStop = False
        '
        'lblEsTplBrc04
        '
        Me.lblEsTplBrc04.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsTplBrc04.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsTplBrc04.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsTplBrc04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsTplBrc04.Location = New System.Drawing.Point(565, 96)
        Me.lblEsTplBrc04.Name = "lblEsTplBrc04"
        Me.lblEsTplBrc04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsTplBrc04.Size = New System.Drawing.Size(25, 24)
        Me.lblEsTplBrc04.TabIndex = 88
        Me.lblEsTplBrc04.Text = "feet"
        Me.lblEsTplBrc04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsTplBrc03
        '
        Me.lblEsTplBrc03.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsTplBrc03.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsTplBrc03.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsTplBrc03.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsTplBrc03.Location = New System.Drawing.Point(494, 96)
        Me.lblEsTplBrc03.Name = "lblEsTplBrc03"
        Me.lblEsTplBrc03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsTplBrc03.Size = New System.Drawing.Size(24, 24)
        Me.lblEsTplBrc03.TabIndex = 87
        Me.lblEsTplBrc03.Text = "and"
        Me.lblEsTplBrc03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsTplBrc02
        '
        Me.lblEsTplBrc02.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsTplBrc02.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsTplBrc02.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsTplBrc02.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsTplBrc02.Location = New System.Drawing.Point(400, 96)
        Me.lblEsTplBrc02.Name = "lblEsTplBrc02"
        Me.lblEsTplBrc02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsTplBrc02.Size = New System.Drawing.Size(49, 24)
        Me.lblEsTplBrc02.TabIndex = 86
        Me.lblEsTplBrc02.Text = "between"
        Me.lblEsTplBrc02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEsTplBrc01
        '
        Me.lblEsTplBrc01.BackColor = System.Drawing.SystemColors.Control
        Me.lblEsTplBrc01.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEsTplBrc01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEsTplBrc01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEsTplBrc01.Location = New System.Drawing.Point(528, 64)
        Me.lblEsTplBrc01.Name = "lblEsTplBrc01"
        Me.lblEsTplBrc01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEsTplBrc01.Size = New System.Drawing.Size(49, 24)
        Me.lblEsTplBrc01.TabIndex = 85
        Me.lblEsTplBrc01.Text = "braces"
        Me.lblEsTplBrc01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblIden3
        '
        Me.lblIden3.BackColor = System.Drawing.Color.Transparent
        Me.lblIden3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIden3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIden3.ForeColor = System.Drawing.Color.Red
        Me.lblIden3.Location = New System.Drawing.Point(400, 192)
        Me.lblIden3.Name = "lblIden3"
        Me.lblIden3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIden3.Size = New System.Drawing.Size(169, 25)
        Me.lblIden3.TabIndex = 74
        Me.lblIden3.Text = "Uniform Brace Properties"
        '
        'lblRemTplBrc
        '
        Me.lblRemTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblRemTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRemTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRemTplBrc.Location = New System.Drawing.Point(464, 128)
        Me.lblRemTplBrc.Name = "lblRemTplBrc"
        Me.lblRemTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemTplBrc.Size = New System.Drawing.Size(72, 24)
        Me.lblRemTplBrc.TabIndex = 73
        Me.lblRemTplBrc.Text = "brace number"
        Me.lblRemTplBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddTplBrc
        '
        Me.lblAddTplBrc.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddTplBrc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddTplBrc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddTplBrc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddTplBrc.Location = New System.Drawing.Point(496, 32)
        Me.lblAddTplBrc.Name = "lblAddTplBrc"
        Me.lblAddTplBrc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddTplBrc.Size = New System.Drawing.Size(89, 24)
        Me.lblAddTplBrc.TabIndex = 72
        Me.lblAddTplBrc.Text = "top lateral braces"
        Me.lblAddTplBrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmBracing
        '
        Me.AcceptButton = Me.cmdSaveData02
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel02
        Me.ClientSize = New System.Drawing.Size(626, 512)
        Me.Controls.Add(Me.cmdCancel02)
        Me.Controls.Add(Me.cmdSaveData02)
        Me.Controls.Add(Me.BracingTab3)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBracing"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bracing Properties"
        Me.BracingTab3.ResumeLayout(False)
        Me._BracingTab3_TabPage0.ResumeLayout(False)
        CType(Me.IntBrcGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._BracingTab3_TabPage1.ResumeLayout(False)
        CType(Me.ExtBrcGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._BracingTab3_TabPage3.ResumeLayout(False)
        CType(Me.WebStfGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._BracingTab3_TabPage2.ResumeLayout(False)
        CType(Me.TplBrcGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmPourSequence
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
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPourSequence))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chkSelfWeight = New System.Windows.Forms.CheckBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdSaveData = New System.Windows.Forms.Button
		Me.txtRemDeck = New System.Windows.Forms.TextBox
		Me.cmdRemDeck = New System.Windows.Forms.Button
		Me.cmdAddDeck = New System.Windows.Forms.Button
		Me.txtRemAnalysis = New System.Windows.Forms.TextBox
		Me.cmdRemAnalysis = New System.Windows.Forms.Button
		Me.cmdAddAnalysis = New System.Windows.Forms.Button
		Me.txtText1 = New System.Windows.Forms.TextBox
		Me.PourGrid = New AxMSFlexGridLib.AxMSFlexGrid
		CType(Me.PourGrid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.chkSelfWeight.BackColor = System.Drawing.SystemColors.Control
		Me.chkSelfWeight.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSelfWeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSelfWeight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSelfWeight.Location = New System.Drawing.Point(480, 288)
		Me.chkSelfWeight.Name = "chkSelfWeight"
		Me.chkSelfWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSelfWeight.Size = New System.Drawing.Size(137, 25)
		Me.chkSelfWeight.TabIndex = 9
		Me.chkSelfWeight.Text = "Include Self-Weight"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(360, 392)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(144, 33)
		Me.cmdCancel.TabIndex = 11
		Me.cmdCancel.Text = "Cancel"
		Me.cmdSaveData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveData.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveData.Location = New System.Drawing.Point(112, 392)
		Me.cmdSaveData.Name = "cmdSaveData"
		Me.cmdSaveData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveData.Size = New System.Drawing.Size(144, 33)
		Me.cmdSaveData.TabIndex = 10
		Me.cmdSaveData.Text = "Save Data"
		Me.txtRemDeck.AcceptsReturn = True
		Me.txtRemDeck.AutoSize = False
		Me.txtRemDeck.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemDeck.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemDeck.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemDeck.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemDeck.Location = New System.Drawing.Point(400, 320)
		Me.txtRemDeck.MaxLength = 0
		Me.txtRemDeck.Name = "txtRemDeck"
		Me.txtRemDeck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemDeck.Size = New System.Drawing.Size(25, 25)
		Me.txtRemDeck.TabIndex = 8
		Me.txtRemDeck.Text = ""
		Me.txtRemDeck.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.cmdRemDeck.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemDeck.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemDeck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemDeck.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemDeck.Location = New System.Drawing.Point(248, 320)
		Me.cmdRemDeck.Name = "cmdRemDeck"
		Me.cmdRemDeck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemDeck.Size = New System.Drawing.Size(137, 25)
		Me.cmdRemDeck.TabIndex = 7
		Me.cmdRemDeck.Text = "Remove Deck Property"
		Me.cmdAddDeck.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddDeck.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddDeck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddDeck.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddDeck.Location = New System.Drawing.Point(248, 288)
		Me.cmdAddDeck.Name = "cmdAddDeck"
		Me.cmdAddDeck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddDeck.Size = New System.Drawing.Size(137, 25)
		Me.cmdAddDeck.TabIndex = 5
		Me.cmdAddDeck.Text = "Add Deck Property"
		Me.txtRemAnalysis.AcceptsReturn = True
		Me.txtRemAnalysis.AutoSize = False
		Me.txtRemAnalysis.BackColor = System.Drawing.SystemColors.Window
		Me.txtRemAnalysis.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRemAnalysis.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRemAnalysis.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRemAnalysis.Location = New System.Drawing.Point(192, 320)
		Me.txtRemAnalysis.MaxLength = 0
		Me.txtRemAnalysis.Name = "txtRemAnalysis"
		Me.txtRemAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRemAnalysis.Size = New System.Drawing.Size(25, 25)
		Me.txtRemAnalysis.TabIndex = 4
		Me.txtRemAnalysis.Text = ""
		Me.txtRemAnalysis.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.cmdRemAnalysis.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRemAnalysis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemAnalysis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemAnalysis.Location = New System.Drawing.Point(40, 320)
		Me.cmdRemAnalysis.Name = "cmdRemAnalysis"
		Me.cmdRemAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemAnalysis.Size = New System.Drawing.Size(137, 25)
		Me.cmdRemAnalysis.TabIndex = 3
		Me.cmdRemAnalysis.Text = "Remove Analysis Case"
		Me.cmdAddAnalysis.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddAnalysis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddAnalysis.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddAnalysis.Location = New System.Drawing.Point(40, 288)
		Me.cmdAddAnalysis.Name = "cmdAddAnalysis"
		Me.cmdAddAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddAnalysis.Size = New System.Drawing.Size(137, 25)
		Me.cmdAddAnalysis.TabIndex = 2
		Me.cmdAddAnalysis.Text = "Add Analysis Case"
		Me.txtText1.AcceptsReturn = True
		Me.txtText1.AutoSize = False
		Me.txtText1.BackColor = System.Drawing.SystemColors.Window
		Me.txtText1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtText1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtText1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtText1.Location = New System.Drawing.Point(584, 408)
		Me.txtText1.MaxLength = 0
		Me.txtText1.Name = "txtText1"
		Me.txtText1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtText1.Size = New System.Drawing.Size(57, 25)
		Me.txtText1.TabIndex = 1
		Me.txtText1.Text = ""
		Me.txtText1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.PourGrid.Location = New System.Drawing.Point(32, 24)
		Me.PourGrid.Name = "PourGrid"
		Me.PourGrid.OcxState = CType(resources.GetObject("PourGrid.OcxState"), System.Windows.Forms.AxHost.State)
		Me.PourGrid.Size = New System.Drawing.Size(585, 249)
		Me.PourGrid.TabIndex = 0
		Me.PourGrid.TabStop = False
		Me.AcceptButton = Me.cmdSaveData
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(650, 443)
		Me.Controls.Add(chkSelfWeight)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdSaveData)
		Me.Controls.Add(txtRemDeck)
		Me.Controls.Add(cmdRemDeck)
		Me.Controls.Add(cmdAddDeck)
		Me.Controls.Add(txtRemAnalysis)
		Me.Controls.Add(cmdRemAnalysis)
		Me.Controls.Add(cmdAddAnalysis)
		Me.Controls.Add(txtText1)
		Me.Controls.Add(PourGrid)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPourSequence"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Pour Sequence"
		CType(Me.PourGrid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkSelfWeight As System.Windows.Forms.CheckBox
    Public WithEvents cmdSaveData As System.Windows.Forms.Button
    Public WithEvents txtRemDeck As System.Windows.Forms.TextBox
    Public WithEvents cmdRemDeck As System.Windows.Forms.Button
    Public WithEvents cmdAddDeck As System.Windows.Forms.Button
    Public WithEvents txtRemAnalysis As System.Windows.Forms.TextBox
    Public WithEvents cmdRemAnalysis As System.Windows.Forms.Button
    Public WithEvents cmdAddAnalysis As System.Windows.Forms.Button
    Public WithEvents txtText1 As System.Windows.Forms.TextBox
    Public WithEvents PourGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents cmdCancel As System.Windows.Forms.Button
#End Region 
End Class

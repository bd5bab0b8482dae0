Option Strict Off
Option Explicit On

Partial Class frmShowExtBrc
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Public WithEvents _lblMember1_4 As System.Windows.Forms.Label
	Public WithEvents _lblMember1_3 As System.Windows.Forms.Label
	Public WithEvents _lblMember1_2 As System.Windows.Forms.Label
	Public WithEvents _lblMember1_1 As System.Windows.Forms.Label
	Public WithEvents _lblMember1_0 As System.Windows.Forms.Label
	Public WithEvents lblExtType1 As System.Windows.Forms.Label
	Public WithEvents lblExtBrcType As System.Windows.Forms.Label
    Public WithEvents lblMember1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShowExtBrc))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._lblMember1_4 = New System.Windows.Forms.Label
		Me._lblMember1_3 = New System.Windows.Forms.Label
		Me._lblMember1_2 = New System.Windows.Forms.Label
		Me._lblMember1_1 = New System.Windows.Forms.Label
		Me._lblMember1_0 = New System.Windows.Forms.Label
		Me.lblExtType1 = New System.Windows.Forms.Label
		Me.lblExtBrcType = New System.Windows.Forms.Label
		Me.lblMember1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.lblMember1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_lblMember1_4
		'
		Me._lblMember1_4.BackColor = System.Drawing.Color.White
		Me._lblMember1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMember1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMember1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember1.SetIndex(Me._lblMember1_4, CType(4, Short))
		Me._lblMember1_4.Location = New System.Drawing.Point(216, 136)
		Me._lblMember1_4.Name = "_lblMember1_4"
		Me._lblMember1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMember1_4.Size = New System.Drawing.Size(24, 17)
		Me._lblMember1_4.TabIndex = 6
		Me._lblMember1_4.Text = "5"
		Me._lblMember1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblMember1_3
		'
		Me._lblMember1_3.BackColor = System.Drawing.Color.White
		Me._lblMember1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMember1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMember1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember1.SetIndex(Me._lblMember1_3, CType(3, Short))
		Me._lblMember1_3.Location = New System.Drawing.Point(152, 136)
		Me._lblMember1_3.Name = "_lblMember1_3"
		Me._lblMember1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMember1_3.Size = New System.Drawing.Size(24, 17)
		Me._lblMember1_3.TabIndex = 5
		Me._lblMember1_3.Text = "4"
		Me._lblMember1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblMember1_2
		'
		Me._lblMember1_2.BackColor = System.Drawing.Color.White
		Me._lblMember1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMember1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMember1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember1.SetIndex(Me._lblMember1_2, CType(2, Short))
		Me._lblMember1_2.Location = New System.Drawing.Point(272, 184)
		Me._lblMember1_2.Name = "_lblMember1_2"
		Me._lblMember1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMember1_2.Size = New System.Drawing.Size(24, 17)
		Me._lblMember1_2.TabIndex = 4
		Me._lblMember1_2.Text = "3"
		Me._lblMember1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblMember1_1
		'
		Me._lblMember1_1.BackColor = System.Drawing.Color.White
		Me._lblMember1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMember1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMember1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember1.SetIndex(Me._lblMember1_1, CType(1, Short))
		Me._lblMember1_1.Location = New System.Drawing.Point(88, 184)
		Me._lblMember1_1.Name = "_lblMember1_1"
		Me._lblMember1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMember1_1.Size = New System.Drawing.Size(24, 17)
		Me._lblMember1_1.TabIndex = 3
		Me._lblMember1_1.Text = "2"
		Me._lblMember1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblMember1_0
		'
		Me._lblMember1_0.BackColor = System.Drawing.Color.White
		Me._lblMember1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMember1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMember1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMember1.SetIndex(Me._lblMember1_0, CType(0, Short))
		Me._lblMember1_0.Location = New System.Drawing.Point(184, 64)
		Me._lblMember1_0.Name = "_lblMember1_0"
		Me._lblMember1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMember1_0.Size = New System.Drawing.Size(24, 17)
		Me._lblMember1_0.TabIndex = 2
		Me._lblMember1_0.Text = "1"
		Me._lblMember1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblExtType1
		'
		Me.lblExtType1.BackColor = System.Drawing.Color.White
		Me.lblExtType1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExtType1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExtType1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExtType1.Location = New System.Drawing.Point(160, 232)
		Me.lblExtType1.Name = "lblExtType1"
		Me.lblExtType1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExtType1.Size = New System.Drawing.Size(64, 25)
		Me.lblExtType1.TabIndex = 1
		Me.lblExtType1.Text = "Type 1"
		Me.lblExtType1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblExtBrcType
		'
		Me.lblExtBrcType.BackColor = System.Drawing.Color.White
		Me.lblExtBrcType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExtBrcType.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExtBrcType.ForeColor = System.Drawing.Color.Red
		Me.lblExtBrcType.Location = New System.Drawing.Point(69, 16)
		Me.lblExtBrcType.Name = "lblExtBrcType"
		Me.lblExtBrcType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExtBrcType.Size = New System.Drawing.Size(257, 24)
		Me.lblExtBrcType.TabIndex = 0
		Me.lblExtBrcType.Text = "External Brace Types"
		Me.lblExtBrcType.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmShowExtBrc
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(389, 284)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me._lblMember1_4, Me._lblMember1_3, Me._lblMember1_2, Me._lblMember1_1, Me._lblMember1_0, Me.lblExtType1, Me.lblExtBrcType})
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmShowExtBrc"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "External Brace Types"
		CType(Me.lblMember1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class

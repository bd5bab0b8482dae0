Option Strict Off
Option Explicit On
Partial Friend Class frmRotations
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdPlotTotRotation As System.Windows.Forms.Button
	Public WithEvents cmdPlotIncRotation As System.Windows.Forms.Button
	Public WithEvents cmdTotRotation As System.Windows.Forms.Button
	Public WithEvents cmdIncRotation As System.Windows.Forms.Button
	Public WithEvents RotationGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblRotation As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmRotations))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdCancel = New System.Windows.Forms.Button
    Me.cmdPlotTotRotation = New System.Windows.Forms.Button
    Me.cmdPlotIncRotation = New System.Windows.Forms.Button
    Me.cmdTotRotation = New System.Windows.Forms.Button
    Me.cmdIncRotation = New System.Windows.Forms.Button
    Me.RotationGrid = New AxMSFlexGridLib.AxMSFlexGrid
    Me.lblRotation = New System.Windows.Forms.Label
    CType(Me.RotationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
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
    'cmdPlotTotRotation
    '
    Me.cmdPlotTotRotation.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPlotTotRotation.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdPlotTotRotation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPlotTotRotation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPlotTotRotation.Location = New System.Drawing.Point(256, 496)
    Me.cmdPlotTotRotation.Name = "cmdPlotTotRotation"
    Me.cmdPlotTotRotation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdPlotTotRotation.Size = New System.Drawing.Size(185, 33)
    Me.cmdPlotTotRotation.TabIndex = 4
    Me.cmdPlotTotRotation.Text = "Plot Total Rotations"
    '
    'cmdPlotIncRotation
    '
    Me.cmdPlotIncRotation.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPlotIncRotation.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdPlotIncRotation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPlotIncRotation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPlotIncRotation.Location = New System.Drawing.Point(24, 496)
    Me.cmdPlotIncRotation.Name = "cmdPlotIncRotation"
    Me.cmdPlotIncRotation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdPlotIncRotation.Size = New System.Drawing.Size(185, 33)
    Me.cmdPlotIncRotation.TabIndex = 3
    Me.cmdPlotIncRotation.Text = "Plot Incremental Rotations"
    '
    'cmdTotRotation
    '
    Me.cmdTotRotation.BackColor = System.Drawing.SystemColors.Control
    Me.cmdTotRotation.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdTotRotation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdTotRotation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdTotRotation.Location = New System.Drawing.Point(256, 448)
    Me.cmdTotRotation.Name = "cmdTotRotation"
    Me.cmdTotRotation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdTotRotation.Size = New System.Drawing.Size(185, 33)
    Me.cmdTotRotation.TabIndex = 2
    Me.cmdTotRotation.Text = "Tabulate Total Rotations"
    '
    'cmdIncRotation
    '
    Me.cmdIncRotation.BackColor = System.Drawing.SystemColors.Control
    Me.cmdIncRotation.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdIncRotation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdIncRotation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdIncRotation.Location = New System.Drawing.Point(24, 448)
    Me.cmdIncRotation.Name = "cmdIncRotation"
    Me.cmdIncRotation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdIncRotation.Size = New System.Drawing.Size(185, 33)
    Me.cmdIncRotation.TabIndex = 1
    Me.cmdIncRotation.Text = "Tabulate Incremental Rotations"
    '
    'RotationGrid
    '
    Me.RotationGrid.Location = New System.Drawing.Point(24, 48)
    Me.RotationGrid.Name = "RotationGrid"
    Me.RotationGrid.OcxState = CType(resources.GetObject("RotationGrid.OcxState"), System.Windows.Forms.AxHost.State)
    Me.RotationGrid.Size = New System.Drawing.Size(616, 385)
    Me.RotationGrid.TabIndex = 0
    Me.RotationGrid.TabStop = False
    '
    'lblRotation
    '
    Me.lblRotation.BackColor = System.Drawing.SystemColors.Control
    Me.lblRotation.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblRotation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRotation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblRotation.Location = New System.Drawing.Point(24, 8)
    Me.lblRotation.Name = "lblRotation"
    Me.lblRotation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblRotation.Size = New System.Drawing.Size(320, 33)
    Me.lblRotation.TabIndex = 6
    Me.lblRotation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'frmRotations
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(664, 551)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdPlotTotRotation)
    Me.Controls.Add(Me.cmdPlotIncRotation)
    Me.Controls.Add(Me.cmdTotRotation)
    Me.Controls.Add(Me.cmdIncRotation)
    Me.Controls.Add(Me.RotationGrid)
    Me.Controls.Add(Me.lblRotation)
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(3, 22)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmRotations"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Cross Sectional Rotations"
    CType(Me.RotationGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
	#End Region 
End Class

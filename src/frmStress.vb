Option Strict Off
Option Explicit On
Friend Class frmStress
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared default instance of the form. m_InitializingDefInstance is true only while
	''' DefInstance builds a new form, so the constructor records only that form, and not any other
	''' made with New.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmStress
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' A closed or disposed instance is replaced on the next read.
	''' </summary>
	Public Shared Property DefInstance() As frmStress
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmStress()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmStress)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub frmStress_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim intPoints, k As Short

		' With no runs, or with fewer than two sections, there are no element rows to show, so the
		' default instance is closed. Calling Close does not leave this handler, so the code below
		' still runs.
		If intOutNofRuns <= 0 Or intCsec <= 1 Then
			frmStress.DefInstance.Close()
		End If

		'Read the stresses: 26 section points a girder
		If intNgird = 2 Then
			' Two girders give 2 × 26 = 52 section points. Any other intNgird value is read as one
			' girder with 26 points.
			ReadStress2()
			intPoints = 52
		Else
			ReadStress1()
			intPoints = 26
		End If
		For k = 1 To intPoints
			cboPoint.Items.Add(CStr(k))
		Next
		' Index 0 selects point 1, so a point is chosen before either tabulate button is used.
		cboPoint.SelectedIndex = 0

		'Default selection
		optIncremental.Checked = True

		'Disable for buckling eigensolution runs
		If blnBuckle = True Then
			optIncremental.Enabled = False
			optTotal.Enabled = False
		End If
	End Sub

	Private Sub cmdTabNormal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabNormal.Click
		TabulateStress(1, "Normal Stress (ksi)")
	End Sub

	Private Sub cmdTabShear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabShear.Click
		TabulateStress(2, "Shear Stress (ksi)")
	End Sub

	''' <summary>
	''' Tabulates stress group 1 (normal) or 2 (shear) at the chosen section point, per element at
	''' 2j - 1 ft, one column per run.
	''' </summary>
	Private Sub TabulateStress(ByVal intGroup As Short, ByVal strTitle As String)
		Dim i, row, col, intPoint As Short
		' Chosen once from the option buttons. In a buckling run both buttons are disabled, but
		' optIncremental stays checked from Load, so the incremental array is used.
		Dim sngStress(,,,) As Single = If(optTotal.Checked, sngTotStress, sngIncStress)

		intPoint = cboPoint.SelectedIndex + 1
		If optIncremental.Checked Then
			lblStress.Text = "Incremental " & strTitle
		ElseIf optTotal.Checked Then
			lblStress.Text = "Total " & strTitle
		End If
		' For a buckling run the whole label is replaced, dropping the incremental or total
		' prefix.
		If blnBuckle Then
			lblStress.Text = strTitle & " Prior to Buckling"
		End If
		lblStress.Text = lblStress.Text & ", Point " & CStr(intPoint)

		' One location column plus one column per run. There are intCsec rows: row 0 is the header
		' and the rest are intCsec - 1 element rows, one between each pair of adjacent sections.
		StressGrid.Cols = 1 + intOutNofRuns
		StressGrid.Rows = intCsec

		StressGrid.set_TextMatrix(0, 0, "Location (ft)")
		StressGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		For i = 1 To intOutNofRuns
			StressGrid.set_TextMatrix(0, i, "Analysis " & CStr(i))
			StressGrid.set_ColAlignment(i, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next

		For row = 1 To intCsec - 1
			StressGrid.set_TextMatrix(row, 0, CStr(2 * row - 1))
			For col = 1 To intOutNofRuns
				' The indexes are stress group, run, element and section point, in that order.
				StressGrid.set_TextMatrix(row, col, CStr(sngStress(intGroup, col, row, intPoint)))
			Next
		Next
	End Sub
End Class

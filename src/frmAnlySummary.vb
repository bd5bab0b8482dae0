''' <summary>
''' Builds a summary table of the largest computed response quantities for each analysis run and
''' shows it in SummaryGrid. On Load, helper routines each call a read routine and then scan shared
''' result arrays. For each run they keep the extreme incremental and total value and where it
''' occurs, in form-level arrays indexed (run, 1 = value or 2 = location, 1 = incremental or 2 =
''' total). Load then sizes the grid, writes row labels and copies those arrays in: one layout when
''' blnBuckle is False, and a shorter totals-only layout with eigenvalue rows when it is True. Brace
''' groups with no braces are left out and the rows after them move up, tracked by the shared shift
''' field s.
''' </summary>
Friend Class frmAnlySummary
	'This form displays the maximum computed values of deflections,
	'rotations, cross-sectional forces, stresses, bracing forces, and
	'bracing stresses, with their locations, in tabular form
	Private Shared m_vb6FormDefInstance As frmAnlySummary
	''' <summary>
	''' True only while the DefInstance getter is constructing a replacement form, so the
	''' constructor knows to register that new form as the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Each extremes array below is indexed (run, 1 = value or 2 = location, 1 = incremental or 2 =
	''' total). Location is in feet for girder quantities and a brace number for brace quantities;
	''' for example sngUpDeflect(2, 2, 1) is where run 2 has its largest incremental upward
	''' deflection.
	''' </summary>
	Private sngUpDeflect(,,) As Single
	Private sngDownDeflect(,,) As Single
	Private sngRotation(,,) As Single
	Private sngShear(,,) As Single
	Private sngPosMoment(,,) As Single
	Private sngNegMoment(,,) As Single
	Private sngTorque(,,) As Single
	Private sngPosNStr(,,) As Single
	Private sngNegNStr(,,) As Single
	Private sngShrStr(,,) As Single
	Private sngPosTopF(,,) As Single
	Private sngNegTopF(,,) As Single
	Private sngPosTopS(,,) As Single
	Private sngNegTopS(,,) As Single
	Private sngPosIntF(,,) As Single
	Private sngNegIntF(,,) As Single
	Private sngPosIntS(,,) As Single
	Private sngNegIntS(,,) As Single
	Private sngPosExtF(,,) As Single
	Private sngNegExtF(,,) As Single
	Private sngPosExtS(,,) As Single
	Private sngNegExtS(,,) As Single
	''' <summary>
	''' Row shift for the brace and eigenvalue rows: how far later groups move up because earlier
	''' brace groups are absent. It is recomputed before each use, in both the label pass and the
	''' value pass, because the previous pass leaves it at its final value.
	''' </summary>
	Private s As Short
	Public Sub New()
		MyBase.New()
		' A form is registered only when no default instance exists yet, so later constructions
		' never replace an existing one.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any failure while looking up the entry point is swallowed and leaves the default
				' instance unset.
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
	''' <summary>
	''' Returns the shared default form, creating a new one when none exists or the last one was
	''' disposed, as happens after Close. The setter replaces it directly, and setting Nothing makes
	''' the next Get create a fresh form.
	''' </summary>
	Public Shared Property DefInstance() As frmAnlySummary
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag brackets the constructor call so that New stores the form itself; it is
				' cleared straight after.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmAnlySummary()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmAnlySummary)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	''' <summary>
	''' Order matters: all extremes are computed first, then the grid is sized and labelled, then
	''' values are copied in, and only then is the form shown.
	''' </summary>
	Private Sub frmAnlySummary_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' With no runs there is nothing to tabulate, and with fewer than two cross-sections the
		' stress scans over intCsec - 1 segments would find nothing. In either case the default
		' instance is closed before any grid work.
		If intOutNofRuns <= 0 Or intCsec <= 1 Then DefInstance.Close() : Exit Sub
		' Every member extremes array is filled here before any cell is written; the stress pass
		' is chosen by intGirderNum and runs only for the values 1 or 2.
		Deflection()
		Rotation()
		CsecForces()
		If intGirderNum = 1 Then
			Stress1()
		ElseIf intGirderNum = 2 Then 
			Stress2()
		End If
		Dim m As Short
		If blnBuckle = False Then
			'Fill in the grid before the onset of local or lateral-torsional buckling
			SummaryGrid.Rows = 25
			If intOutNofTplBrc > 0 Then
				' Brace extremes are computed only when braces of that type exist, so their arrays
				' stay unsized otherwise; every later read of them sits behind the same count
				' test.
				TplForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 9
			End If
			If intOutNofIntBrc > 0 Then
				IntBrcForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 9
			End If
			If intOutNofExtBrc > 0 Then
				ExtBrcForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 9
			End If
			' Two fixed rows (run headings, then Value and Location headings) and the fixed label
			' column stay in view while the grid scrolls.
			SummaryGrid.FixedRows = 2
			' Each run takes three columns: value at 3m - 2, location at 3m - 1, and a narrow
			' spacer at 3m - 3 for runs after the first, while column 0 holds labels. With two
			' runs there are six columns: 1 and 2 for run 1, spacer 3, then 4 and 5 for run 2.
			SummaryGrid.Cols = intOutNofRuns * 3
			SummaryGrid.FixedCols = 1
			' Centres every column except the label column 0.
			For m = 1 To 3 * intOutNofRuns - 1
				SummaryGrid.set_ColAlignment(m, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			Next m
			If intOutNofRuns > 1 Then
				' Spacers are needed only between runs, so this starts at the second run; the
				' spacer before run 2 is column 3.
				For m = 2 To intOutNofRuns
					SummaryGrid.set_ColWidth(3 * m - 3, 40)
				Next m
			End If
			SummaryGrid.set_ColWidth(0, 4000)
			SummaryGrid.set_TextMatrix(1, 0, "Quantity")
			SummaryGrid.set_TextMatrix(2, 0, "Incremental Upward Deflection (in)")
			SummaryGrid.set_TextMatrix(3, 0, "Incremental Downward Deflection (in)")
			SummaryGrid.set_TextMatrix(4, 0, "Total Upward Deflection (in)")
			SummaryGrid.set_TextMatrix(5, 0, "Total Downward Deflection (in)")
			SummaryGrid.set_TextMatrix(7, 0, "Incremental Rotation (rad)")
			SummaryGrid.set_TextMatrix(8, 0, "Total Rotation (rad)")
			SummaryGrid.set_TextMatrix(10, 0, "Incremental Shear (kips)")
			SummaryGrid.set_TextMatrix(11, 0, "Incremental Positive Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(12, 0, "Incremental Negative Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(13, 0, "Incremental Torque (kip-ft)")
			SummaryGrid.set_TextMatrix(14, 0, "Total Shear (kips)")
			SummaryGrid.set_TextMatrix(15, 0, "Total Positive Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(16, 0, "Total Negative Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(17, 0, "Total Torque (kip-ft)")
			SummaryGrid.set_TextMatrix(19, 0, "Incremental Positive Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(20, 0, "Incremental Negative Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(21, 0, "Incremental Shear Stress (ksi)")
			SummaryGrid.set_TextMatrix(22, 0, "Total Positive Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(23, 0, "Total Negative Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(24, 0, "Total Shear Stress (ksi)")
			If intOutNofTplBrc > 0 Then
				SummaryGrid.set_TextMatrix(26, 0, "Incremental Positive Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(27, 0, "Incremental Negative Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(28, 0, "Total Positive Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(29, 0, "Total Negative Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(30, 0, "Incremental Positive Top Lateral Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(31, 0, "Incremental Negative Top Lateral Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(32, 0, "Total Positive Top Lateral Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(33, 0, "Total Negative Top Lateral Axial Stress (ksi)")
			End If
			' Internal brace rows sit at 35 to 42, after the top lateral block. Without top
			' lateral braces they move up nine rows to 26 to 33, straight after separator row 25.
			If intOutNofIntBrc > 0 Then
				If intOutNofTplBrc = 0 Then
					s = 9
				Else 
					s = 0
				End If
				SummaryGrid.set_TextMatrix(35 - s, 0, "Incremental Positive Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(36 - s, 0, "Incremental Negative Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(37 - s, 0, "Total Positive Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(38 - s, 0, "Total Negative Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(39 - s, 0, "Incremental Positive Internal Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(40 - s, 0, "Incremental Negative Internal Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(41 - s, 0, "Total Positive Internal Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(42 - s, 0, "Total Negative Internal Brace Axial Stress (ksi)")
			End If
			' External brace rows start at 44 and move up nine rows per missing earlier group:
			' with both missing s = 18 and they start at 26, and with one missing s = 9 and they
			' start at 35.
			If intOutNofExtBrc > 0 Then
				If intOutNofTplBrc = 0 Then
					If intOutNofIntBrc = 0 Then
						s = 18
					Else 
						s = 9
					End If
				Else 
					If intOutNofIntBrc = 0 Then
						s = 9
					Else 
						s = 0
					End If
				End If
				SummaryGrid.set_TextMatrix(44 - s, 0, "Incremental Positive External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(45 - s, 0, "Incremental Negative External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(46 - s, 0, "Total Positive External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(47 - s, 0, "Total Negative External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(48 - s, 0, "Incremental Positive External Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(49 - s, 0, "Incremental Negative External Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(50 - s, 0, "Total Positive External Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(51 - s, 0, "Total Negative External Brace Axial Stress (ksi)")
			End If
			' Writes each run's headers, then copies each extreme into that run's value and
			' location columns; incremental rows read third index 1 and total rows third index 2.
			For m = 1 To intOutNofRuns
				SummaryGrid.set_TextMatrix(0, 3 * m - 2, "Analysis " & CStr(m))
				SummaryGrid.set_TextMatrix(1, 3 * m - 2, "Value")
				SummaryGrid.set_TextMatrix(1, 3 * m - 1, "Location (ft)")
				SummaryGrid.set_TextMatrix(2, 3 * m - 2, CStr(sngUpDeflect(m, 1, 1)))
				SummaryGrid.set_TextMatrix(2, 3 * m - 1, CStr(sngUpDeflect(m, 2, 1)))
				SummaryGrid.set_TextMatrix(3, 3 * m - 2, CStr(sngDownDeflect(m, 1, 1)))
				SummaryGrid.set_TextMatrix(3, 3 * m - 1, CStr(sngDownDeflect(m, 2, 1)))
				SummaryGrid.set_TextMatrix(4, 3 * m - 2, CStr(sngUpDeflect(m, 1, 2)))
				SummaryGrid.set_TextMatrix(4, 3 * m - 1, CStr(sngUpDeflect(m, 2, 2)))
				SummaryGrid.set_TextMatrix(5, 3 * m - 2, CStr(sngDownDeflect(m, 1, 2)))
				SummaryGrid.set_TextMatrix(5, 3 * m - 1, CStr(sngDownDeflect(m, 2, 2)))
				SummaryGrid.set_TextMatrix(7, 3 * m - 2, CStr(sngRotation(m, 1, 1)))
				SummaryGrid.set_TextMatrix(7, 3 * m - 1, CStr(sngRotation(m, 2, 1)))
				SummaryGrid.set_TextMatrix(8, 3 * m - 2, CStr(sngRotation(m, 1, 2)))
				SummaryGrid.set_TextMatrix(8, 3 * m - 1, CStr(sngRotation(m, 2, 2)))
				SummaryGrid.set_TextMatrix(10, 3 * m - 2, CStr(sngShear(m, 1, 1)))
				SummaryGrid.set_TextMatrix(10, 3 * m - 1, CStr(sngShear(m, 2, 1)))
				SummaryGrid.set_TextMatrix(11, 3 * m - 2, CStr(sngPosMoment(m, 1, 1)))
				SummaryGrid.set_TextMatrix(11, 3 * m - 1, CStr(sngPosMoment(m, 2, 1)))
				SummaryGrid.set_TextMatrix(12, 3 * m - 2, CStr(sngNegMoment(m, 1, 1)))
				SummaryGrid.set_TextMatrix(12, 3 * m - 1, CStr(sngNegMoment(m, 2, 1)))
				SummaryGrid.set_TextMatrix(13, 3 * m - 2, CStr(sngTorque(m, 1, 1)))
				SummaryGrid.set_TextMatrix(13, 3 * m - 1, CStr(sngTorque(m, 2, 1)))
				SummaryGrid.set_TextMatrix(14, 3 * m - 2, CStr(sngShear(m, 1, 2)))
				SummaryGrid.set_TextMatrix(14, 3 * m - 1, CStr(sngShear(m, 2, 2)))
				SummaryGrid.set_TextMatrix(15, 3 * m - 2, CStr(sngPosMoment(m, 1, 2)))
				SummaryGrid.set_TextMatrix(15, 3 * m - 1, CStr(sngPosMoment(m, 2, 2)))
				SummaryGrid.set_TextMatrix(16, 3 * m - 2, CStr(sngNegMoment(m, 1, 2)))
				SummaryGrid.set_TextMatrix(16, 3 * m - 1, CStr(sngNegMoment(m, 2, 2)))
				SummaryGrid.set_TextMatrix(17, 3 * m - 2, CStr(sngTorque(m, 1, 2)))
				SummaryGrid.set_TextMatrix(17, 3 * m - 1, CStr(sngTorque(m, 2, 2)))
				SummaryGrid.set_TextMatrix(19, 3 * m - 2, CStr(sngPosNStr(m, 1, 1)))
				SummaryGrid.set_TextMatrix(19, 3 * m - 1, CStr(sngPosNStr(m, 2, 1)))
				SummaryGrid.set_TextMatrix(20, 3 * m - 2, CStr(sngNegNStr(m, 1, 1)))
				SummaryGrid.set_TextMatrix(20, 3 * m - 1, CStr(sngNegNStr(m, 2, 1)))
				SummaryGrid.set_TextMatrix(21, 3 * m - 2, CStr(sngShrStr(m, 1, 1)))
				SummaryGrid.set_TextMatrix(21, 3 * m - 1, CStr(sngShrStr(m, 2, 1)))
				SummaryGrid.set_TextMatrix(22, 3 * m - 2, CStr(sngPosNStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(22, 3 * m - 1, CStr(sngPosNStr(m, 2, 2)))
				SummaryGrid.set_TextMatrix(23, 3 * m - 2, CStr(sngNegNStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(23, 3 * m - 1, CStr(sngNegNStr(m, 2, 2)))
				SummaryGrid.set_TextMatrix(24, 3 * m - 2, CStr(sngShrStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(24, 3 * m - 1, CStr(sngShrStr(m, 2, 2)))
				' Row 25 is the separator above whichever brace group comes first, so its location
				' cell is relabelled once as the heading for all brace rows below.
				If intOutNofTplBrc > 0 Or intOutNofIntBrc > 0 Or intOutNofExtBrc > 0 Then
					SummaryGrid.set_TextMatrix(25, 3 * m - 1, "Brace #")
				End If
				If intOutNofTplBrc > 0 Then
					SummaryGrid.set_TextMatrix(26, 3 * m - 2, CStr(sngPosTopF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(26, 3 * m - 1, CStr(sngPosTopF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(27, 3 * m - 2, CStr(sngNegTopF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(27, 3 * m - 1, CStr(sngNegTopF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(28, 3 * m - 2, CStr(sngPosTopF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(28, 3 * m - 1, CStr(sngPosTopF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(29, 3 * m - 2, CStr(sngNegTopF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(29, 3 * m - 1, CStr(sngNegTopF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(30, 3 * m - 2, CStr(sngPosTopS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(30, 3 * m - 1, CStr(sngPosTopS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(31, 3 * m - 2, CStr(sngNegTopS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(31, 3 * m - 1, CStr(sngNegTopS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(32, 3 * m - 2, CStr(sngPosTopS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(32, 3 * m - 1, CStr(sngPosTopS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(33, 3 * m - 2, CStr(sngNegTopS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(33, 3 * m - 1, CStr(sngNegTopS(m, 2, 2)))
				End If
				If intOutNofIntBrc > 0 Then
					' Same rule as the label pass, so values land on the rows where their labels
					' were written.
					If intOutNofTplBrc = 0 Then
						s = 9
					Else 
						s = 0
					End If
					SummaryGrid.set_TextMatrix(35 - s, 3 * m - 2, CStr(sngPosIntF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(35 - s, 3 * m - 1, CStr(sngPosIntF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(36 - s, 3 * m - 2, CStr(sngNegIntF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(36 - s, 3 * m - 1, CStr(sngNegIntF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(37 - s, 3 * m - 2, CStr(sngPosIntF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(37 - s, 3 * m - 1, CStr(sngPosIntF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(38 - s, 3 * m - 2, CStr(sngNegIntF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(38 - s, 3 * m - 1, CStr(sngNegIntF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(39 - s, 3 * m - 2, CStr(sngPosIntS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(39 - s, 3 * m - 1, CStr(sngPosIntS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(40 - s, 3 * m - 2, CStr(sngNegIntS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(40 - s, 3 * m - 1, CStr(sngNegIntS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(41 - s, 3 * m - 2, CStr(sngPosIntS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(41 - s, 3 * m - 1, CStr(sngPosIntS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(42 - s, 3 * m - 2, CStr(sngNegIntS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(42 - s, 3 * m - 1, CStr(sngNegIntS(m, 2, 2)))
				End If
				If intOutNofExtBrc > 0 Then
					' Same s rule as the external label rows, e.g. s = 9 when only internal braces
					' are missing, putting values on rows 35 to 42.
					If intOutNofTplBrc = 0 Then
						If intOutNofIntBrc = 0 Then
							s = 18
						Else 
							s = 9
						End If
					Else 
						If intOutNofIntBrc = 0 Then
							s = 9
						Else 
							s = 0
						End If
					End If
					SummaryGrid.set_TextMatrix(44 - s, 3 * m - 2, CStr(sngPosExtF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(44 - s, 3 * m - 1, CStr(sngPosExtF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(45 - s, 3 * m - 2, CStr(sngNegExtF(m, 1, 1)))
					SummaryGrid.set_TextMatrix(45 - s, 3 * m - 1, CStr(sngNegExtF(m, 2, 1)))
					SummaryGrid.set_TextMatrix(46 - s, 3 * m - 2, CStr(sngPosExtF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(46 - s, 3 * m - 1, CStr(sngPosExtF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(47 - s, 3 * m - 2, CStr(sngNegExtF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(47 - s, 3 * m - 1, CStr(sngNegExtF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(48 - s, 3 * m - 2, CStr(sngPosExtS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(48 - s, 3 * m - 1, CStr(sngPosExtS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(49 - s, 3 * m - 2, CStr(sngNegExtS(m, 1, 1)))
					SummaryGrid.set_TextMatrix(49 - s, 3 * m - 1, CStr(sngNegExtS(m, 2, 1)))
					SummaryGrid.set_TextMatrix(50 - s, 3 * m - 2, CStr(sngPosExtS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(50 - s, 3 * m - 1, CStr(sngPosExtS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(51 - s, 3 * m - 2, CStr(sngNegExtS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(51 - s, 3 * m - 1, CStr(sngNegExtS(m, 2, 2)))
				End If
			Next m
		End If
		If blnBuckle = True Then
			'Fill in the grid at the onset of local or lateral-torsional buckling
			lblTitle1.Text = "Maximum Quantities Prior to Buckling"
			' Only totals are shown here, so the base layout is 15 rows, with labels at 2 to 3, 5,
			' 7 to 10 and 12 to 14. Each brace group adds five rows: a separator plus positive and
			' negative force and stress.
			SummaryGrid.Rows = 15
			If intOutNofTplBrc > 0 Then
				TplForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 5
			End If
			If intOutNofIntBrc > 0 Then
				IntBrcForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 5
			End If
			If intOutNofExtBrc > 0 Then
				ExtBrcForces()
				SummaryGrid.Rows = SummaryGrid.Rows + 5
			End If
			' The buckled shape has to be read before the eigenvalue rows below use sngEigenVals.
			If intNgird = 1 Then
				' intNgird picks the buckled-shape routine independently of intGirderNum, which
				' picked the stress routine above.
				ReadBuckledShape1()
			ElseIf intNgird = 2 Then 
				ReadBuckledShape2()
			End If
			' Adds one separator row plus one row per eigenvalue, using intNofEigvecs as it stands
			' after the buckled-shape read.
			SummaryGrid.Rows = SummaryGrid.Rows + intNofEigvecs + 1
			SummaryGrid.FixedRows = 2
			SummaryGrid.Cols = intOutNofRuns * 3
			SummaryGrid.FixedCols = 1
			For m = 1 To 3 * intOutNofRuns - 1
				SummaryGrid.set_ColAlignment(m, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
			Next m
			If intOutNofRuns > 1 Then
				For m = 2 To intOutNofRuns
					SummaryGrid.set_ColWidth(3 * m - 3, 40)
				Next m
			End If
			SummaryGrid.set_ColWidth(0, 4000)
			SummaryGrid.set_TextMatrix(1, 0, "Quantity")
			SummaryGrid.set_TextMatrix(2, 0, "Upward Deflection (in)")
			SummaryGrid.set_TextMatrix(3, 0, "Downward Deflection (in)")
			SummaryGrid.set_TextMatrix(5, 0, "Rotation (rad)")
			SummaryGrid.set_TextMatrix(7, 0, "Shear (kips)")
			SummaryGrid.set_TextMatrix(8, 0, "Positive Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(9, 0, "Negative Moment (kip-ft)")
			SummaryGrid.set_TextMatrix(10, 0, "Torque (kip-ft)")
			SummaryGrid.set_TextMatrix(12, 0, "Positive Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(13, 0, "Negative Normal Stress (ksi)")
			SummaryGrid.set_TextMatrix(14, 0, "Shear Stress (ksi)")
			If intOutNofTplBrc > 0 Then
				SummaryGrid.set_TextMatrix(16, 0, "Positive Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(17, 0, "Negative Top Lateral Axial Force (kips)")
				SummaryGrid.set_TextMatrix(18, 0, "Positive Top Lateral Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(19, 0, "Negative Top Lateral Axial Stress (ksi)")
			End If
			' s starts at 5 when the top lateral group is absent and gains 5 more for each later
			' absent group, ending as five times the number of missing groups. With all three
			' missing, s = 15 and the first eigenvalue row is 31 - 15 = 16, right after separator
			' row 15.
			If intOutNofTplBrc = 0 Then
				s = 5
			Else 
				s = 0
			End If
			If intOutNofIntBrc > 0 Then
				If intOutNofTplBrc = 0 Then
					s = 5
				Else 
					s = 0
				End If
				SummaryGrid.set_TextMatrix(21 - s, 0, "Positive Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(22 - s, 0, "Negative Internal Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(23 - s, 0, "Positive Internal Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(24 - s, 0, "Negative Internal Brace Axial Stress (ksi)")
			End If
			' An absent internal group moves the external rows and the eigenvalue rows up a
			' further five.
			If intOutNofIntBrc = 0 Then
				s = s + 5
			End If
			If intOutNofExtBrc > 0 Then
				SummaryGrid.set_TextMatrix(26 - s, 0, "Positive External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(27 - s, 0, "Negative External Brace Axial Force (kips)")
				SummaryGrid.set_TextMatrix(28 - s, 0, "Positive External Brace Axial Stress (ksi)")
				SummaryGrid.set_TextMatrix(29 - s, 0, "Negative External Brace Axial Stress (ksi)")
			End If
			' An absent external group moves only the eigenvalue rows up five more.
			If intOutNofExtBrc = 0 Then
				s = s + 5
			End If
			' Only the first five eigenvalues get labels and values; if intNofEigvecs is larger,
			' the extra rows added above stay blank.
			SummaryGrid.set_TextMatrix(31 - s, 0, "First Eigenvalue")
			If intNofEigvecs > 1 Then
				SummaryGrid.set_TextMatrix(32 - s, 0, "Second Eigenvalue")
			End If
			If intNofEigvecs > 2 Then
				SummaryGrid.set_TextMatrix(33 - s, 0, "Third Eigenvalue")
			End If
			If intNofEigvecs > 3 Then
				SummaryGrid.set_TextMatrix(34 - s, 0, "Fourth Eigenvalue")
			End If
			If intNofEigvecs > 4 Then
				SummaryGrid.set_TextMatrix(35 - s, 0, "Fifth Eigenvalue")
			End If
			' Values come only from the total slices (third index 2), matching the totals-only
			' labels.
			For m = 1 To intOutNofRuns
				SummaryGrid.set_TextMatrix(0, 3 * m - 2, "Analysis " & CStr(m))
				SummaryGrid.set_TextMatrix(1, 3 * m - 2, "Value")
				SummaryGrid.set_TextMatrix(1, 3 * m - 1, "Location (ft)")
				SummaryGrid.set_TextMatrix(2, 3 * m - 2, CStr(sngUpDeflect(m, 1, 2)))
				SummaryGrid.set_TextMatrix(2, 3 * m - 1, CStr(sngUpDeflect(m, 2, 2)))
				SummaryGrid.set_TextMatrix(3, 3 * m - 2, CStr(sngDownDeflect(m, 1, 2)))
				SummaryGrid.set_TextMatrix(3, 3 * m - 1, CStr(sngDownDeflect(m, 2, 2)))
				SummaryGrid.set_TextMatrix(5, 3 * m - 2, CStr(sngRotation(m, 1, 2)))
				SummaryGrid.set_TextMatrix(5, 3 * m - 1, CStr(sngRotation(m, 2, 2)))
				SummaryGrid.set_TextMatrix(7, 3 * m - 2, CStr(sngShear(m, 1, 2)))
				SummaryGrid.set_TextMatrix(7, 3 * m - 1, CStr(sngShear(m, 2, 2)))
				SummaryGrid.set_TextMatrix(8, 3 * m - 2, CStr(sngPosMoment(m, 1, 2)))
				SummaryGrid.set_TextMatrix(8, 3 * m - 1, CStr(sngPosMoment(m, 2, 2)))
				SummaryGrid.set_TextMatrix(9, 3 * m - 2, CStr(sngNegMoment(m, 1, 2)))
				SummaryGrid.set_TextMatrix(9, 3 * m - 1, CStr(sngNegMoment(m, 2, 2)))
				SummaryGrid.set_TextMatrix(10, 3 * m - 2, CStr(sngTorque(m, 1, 2)))
				SummaryGrid.set_TextMatrix(10, 3 * m - 1, CStr(sngTorque(m, 2, 2)))
				SummaryGrid.set_TextMatrix(12, 3 * m - 2, CStr(sngPosNStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(12, 3 * m - 1, CStr(sngPosNStr(m, 2, 2)))
				SummaryGrid.set_TextMatrix(13, 3 * m - 2, CStr(sngNegNStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(13, 3 * m - 1, CStr(sngNegNStr(m, 2, 2)))
				SummaryGrid.set_TextMatrix(14, 3 * m - 2, CStr(sngShrStr(m, 1, 2)))
				SummaryGrid.set_TextMatrix(14, 3 * m - 1, CStr(sngShrStr(m, 2, 2)))
				If intOutNofTplBrc > 0 Or intOutNofIntBrc > 0 Or intOutNofExtBrc > 0 Then
					SummaryGrid.set_TextMatrix(15, 3 * m - 1, "Brace #")
				End If
				If intOutNofTplBrc > 0 Then
					SummaryGrid.set_TextMatrix(16, 3 * m - 2, CStr(sngPosTopF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(16, 3 * m - 1, CStr(sngPosTopF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(17, 3 * m - 2, CStr(sngNegTopF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(17, 3 * m - 1, CStr(sngNegTopF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(18, 3 * m - 2, CStr(sngPosTopS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(18, 3 * m - 1, CStr(sngPosTopS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(19, 3 * m - 2, CStr(sngNegTopS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(19, 3 * m - 1, CStr(sngNegTopS(m, 2, 2)))
				End If
				' s is rebuilt for each run with the same steps as the label pass.
				If intOutNofTplBrc = 0 Then
					s = 5
				Else 
					s = 0
				End If
				If intOutNofIntBrc > 0 Then
					If intOutNofTplBrc = 0 Then
						s = 5
					Else 
						s = 0
					End If
					SummaryGrid.set_TextMatrix(21 - s, 3 * m - 2, CStr(sngPosIntF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(21 - s, 3 * m - 1, CStr(sngPosIntF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(22 - s, 3 * m - 2, CStr(sngNegIntF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(22 - s, 3 * m - 1, CStr(sngNegIntF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(23 - s, 3 * m - 2, CStr(sngPosIntS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(23 - s, 3 * m - 1, CStr(sngPosIntS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(24 - s, 3 * m - 2, CStr(sngNegIntS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(24 - s, 3 * m - 1, CStr(sngNegIntS(m, 2, 2)))
				End If
				If intOutNofIntBrc = 0 Then
					s = s + 5
				End If
				If intOutNofExtBrc > 0 Then
					SummaryGrid.set_TextMatrix(26 - s, 3 * m - 2, CStr(sngPosExtF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(26 - s, 3 * m - 1, CStr(sngPosExtF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(27 - s, 3 * m - 2, CStr(sngNegExtF(m, 1, 2)))
					SummaryGrid.set_TextMatrix(27 - s, 3 * m - 1, CStr(sngNegExtF(m, 2, 2)))
					SummaryGrid.set_TextMatrix(28 - s, 3 * m - 2, CStr(sngPosExtS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(28 - s, 3 * m - 1, CStr(sngPosExtS(m, 2, 2)))
					SummaryGrid.set_TextMatrix(29 - s, 3 * m - 2, CStr(sngNegExtS(m, 1, 2)))
					SummaryGrid.set_TextMatrix(29 - s, 3 * m - 1, CStr(sngNegExtS(m, 2, 2)))
				End If
				If intOutNofExtBrc = 0 Then
					s = s + 5
				End If
				' Eigenvalues fill only the value column; the location column stays empty for
				' these rows.
				SummaryGrid.set_TextMatrix(31 - s, 3 * m - 2, CStr(sngEigenVals(m, 1)))
				If intNofEigvecs > 1 Then
					SummaryGrid.set_TextMatrix(32 - s, 3 * m - 2, CStr(sngEigenVals(m, 2)))
				End If
				If intNofEigvecs > 2 Then
					SummaryGrid.set_TextMatrix(33 - s, 3 * m - 2, CStr(sngEigenVals(m, 3)))
				End If
				If intNofEigvecs > 3 Then
					SummaryGrid.set_TextMatrix(34 - s, 3 * m - 2, CStr(sngEigenVals(m, 4)))
				End If
				If intNofEigvecs > 4 Then
					SummaryGrid.set_TextMatrix(35 - s, 3 * m - 2, CStr(sngEigenVals(m, 5)))
				End If
			Next m
		End If
		' The form shows itself only after the grid is completely filled.
		Me.Show()
	End Sub
	Private Sub frmAnlySummary_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		'No code in this event
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Closes the default instance rather than Me; these are the same form when it was opened
		' through DefInstance.
		DefInstance.Close()
	End Sub
	''' <summary>
	''' For each run, finds the most positive and most negative incremental and total deflection
	''' over all intCsec cross-sections, with the position of each. Positions are (j - 1) * 2 ft, so
	''' cross-section 1 is at 0 ft and cross-section 4 at 6 ft. Extremes start at zero, so a run
	''' with no upward deflection reports 0 at 0 ft. On ties the strict comparison keeps the first
	''' cross-section.
	''' </summary>
	Private Sub Deflection()
		'Read Maximum and Minimum Incremental and Total Deflections
		'and their Location
		Dim l, j, m As Short
		' The scans below read sngIncDeflect and sngTotDeflect, so they run only after this call.
		Call ReadDeflections()
		' ReDim without Preserve creates fresh zero-filled arrays, so zero is each run's starting
		' extreme.
		ReDim sngUpDeflect(intOutNofRuns, 2, 2)
		ReDim sngDownDeflect(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngUpDeflect(l, j, m) = 0
					sngDownDeflect(l, j, m) = 0
				Next m
			Next j
		Next l
		' The incremental pass fills third index 1 and the total pass third index 2; the two
		' passes do not interact.
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec
				' Worked example: values 0.1, 0.3, -0.2 at cross-sections 1 to 3 give up = 0.3 at
				' 2 ft and down = -0.2 at 4 ft.
				If sngIncDeflect(l, j) > sngUpDeflect(l, 1, 1) Then
					sngUpDeflect(l, 1, 1) = sngIncDeflect(l, j)
					sngUpDeflect(l, 2, 1) = (j - 1) * 2
				End If
				If sngIncDeflect(l, j) < sngDownDeflect(l, 1, 1) Then
					sngDownDeflect(l, 1, 1) = sngIncDeflect(l, j)
					sngDownDeflect(l, 2, 1) = (j - 1) * 2
				End If
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec
				If sngTotDeflect(l, j) > sngUpDeflect(l, 1, 2) Then
					sngUpDeflect(l, 1, 2) = sngTotDeflect(l, j)
					sngUpDeflect(l, 2, 2) = (j - 1) * 2
				End If
				If sngTotDeflect(l, j) < sngDownDeflect(l, 1, 2) Then
					sngDownDeflect(l, 1, 2) = sngTotDeflect(l, j)
					sngDownDeflect(l, 2, 2) = (j - 1) * 2
				End If
			Next j
		Next l
	End Sub
	''' <summary>
	''' Keeps, for each run, the largest magnitude of incremental and total rotation, so the sign is
	''' dropped: -0.004 at cross-section 3 is reported as 0.004 at 4 ft.
	''' </summary>
	Private Sub Rotation()
		'Read Maximum Incremental and Total Rotations and their Location
		Dim l, j, m As Short
		Call ReadRotations()
		ReDim sngRotation(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngRotation(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec
				If Math.Abs(sngIncRotation(l, j)) > sngRotation(l, 1, 1) Then
					sngRotation(l, 1, 1) = Math.Abs(sngIncRotation(l, j))
					sngRotation(l, 2, 1) = (j - 1) * 2
				End If
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec
				If Math.Abs(sngTotRotation(l, j)) > sngRotation(l, 1, 2) Then
					sngRotation(l, 1, 2) = Math.Abs(sngTotRotation(l, j))
					sngRotation(l, 2, 2) = (j - 1) * 2
				End If
			Next j
		Next l
	End Sub
	''' <summary>
	''' Shear and torque are kept as magnitudes, while moment is split into most positive and most
	''' negative, each with its (j - 1) * 2 ft position. Incremental and total results are scanned
	''' together in one pass per cross-section.
	''' </summary>
	Private Sub CsecForces()
		'Read Maximum and Minimum Incremental and Total 1st-Order Shears,
		'Moments, and Torques and their Location
		Dim l, j, m As Short
		' The scan below reads the incremental and total shear, moment and torque arrays after
		' this call.
		Call ReadCsecForces()
		ReDim sngShear(intOutNofRuns, 2, 2)
		ReDim sngPosMoment(intOutNofRuns, 2, 2)
		ReDim sngNegMoment(intOutNofRuns, 2, 2)
		ReDim sngTorque(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngShear(l, j, m) = 0
					sngPosMoment(l, j, m) = 0
					sngNegMoment(l, j, m) = 0
					sngTorque(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec
				' A shear of -12 at cross-section 2 beats 10 at cross-section 1, giving 12 at 2
				' ft.
				If Math.Abs(sngIncShear(l, j)) > sngShear(l, 1, 1) Then
					sngShear(l, 1, 1) = Math.Abs(sngIncShear(l, j))
					sngShear(l, 2, 1) = (j - 1) * 2
				End If
				' Both moment extremes start at zero, so a run whose moments all share one sign
				' leaves the other extreme at 0 at 0 ft.
				If sngIncMoment(l, j) > sngPosMoment(l, 1, 1) Then
					sngPosMoment(l, 1, 1) = sngIncMoment(l, j)
					sngPosMoment(l, 2, 1) = (j - 1) * 2
				End If
				If sngIncMoment(l, j) < sngNegMoment(l, 1, 1) Then
					sngNegMoment(l, 1, 1) = sngIncMoment(l, j)
					sngNegMoment(l, 2, 1) = (j - 1) * 2
				End If
				If Math.Abs(sngIncTorque(l, j)) > sngTorque(l, 1, 1) Then
					sngTorque(l, 1, 1) = Math.Abs(sngIncTorque(l, j))
					sngTorque(l, 2, 1) = (j - 1) * 2
				End If
				If Math.Abs(sngTotShear(l, j)) > sngShear(l, 1, 2) Then
					sngShear(l, 1, 2) = Math.Abs(sngTotShear(l, j))
					sngShear(l, 2, 2) = (j - 1) * 2
				End If
				If sngTotMoment(l, j) > sngPosMoment(l, 1, 2) Then
					sngPosMoment(l, 1, 2) = sngTotMoment(l, j)
					sngPosMoment(l, 2, 2) = (j - 1) * 2
				End If
				If sngTotMoment(l, j) < sngNegMoment(l, 1, 2) Then
					sngNegMoment(l, 1, 2) = sngTotMoment(l, j)
					sngNegMoment(l, 2, 2) = (j - 1) * 2
				End If
				If Math.Abs(sngTotTorque(l, j)) > sngTorque(l, 1, 2) Then
					sngTorque(l, 1, 2) = Math.Abs(sngTotTorque(l, j))
					sngTorque(l, 2, 2) = (j - 1) * 2
				End If
			Next j
		Next l
	End Sub
	''' <summary>
	''' Scans intCsec - 1 segments with 26 entries each. First index 1 of the stress arrays is
	''' normal stress, kept as most positive and most negative; index 2 is shear stress, kept as a
	''' magnitude. The location j * 2 - 1 ft is the midpoint between cross-sections j and j + 1, so
	''' segment 3 is at 5 ft. The entry that gave the extreme is not recorded.
	''' </summary>
	Private Sub Stress1()
		'Read Maximum and Minimum Incremental and Total
		'Normal and Shear Stresses and their Location (girder option 1)
		Dim l, j, k, m As Short
		' The scans below read sngIncStress and sngTotStress after this call.
		Call ReadStress1()
		ReDim sngPosNStr(intOutNofRuns, 2, 2)
		ReDim sngNegNStr(intOutNofRuns, 2, 2)
		ReDim sngShrStr(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngPosNStr(l, j, m) = 0
					sngNegNStr(l, j, m) = 0
					sngShrStr(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec - 1
				For k = 1 To 26
					If sngIncStress(1, l, j, k) > sngPosNStr(l, 1, 1) Then
						sngPosNStr(l, 1, 1) = sngIncStress(1, l, j, k)
						sngPosNStr(l, 2, 1) = j * 2 - 1
					End If
					If sngIncStress(1, l, j, k) < sngNegNStr(l, 1, 1) Then
						sngNegNStr(l, 1, 1) = sngIncStress(1, l, j, k)
						sngNegNStr(l, 2, 1) = j * 2 - 1
					End If
					If Math.Abs(sngIncStress(2, l, j, k)) > sngShrStr(l, 1, 1) Then
						sngShrStr(l, 1, 1) = Math.Abs(sngIncStress(2, l, j, k))
						sngShrStr(l, 2, 1) = j * 2 - 1
					End If
				Next k
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec - 1
				For k = 1 To 26
					If sngTotStress(1, l, j, k) > sngPosNStr(l, 1, 2) Then
						sngPosNStr(l, 1, 2) = sngTotStress(1, l, j, k)
						sngPosNStr(l, 2, 2) = j * 2 - 1
					End If
					If sngTotStress(1, l, j, k) < sngNegNStr(l, 1, 2) Then
						sngNegNStr(l, 1, 2) = sngTotStress(1, l, j, k)
						sngNegNStr(l, 2, 2) = j * 2 - 1
					End If
					If Math.Abs(sngTotStress(2, l, j, k)) > sngShrStr(l, 1, 2) Then
						sngShrStr(l, 1, 2) = Math.Abs(sngTotStress(2, l, j, k))
						sngShrStr(l, 2, 2) = j * 2 - 1
					End If
				Next k
			Next j
		Next l
	End Sub
	''' <summary>
	''' Same scan as Stress1 but over 52 entries per segment. Both write the same three stress
	''' arrays, so Load runs only one of them.
	''' </summary>
	Private Sub Stress2()
		'Read Maximum and Minimum Incremental and Total
		'Normal and Shear Stresses and their Location (girder option 2)
		Dim l, j, k, m As Short
		Call ReadStress2()
		ReDim sngPosNStr(intOutNofRuns, 2, 2)
		ReDim sngNegNStr(intOutNofRuns, 2, 2)
		ReDim sngShrStr(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngPosNStr(l, j, m) = 0
					sngNegNStr(l, j, m) = 0
					sngShrStr(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec - 1
				For k = 1 To 52
					If sngIncStress(1, l, j, k) > sngPosNStr(l, 1, 1) Then
						sngPosNStr(l, 1, 1) = sngIncStress(1, l, j, k)
						sngPosNStr(l, 2, 1) = j * 2 - 1
					End If
					If sngIncStress(1, l, j, k) < sngNegNStr(l, 1, 1) Then
						sngNegNStr(l, 1, 1) = sngIncStress(1, l, j, k)
						sngNegNStr(l, 2, 1) = j * 2 - 1
					End If
					If Math.Abs(sngIncStress(2, l, j, k)) > sngShrStr(l, 1, 1) Then
						sngShrStr(l, 1, 1) = Math.Abs(sngIncStress(2, l, j, k))
						sngShrStr(l, 2, 1) = j * 2 - 1
					End If
				Next k
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intCsec - 1
				For k = 1 To 52
					If sngTotStress(1, l, j, k) > sngPosNStr(l, 1, 2) Then
						sngPosNStr(l, 1, 2) = sngTotStress(1, l, j, k)
						sngPosNStr(l, 2, 2) = j * 2 - 1
					End If
					If sngTotStress(1, l, j, k) < sngNegNStr(l, 1, 2) Then
						sngNegNStr(l, 1, 2) = sngTotStress(1, l, j, k)
						sngNegNStr(l, 2, 2) = j * 2 - 1
					End If
					If Math.Abs(sngTotStress(2, l, j, k)) > sngShrStr(l, 1, 2) Then
						sngShrStr(l, 1, 2) = Math.Abs(sngTotStress(2, l, j, k))
						sngShrStr(l, 2, 2) = j * 2 - 1
					End If
				Next k
			Next j
		Next l
	End Sub
	''' <summary>
	''' For each run, finds the most positive and most negative top lateral axial force, and the
	''' stress from dividing each brace's force by its own area sngOutAreaTplBrc(j). The location
	''' slot holds the brace number j. Force and stress extremes are tracked separately, so they can
	''' come from different braces: 10 on area 2 gives stress 5, while 8 on area 1 gives 8.
	''' </summary>
	Private Sub TplForces()
		'Read Maximum and Minimum Incremental and Total
		'Top Lateral Bracing Axial Forces and Stresses
		'and their Brace Number
		Dim l, j, m As Short
		Call ReadTplForces()
		ReDim sngPosTopF(intOutNofRuns, 2, 2)
		ReDim sngNegTopF(intOutNofRuns, 2, 2)
		ReDim sngPosTopS(intOutNofRuns, 2, 2)
		ReDim sngNegTopS(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngPosTopF(l, j, m) = 0
					sngNegTopF(l, j, m) = 0
					sngPosTopS(l, j, m) = 0
					sngNegTopS(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofTplBrc
				If sngIncTplFor(l, j) > sngPosTopF(l, 1, 1) Then
					sngPosTopF(l, 1, 1) = sngIncTplFor(l, j)
					sngPosTopF(l, 2, 1) = j
				End If
				If sngIncTplFor(l, j) < sngNegTopF(l, 1, 1) Then
					sngNegTopF(l, 1, 1) = sngIncTplFor(l, j)
					sngNegTopF(l, 2, 1) = j
				End If
				' Stress is computed on the fly and never stored; the same division is repeated
				' for the assignment.
				If sngIncTplFor(l, j) / sngOutAreaTplBrc(j) > sngPosTopS(l, 1, 1) Then
					sngPosTopS(l, 1, 1) = sngIncTplFor(l, j) / sngOutAreaTplBrc(j)
					sngPosTopS(l, 2, 1) = j
				End If
				If sngIncTplFor(l, j) / sngOutAreaTplBrc(j) < sngNegTopS(l, 1, 1) Then
					sngNegTopS(l, 1, 1) = sngIncTplFor(l, j) / sngOutAreaTplBrc(j)
					sngNegTopS(l, 2, 1) = j
				End If
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofTplBrc
				If sngTotTplFor(l, j) > sngPosTopF(l, 1, 2) Then
					sngPosTopF(l, 1, 2) = sngTotTplFor(l, j)
					sngPosTopF(l, 2, 2) = j
				End If
				If sngTotTplFor(l, j) < sngNegTopF(l, 1, 2) Then
					sngNegTopF(l, 1, 2) = sngTotTplFor(l, j)
					sngNegTopF(l, 2, 2) = j
				End If
				If sngTotTplFor(l, j) / sngOutAreaTplBrc(j) > sngPosTopS(l, 1, 2) Then
					sngPosTopS(l, 1, 2) = sngTotTplFor(l, j) / sngOutAreaTplBrc(j)
					sngPosTopS(l, 2, 2) = j
				End If
				If sngTotTplFor(l, j) / sngOutAreaTplBrc(j) < sngNegTopS(l, 1, 2) Then
					sngNegTopS(l, 1, 2) = sngTotTplFor(l, j) / sngOutAreaTplBrc(j)
					sngNegTopS(l, 2, 2) = j
				End If
			Next j
		Next l
	End Sub
	''' <summary>
	''' Works like TplForces, but each internal brace j has four force entries k. All four are
	''' compared and only the brace number is kept, so the location does not show which entry
	''' governed; stress divides by the brace's single area sngOutAreaIntBrc(j).
	''' </summary>
	Private Sub IntBrcForces()
		'Read Maximum and Minimum Incremental and Total
		'Internal Bracing Axial Forces and Stresses
		'and their Brace Number
		Dim l, j, k, m As Short
		Call ReadIntForces()
		ReDim sngPosIntF(intOutNofRuns, 2, 2)
		ReDim sngNegIntF(intOutNofRuns, 2, 2)
		ReDim sngPosIntS(intOutNofRuns, 2, 2)
		ReDim sngNegIntS(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngPosIntF(l, j, m) = 0
					sngNegIntF(l, j, m) = 0
					sngPosIntS(l, j, m) = 0
					sngNegIntS(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofIntBrc
				For k = 1 To 4
					' Example: if brace 2 holds forces 3, -7, 5, 1, the positive force becomes 5
					' at brace 2 unless an earlier brace already reached more than 5.
					If sngIncIntBrcF(l, j, k) > sngPosIntF(l, 1, 1) Then
						sngPosIntF(l, 1, 1) = sngIncIntBrcF(l, j, k)
						sngPosIntF(l, 2, 1) = j
					End If
					If sngIncIntBrcF(l, j, k) < sngNegIntF(l, 1, 1) Then
						sngNegIntF(l, 1, 1) = sngIncIntBrcF(l, j, k)
						sngNegIntF(l, 2, 1) = j
					End If
					If sngIncIntBrcF(l, j, k) / sngOutAreaIntBrc(j) > sngPosIntS(l, 1, 1) Then
						sngPosIntS(l, 1, 1) = sngIncIntBrcF(l, j, k) / sngOutAreaIntBrc(j)
						sngPosIntS(l, 2, 1) = j
					End If
					If sngIncIntBrcF(l, j, k) / sngOutAreaIntBrc(j) < sngNegIntS(l, 1, 1) Then
						sngNegIntS(l, 1, 1) = sngIncIntBrcF(l, j, k) / sngOutAreaIntBrc(j)
						sngNegIntS(l, 2, 1) = j
					End If
				Next k
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofIntBrc
				For k = 1 To 4
					If sngTotIntBrcF(l, j, k) > sngPosIntF(l, 1, 2) Then
						sngPosIntF(l, 1, 2) = sngTotIntBrcF(l, j, k)
						sngPosIntF(l, 2, 2) = j
					End If
					If sngTotIntBrcF(l, j, k) < sngNegIntF(l, 1, 2) Then
						sngNegIntF(l, 1, 2) = sngTotIntBrcF(l, j, k)
						sngNegIntF(l, 2, 2) = j
					End If
					If sngTotIntBrcF(l, j, k) / sngOutAreaIntBrc(j) > sngPosIntS(l, 1, 2) Then
						sngPosIntS(l, 1, 2) = sngTotIntBrcF(l, j, k) / sngOutAreaIntBrc(j)
						sngPosIntS(l, 2, 2) = j
					End If
					If sngTotIntBrcF(l, j, k) / sngOutAreaIntBrc(j) < sngNegIntS(l, 1, 2) Then
						sngNegIntS(l, 1, 2) = sngTotIntBrcF(l, j, k) / sngOutAreaIntBrc(j)
						sngNegIntS(l, 2, 2) = j
					End If
				Next k
			Next j
		Next l
	End Sub
	''' <summary>
	''' Same as IntBrcForces, but with five force entries per external brace and areas taken from
	''' sngOutAreaExtBrc.
	''' </summary>
	Private Sub ExtBrcForces()
		'Read Maximum and Minimum Incremental and Total
		'External Bracing Axial Forces and Stresses
		'and their Brace Number
		Dim l, j, k, m As Short
		Call ReadExtForces()
		ReDim sngPosExtF(intOutNofRuns, 2, 2)
		ReDim sngNegExtF(intOutNofRuns, 2, 2)
		ReDim sngPosExtS(intOutNofRuns, 2, 2)
		ReDim sngNegExtS(intOutNofRuns, 2, 2)
		For l = 1 To intNofRuns
			For j = 1 To 2
				For m = 1 To 2
					sngPosExtF(l, j, m) = 0
					sngNegExtF(l, j, m) = 0
					sngPosExtS(l, j, m) = 0
					sngNegExtS(l, j, m) = 0
				Next m
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofExtBrc
				For k = 1 To 5
					If sngIncExtBrcF(l, j, k) > sngPosExtF(l, 1, 1) Then
						sngPosExtF(l, 1, 1) = sngIncExtBrcF(l, j, k)
						sngPosExtF(l, 2, 1) = j
					End If
					If sngIncExtBrcF(l, j, k) < sngNegExtF(l, 1, 1) Then
						sngNegExtF(l, 1, 1) = sngIncExtBrcF(l, j, k)
						sngNegExtF(l, 2, 1) = j
					End If
					If sngIncExtBrcF(l, j, k) / sngOutAreaExtBrc(j) > sngPosExtS(l, 1, 1) Then
						sngPosExtS(l, 1, 1) = sngIncExtBrcF(l, j, k) / sngOutAreaExtBrc(j)
						sngPosExtS(l, 2, 1) = j
					End If
					If sngIncExtBrcF(l, j, k) / sngOutAreaExtBrc(j) < sngNegExtS(l, 1, 1) Then
						sngNegExtS(l, 1, 1) = sngIncExtBrcF(l, j, k) / sngOutAreaExtBrc(j)
						sngNegExtS(l, 2, 1) = j
					End If
				Next k
			Next j
		Next l
		For l = 1 To intOutNofRuns
			For j = 1 To intOutNofExtBrc
				For k = 1 To 5
					If sngTotExtBrcF(l, j, k) > sngPosExtF(l, 1, 2) Then
						sngPosExtF(l, 1, 2) = sngTotExtBrcF(l, j, k)
						sngPosExtF(l, 2, 2) = j
					End If
					If sngTotExtBrcF(l, j, k) < sngNegExtF(l, 1, 2) Then
						sngNegExtF(l, 1, 2) = sngTotExtBrcF(l, j, k)
						sngNegExtF(l, 2, 2) = j
					End If
					If sngTotExtBrcF(l, j, k) / sngOutAreaExtBrc(j) > sngPosExtS(l, 1, 2) Then
						sngPosExtS(l, 1, 2) = sngTotExtBrcF(l, j, k) / sngOutAreaExtBrc(j)
						sngPosExtS(l, 2, 2) = j
					End If
					If sngTotExtBrcF(l, j, k) / sngOutAreaExtBrc(j) < sngNegExtS(l, 1, 2) Then
						sngNegExtS(l, 1, 2) = sngTotExtBrcF(l, j, k) / sngOutAreaExtBrc(j)
						sngNegExtS(l, 2, 2) = j
					End If
				Next k
			Next j
		Next l
	End Sub
End Class

' Shows the axial forces in internal brace members for one member picked from a dropdown, either
' as a grid table or as a bar chart on frmGraph1. On load the form closes its default instance
' when there are no runs or no braces, calls ReadIntForces to fill the shared force arrays, and
' disables the incremental buttons for buckling analyses. Each table or plot handler reads the
' member number from lstMember and indexes the shared arrays by run, brace and member. A shared
' default instance lets other code reach the form through DefInstance.
Option Strict Off
Option Explicit On
Friend Class frmInternalBrace
	Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' Only the first instance becomes the default: DefInstance sets m_InitializingDefInstance
		' while it constructs, so that form registers itself. Any other form registers only if its
		' class declares the program entry point. The empty Catch absorbs the exception thrown
		' when the assembly has no entry point.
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
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmInternalBrace
		Get
			' Builds a new form when none exists or the last one was disposed. The flag is raised
			' around New so the constructor adopts the new form as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmInternalBrace
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmInternalBrace)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Private Shared m_vb6FormDefInstance As frmInternalBrace
	Private Shared m_InitializingDefInstance As Boolean

	Private Sub frmInternalBrace_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim J As Short

		'Check for no data
		If intOutNofRuns <= 0 Or intOutNofIntBrc <= 0 Then
			' Close does not leave this handler, so the steps below still run after it.
			DefInstance.Close()
		End If

		'Read the Internal forces
		ReadIntForces()

		'Disable certain functions when Analysis Type is buckling
		If blnBuckle Then
			' Buckling analyses keep only the total buttons, whose labels then say pre-buckling.
			Me.cmdTabIncFor.Enabled = False
			Me.cmdPlotIncFor.Enabled = False
		End If

		'Fill the member # dropdown box
		Me.lstMember.Items.Clear()

		' The list always offers members 1 to 4. The chosen number becomes the third index of the
		' force arrays.
		For J = 1 To 4
			Me.lstMember.Items.Add(CStr(J))
		Next J

	End Sub

	Private Sub frmInternalBrace_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

	End Sub

	Private Sub cmdTabIncFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabIncFor.Click

		'changes 1/3/97
		Dim intMember As Short
		Dim q As Short
		Dim J As Short

		' Text that is not numeric, or that converts to 0, leaves the grid untouched. CShort
		' rounds, so typing 2.6 selects member 3.
		If IsNumeric(Me.lstMember.Text) = False Then
			Exit Sub
		Else
			intMember = CShort(Me.lstMember.Text)
			If intMember = 0 Then
				Exit Sub
			End If
		End If

		Me.lblIntBrc.Text = "Incremental Forces in Member " & CStr(intMember) & " (kips)"

		'set the number of rows and columns
		IntForGrid.Cols = 4 + intOutNofRuns
		' Columns 0 to 3 hold brace number, type, location and a blank spacer, followed by one
		' column per run. Row 0 holds the headings, then one row per brace. For example, 3 runs
		' and 5 braces give 7 columns and 6 rows.
		IntForGrid.Rows = intOutNofIntBrc + 1
		'assign the column headings
		IntForGrid.set_TextMatrix(0, 0, "Brace #")
		IntForGrid.set_TextMatrix(0, 1, "Type")
		IntForGrid.set_TextMatrix(0, 2, "Loc (ft)")
		IntForGrid.set_TextMatrix(0, 3, " ")
		IntForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

		For q = 1 To intOutNofRuns
			' Run q goes in column 3 + q, so run 1 lands in column 4.
			IntForGrid.set_TextMatrix(0, 3 + q, "Analysis " & CStr(q))
			'the cells of the grid are left aligned
			'this next line right aligns the cells for the forces
			IntForGrid.set_ColAlignment(3 + q, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next q

		For q = 1 To intOutNofIntBrc
			IntForGrid.set_TextMatrix(q, 0, CStr(q))
			IntForGrid.set_TextMatrix(q, 1, CStr(intOutTypeIntBrc(q)))
			IntForGrid.set_TextMatrix(q, 2, CStr(dblOutLocIntBrc(q)))
			IntForGrid.set_TextMatrix(q, 3, " ")
			'put the values in the data boxes
			For J = 1 To intOutNofRuns
				' Each cell reads the incremental force for (run J, brace q, chosen member). Grid
				' row q is brace q.
				IntForGrid.set_TextMatrix(q, 3 + J, CStr(sngIncIntBrcF(J, q, intMember)))
			Next J
		Next q

	End Sub

	Private Sub cmdTabTotFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabTotFor.Click

		'changes 1/3/97
		Dim intMember As Short
		Dim q As Short
		Dim J As Short

		' Same member check as the incremental table: non-numeric text or 0 exits.
		If IsNumeric(Me.lstMember.Text) = False Then
			Exit Sub
		Else
			intMember = CShort(Me.lstMember.Text)
			If intMember = 0 Then
				Exit Sub
			End If
		End If

		' When blnBuckle is set, the same total array is labelled as pre-buckling forces.
		If blnBuckle = False Then
			Me.lblIntBrc.Text = "Total Forces in Member " & CStr(intMember) & " (kips)"
		ElseIf blnBuckle Then
			Me.lblIntBrc.Text = "Pre-Buckling Forces in Member " & CStr(intMember) & " (kips)"
		End If

		'set the number of rows and columns
		IntForGrid.Cols = 4 + intOutNofRuns
		IntForGrid.Rows = intOutNofIntBrc + 1
		'assign the column headings
		IntForGrid.set_TextMatrix(0, 0, "Brace #")
		IntForGrid.set_TextMatrix(0, 1, "Type")
		IntForGrid.set_TextMatrix(0, 2, "Loc (ft)")
		IntForGrid.set_TextMatrix(0, 3, " ")
		IntForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		IntForGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

		For q = 1 To intOutNofRuns
			IntForGrid.set_TextMatrix(0, 3 + q, "Analysis " & CStr(q))
			'the cells of the grid are left aligned
			'this next line right aligns the cells for the forces
			IntForGrid.set_ColAlignment(3 + q, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next q

		For q = 1 To intOutNofIntBrc
			IntForGrid.set_TextMatrix(q, 0, CStr(q))
			IntForGrid.set_TextMatrix(q, 1, CStr(intOutTypeIntBrc(q)))
			IntForGrid.set_TextMatrix(q, 2, CStr(dblOutLocIntBrc(q)))
			IntForGrid.set_TextMatrix(q, 3, " ")
			'put the values in the data boxes
			For J = 1 To intOutNofRuns
				' Same layout as the incremental table, reading the total force array instead.
				IntForGrid.set_TextMatrix(q, 3 + J, CStr(sngTotIntBrcF(J, q, intMember)))
			Next J
		Next q
	End Sub

	Private Sub cmdPlotIncFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotIncFor.Click


		Dim I, intIndex, intRun, Member As Short

		'read in member #
		'changes 1/3/97
		If IsNumeric(Me.lstMember.Text) = False Then
			Exit Sub
		Else
			Member = CShort(Me.lstMember.Text)
			If Member = 0 Then
				Exit Sub
			End If
		End If

		' Chart rows are braces and chart columns are runs, matching the array's first two
		' indexes. RowCount and ColumnCount are set before labels and data so those positions
		' exist.
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar

			.ColumnCount = intOutNofRuns
			.RowCount = intOutNofIntBrc

			.Title._Text = "Incremental Internal Brace Forces in Member " & CStr(Member)
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Brace Number"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"


			For I = 1 To intOutNofIntBrc
				.Row = I
				.RowLabel = CStr(I)
			Next I


			For I = 1 To intOutNofRuns
				.Column = I
				.ColumnLabel = "Run " & CStr(I)
			Next I



			For intRun = 1 To intOutNofRuns
				For intIndex = 1 To intOutNofIntBrc
					' Setting Column and Row chooses the data point that the following Data
					' assignment writes.
					.Column = intRun
					.Row = intIndex
					.Data = sngIncIntBrcF(intRun, intIndex, Member)
				Next intIndex
			Next intRun

		End With

		frmGraph1.DefInstance.Text = "Axial Forces In Internal Brace Members"

		' ShowDialog blocks until the graph is closed. The form is then disposed, before this
		' handler returns.
		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()
	End Sub

	Private Sub cmdPlotTotFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTotFor.Click


		Dim I, intIndex, intRun, Member As Short

		'read in member #
		'changes 1/3/97
		If IsNumeric(Me.lstMember.Text) = False Then
			Exit Sub
		Else
			Member = CShort(Me.lstMember.Text)
			If Member = 0 Then
				Exit Sub
			End If
		End If

		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar

			.ColumnCount = intOutNofRuns
			.RowCount = intOutNofIntBrc

			' The title follows blnBuckle, in the same way as the total table's label.
			If blnBuckle = False Then
				.Title._Text = "Total Internal Brace Forces in Member " & CStr(Member)
			ElseIf blnBuckle = True Then
				.Title._Text = "Pre-Buckling Internal Brace Forces in Member " & CStr(Member)
			End If
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Brace Number"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"


			For I = 1 To intOutNofIntBrc
				.Row = I
				.RowLabel = CStr(I)
			Next I


			For I = 1 To intOutNofRuns
				.Column = I
				.ColumnLabel = "Run " & CStr(I)
			Next I



			For intRun = 1 To intOutNofRuns
				For intIndex = 1 To intOutNofIntBrc
					.Column = intRun
					.Row = intIndex
					' Plots totals with the same run-by-brace placement as the incremental chart.
					.Data = sngTotIntBrcF(intRun, intIndex, Member)
				Next intIndex
			Next intRun

		End With

		frmGraph1.DefInstance.Text = "Axial Forces In Internal Brace Members"

		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()

	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' Closes the default instance rather than Me.
		DefInstance.Close()
	End Sub
End Class

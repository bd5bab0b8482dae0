' Shows cross-section shear, moment and torque results for each analysis run, either as a table in
' CsecForGrid or as a line chart on the frmGraph1 form. Load calls ReadCsecForces, and the
' handlers then read module-level arrays such as sngIncShear and sngTotShear, indexed by run and
' then by section. The Incremental and Total options choose which array set is shown. lblCsecFor's
' text records which table is showing, so the option handlers can rebuild that same table. Each
' plot button sets up the chart, shows the graph form modally and then disposes it.
Option Strict Off
Option Explicit On
Friend Class frmCsecForces
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Default instance of this form; DefInstance creates it on demand and replaces it once it has
	''' been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmCsecForces
	''' <summary>
	''' True only while the DefInstance getter is building a new form, so the constructor knows to
	''' record that form as the default.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' A new form becomes the default only if DefInstance is building it or if this form's type
	''' holds the program's entry point. A failed reflection lookup, such as EntryPoint being
	''' Nothing, is swallowed, and the form then gets no default role.
	''' </summary>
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

	''' <summary>
	''' Returns the shared default form. Because a disposed form is replaced, a closed window can be
	''' reopened through this property.
	''' </summary>
	Public Shared Property DefInstance() As frmCsecForces
		Get
			' A disposed form cannot be shown again, so a new one is created in its place.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmCsecForces()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmCsecForces)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub frmCsecForces_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' The form is closed when there are no output runs or no more than one section. Close does
		' not end this handler, so ReadCsecForces and the option setup still run afterwards.
		If intOutNofRuns <= 0 Or intCsec <= 1 Then
			frmCsecForces.DefInstance.Close()
		End If
		
		'Read cross section forces data
		ReadCsecForces()
		
		'Default selection
		optIncremental.Checked = True

		'Disable for buckling eigensolution runs
		If blnBuckle = True Then
			' For buckling runs only the default Incremental choice stays selected, and the table
			' and plot titles use the "Prior to Buckling" wording.
			optIncremental.Enabled = False
			optTotal.Enabled = False
		End If

    End Sub
	
	Private Sub frmCsecForces_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
	End Sub
	
	''' <summary>
	''' Fills the grid with shear values. Row 0 holds the headers and column 0 holds the locations,
	''' so the grid has intCsec + 1 rows and intOutNofRuns + 1 columns.
	''' </summary>
	Private Sub cmdTabShear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabShear.Click
		Dim i As Short
		Dim row As Short
		Dim col As Short
		
		If optIncremental.Checked Then
			lblCsecFor.Text = "Incremental Shear (kips)"
		ElseIf optTotal.Checked Then 
			lblCsecFor.Text = "Total Shear (kips)"
		End If
		
		' This title matches none of the texts the option handlers test, so they will not rebuild
		' the table. The options are disabled in Load for buckling runs anyway.
		If blnBuckle Then
			lblCsecFor.Text = "Shear Prior to Buckling (kips)"
		End If
		
		CsecForGrid.Cols = 1 + intOutNofRuns
		CsecForGrid.Rows = intCsec + 1
		
		CsecForGrid.set_TextMatrix(0, 0, "Location (ft)")
		CsecForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		For i = 1 To intOutNofRuns
			CsecForGrid.set_TextMatrix(0, i, "Analysis " & CStr(i))
			CsecForGrid.set_ColAlignment(i, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next 
		
		For row = 1 To intCsec
			' Sections are labelled at 2-foot spacing starting from zero; for example, row 1 shows
			' 0 and row 4 shows 6.
			CsecForGrid.set_TextMatrix(row, 0, CStr((row - 1) * 2))
			
			For col = 1 To intOutNofRuns
				' If neither option is checked, the data cells keep whatever text they held
				' before.
				If optIncremental.Checked Then
					' The arrays are indexed by run and then section, the reverse of the grid's
					' row and column order, so cell (row 3, col 2) shows sngIncShear(2, 3).
					CsecForGrid.set_TextMatrix(row, col, CStr(sngIncShear(col, row)))
				ElseIf optTotal.Checked Then
					CsecForGrid.set_TextMatrix(row, col, CStr(sngTotShear(col, row)))
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Builds the same grid layout as the shear table but from the moment arrays.
	''' </summary>
	Private Sub cmdTabMoment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabMoment.Click
		Dim i As Short
		Dim row As Short
		Dim col As Short
		
		If optIncremental.Checked Then
			lblCsecFor.Text = "Incremental Moment (kip-ft)"
		ElseIf optTotal.Checked Then
			lblCsecFor.Text = "Total Moment (kip-ft)"
		End If
		
		If blnBuckle Then
			lblCsecFor.Text = "Moment Prior to Buckling (kip-ft)"
		End If
		
		
		CsecForGrid.Cols = 1 + intOutNofRuns
		CsecForGrid.Rows = intCsec + 1
		
		CsecForGrid.set_TextMatrix(0, 0, "Location (ft)")
		CsecForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		For i = 1 To intOutNofRuns
			CsecForGrid.set_TextMatrix(0, i, "Analysis " & CStr(i))
			CsecForGrid.set_ColAlignment(i, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next 
		
		For row = 1 To intCsec
			CsecForGrid.set_TextMatrix(row, 0, CStr((row - 1) * 2))
			
			For col = 1 To intOutNofRuns
				If optIncremental.Checked Then
					CsecForGrid.set_TextMatrix(row, col, CStr(sngIncMoment(col, row)))
				ElseIf optTotal.Checked Then
					CsecForGrid.set_TextMatrix(row, col, CStr(sngTotMoment(col, row)))
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Builds the same grid layout as the shear table but from the torque arrays.
	''' </summary>
	Private Sub cmdTabTorque_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabTorque.Click
		Dim i As Short
		Dim row As Short
		Dim col As Short
		
		If optIncremental.Checked Then
			lblCsecFor.Text = "Incremental Torque (kip-ft)"
		ElseIf optTotal.Checked Then
			lblCsecFor.Text = "Total Torque (kip-ft)"
		End If
		
		If blnBuckle Then
			lblCsecFor.Text = "Torque Prior to Buckling (kip-ft)"
		End If
		
		CsecForGrid.Cols = 1 + intOutNofRuns
		CsecForGrid.Rows = intCsec + 1
		
		CsecForGrid.set_TextMatrix(0, 0, "Location (ft)")
		CsecForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		For i = 1 To intOutNofRuns
			CsecForGrid.set_TextMatrix(0, i, "Analysis " & CStr(i))
			CsecForGrid.set_ColAlignment(i, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next 
		
		For row = 1 To intCsec
			CsecForGrid.set_TextMatrix(row, 0, CStr((row - 1) * 2))
			
			For col = 1 To intOutNofRuns
				If optIncremental.Checked Then
					CsecForGrid.set_TextMatrix(row, col, CStr(sngIncTorque(col, row)))
				ElseIf optTotal.Checked Then
					CsecForGrid.set_TextMatrix(row, col, CStr(sngTotTorque(col, row)))
				End If
			Next 
		Next 
	End Sub
	
	''' <summary>
	''' Sets up frmGraph1's chart as a 2D line plot, with one row per section along the location
	''' axis and one column, or series, per run.
	''' </summary>
	Private Sub cmdPlotShear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotShear.Click
		Dim row As Short
		Dim col As Short
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
			.ColumnCount = intOutNofRuns
			.RowCount = intCsec
			If optIncremental.Checked Then
				.Title._Text = "Incremental Shear Force Diagram"
			ElseIf optTotal.Checked Then 
				.Title._Text = "Total Shear Force Diagram"
			End If
			
			If blnBuckle = True Then
				.Title._Text = "Shear Force Diagram Prior to Buckling"
			End If
			
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Shear Force (kips)"
			
			For row = 1 To intCsec
				.Row = row
				' Uses the same 2-foot location labels as the tables, so row 5 is labelled 8.
				.RowLabel = CStr((row - 1) * 2)
			Next 
			
			For col = 1 To intOutNofRuns
				.Column = col
				.ColumnLabel = "Run " & CStr(col)
			Next 
			
			
			For col = 1 To intOutNofRuns
				For row = 1 To intCsec
                    ' Column and Row choose the data point that the next Data assignment writes.
                    .Column = col
                    .Row = row
					If optIncremental.Checked Then
						' Shear is plotted with its sign flipped, although the table shows the raw
						' value; a stored 12.5 is plotted at -12.5. The moment and torque plots do
						' not flip the sign.
						.Data = -1.0 * sngIncShear(col, row)
					ElseIf optTotal.Checked Then
						.Data = -1.0 * sngTotShear(col, row)
					End If
				Next 
			Next 
		End With
		frmGraph1.DefInstance.Text = "Shear Force Diagram"
		frmGraph1.DefInstance.ShowDialog()
		' Disposing the form after the modal dialog closes means the next DefInstance access
		' builds a fresh graph form, so no chart settings carry over from this plot.
		frmGraph1.DefInstance.Dispose()
	End Sub
	
	''' <summary>
	''' Draws the moment diagram the same way as the shear plot, but with the stored values
	''' unchanged.
	''' </summary>
	Private Sub cmdPlotMoment_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotMoment.Click
		Dim row As Short
		Dim col As Short
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
			.ColumnCount = intOutNofRuns
			.RowCount = intCsec
			If optIncremental.Checked Then
				.Title._Text = "Incremental Moment Diagram"
			ElseIf optTotal.Checked Then 
				.Title._Text = "Total Moment Diagram"
			End If
			
			If blnBuckle = True Then
				.Title._Text = "Moment Diagram Prior to Buckling"
			End If
			
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Moment (kip-ft)"
			
			For row = 1 To intCsec
				.Row = row
				.RowLabel = CStr((row - 1) * 2)
			Next 
			
			For col = 1 To intOutNofRuns
				.Column = col
				.ColumnLabel = "Run " & CStr(col)
			Next 
			
			
			For col = 1 To intOutNofRuns
				For row = 1 To intCsec
					.Column = col
					.Row = row
					If optIncremental.Checked Then
						.Data = sngIncMoment(col, row)
					ElseIf optTotal.Checked Then
						.Data = sngTotMoment(col, row)
					End If
				Next 
			Next 
		End With
		frmGraph1.DefInstance.Text = "Moment Diagram"
		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()
	End Sub
	
	''' <summary>
	''' Draws the torsion diagram the same way as the moment plot, using the torque arrays.
	''' </summary>
	Private Sub cmdPlotTorque_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTorque.Click
		Dim row As Short
		Dim col As Short
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
			.ColumnCount = intOutNofRuns
			.RowCount = intCsec
			If optIncremental.Checked Then
				.Title._Text = "Incremental Torsion Diagram"
			ElseIf optTotal.Checked Then 
				.Title._Text = "Total Torsion Diagram"
			End If
			
			If blnBuckle = True Then
				.Title._Text = "Torsion Diagram Prior to Buckling"
			End If
			
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Torque (kip-ft)"
			
			For row = 1 To intCsec
				.Row = row
				.RowLabel = CStr((row - 1) * 2)
			Next 
			
			For col = 1 To intOutNofRuns
				.Column = col
				.ColumnLabel = "Run " & CStr(col)
			Next 
			
			
			For col = 1 To intOutNofRuns
				For row = 1 To intCsec
					.Column = col
					.Row = row
					If optIncremental.Checked Then
						.Data = sngIncTorque(col, row)
					ElseIf optTotal.Checked Then
						.Data = sngTotTorque(col, row)
					End If
				Next 
			Next 
		End With
		frmGraph1.DefInstance.Text = "Torsion Diagram"
		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Closes the shared default instance.
        frmCsecForces.DefInstance.Close()
	End Sub
	
	''' <summary>
	''' Rebuilds whichever table the label currently names, so switching the option refreshes the
	''' visible data. If no table has been shown yet, as when Load first sets this option, the label
	''' matches nothing and nothing happens.
	''' </summary>
	Private Sub optIncremental_CheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optIncremental.CheckedChanged
		If lblCsecFor.Text = "Incremental Shear (kips)" Or lblCsecFor.Text = "Total Shear (kips)" Then
			cmdTabShear_Click(eventSender, eventArgs)
		ElseIf lblCsecFor.Text = "Incremental Moment (kip-ft)" Or lblCsecFor.Text = "Total Moment (kip-ft)" Then 
			cmdTabMoment_Click(eventSender, eventArgs)
		ElseIf lblCsecFor.Text = "Incremental Torque (kip-ft)" Or lblCsecFor.Text = "Total Torque (kip-ft)" Then 
			cmdTabTorque_Click(eventSender, eventArgs)
		End If
	End Sub
	
	''' <summary>
	''' Mirrors the Incremental handler. One switch can run both handlers, but each rebuild reads
	''' the options' current state, so the resulting table is the same.
	''' </summary>
	Private Sub optTotal_CheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTotal.CheckedChanged
		If lblCsecFor.Text = "Incremental Shear (kips)" Or lblCsecFor.Text = "Total Shear (kips)" Then
			cmdTabShear_Click(eventSender, eventArgs)
		ElseIf lblCsecFor.Text = "Incremental Moment (kip-ft)" Or lblCsecFor.Text = "Total Moment (kip-ft)" Then 
			cmdTabMoment_Click(eventSender, eventArgs)
		ElseIf lblCsecFor.Text = "Incremental Torque (kip-ft)" Or lblCsecFor.Text = "Total Torque (kip-ft)" Then 
			cmdTabTorque_Click(eventSender, eventArgs)
		End If
	End Sub
End Class

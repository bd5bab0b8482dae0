' Shows per-run rotation results at evenly spaced cross-sections, either as a table in
' RotationGrid or as a line chart on the shared frmGraph1 form. Loading reads the rotation data
' once, and each button then renders one view from the module-level arrays sngIncRotation or
' sngTotRotation, indexed by (run, section) from 1. The run count intOutNofRuns, the section count
' intCsec and the buckling flag blnBuckle drive every view's size, labels and titles. Form access
' goes through the lazily created DefInstance.
Option Strict Off
Option Explicit On
Friend Class frmRotations
    Inherits System.Windows.Forms.Form
	Private Sub frmRotations_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' A form with no runs or with only one section has nothing to compare, so it is closed.
		If intOutNofRuns <= 0 Or intCsec <= 1 Then frmRotations.DefInstance.Close()
		
		Call ReadRotations()

        ' In buckling mode only the "prior to buckling" totals are offered, so both incremental
        ' views are switched off.
        If blnBuckle = True Then
            cmdIncRotation.Enabled = False
            cmdPlotIncRotation.Enabled = False
        End If

    End Sub

	Private Sub frmRotations_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
	End Sub
	
	Private Sub cmdIncRotation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIncRotation.Click
		Dim intRun As Short
		Dim counter As Short
		Dim icount As Short
		
		lblRotation.Text = "Incremental Rotations (rad)"
		
		' Column 0 holds locations and column k holds run k, so 3 runs need 4 columns. Row 0 is
		' the header, so 5 sections need 6 rows.
		RotationGrid.Cols = 1 + intOutNofRuns
		RotationGrid.Rows = intCsec + 1
		RotationGrid.set_TextMatrix(0, 0, "Location (ft)")
		RotationGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		For counter = 1 To intOutNofRuns
			RotationGrid.set_TextMatrix(0, counter, "Analysis " & CStr(counter))
			RotationGrid.set_ColAlignment(counter, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next counter
		
		' Guards against a zero run or section count, so the data loops never index the arrays out
		' of their 1-based range.
		If intOutNofRuns > 0 And intCsec > 0 Then
			
			For icount = 1 To intCsec
				' Sections are taken as 2 ft apart, starting at 0. Section 1 is 0 ft and section 4
				' is (4-1)*2 = 6 ft.
				RotationGrid.set_TextMatrix(icount, 0, CStr((icount - 1) * 2))
				For intRun = 1 To intOutNofRuns
					RotationGrid.set_TextMatrix(icount, intRun, CStr(sngIncRotation(intRun, icount)))
				Next intRun
			Next icount
		End If
		
	End Sub
	
	Private Sub cmdTotRotation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTotRotation.Click
		Dim intRun As Short
		Dim counter As Short
		Dim icount As Short
		
		' The same total array is shown in both modes, and only its caption changes with
		' blnBuckle.
		If blnBuckle = False Then
			lblRotation.Text = "Total Rotations (rad)"
		ElseIf blnBuckle = True Then 
			lblRotation.Text = "Rotations Prior to Buckling (rad)"
		End If
		
		RotationGrid.Cols = 1 + intOutNofRuns
		RotationGrid.Rows = intCsec + 1
		RotationGrid.set_TextMatrix(0, 0, "Location (ft)")
		RotationGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		For counter = 1 To intOutNofRuns
			RotationGrid.set_TextMatrix(0, counter, "After Aly " & CStr(counter))
			RotationGrid.set_ColAlignment(counter, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next counter
		
		If intOutNofRuns > 0 And intCsec > 0 Then
			
			For icount = 1 To intCsec
				RotationGrid.set_TextMatrix(icount, 0, CStr((icount - 1) * 2))
				For intRun = 1 To intOutNofRuns
					RotationGrid.set_TextMatrix(icount, intRun, CStr(sngTotRotation(intRun, icount)))
				Next intRun
			Next icount
		End If
		
	End Sub
	
	Private Sub cmdPlotIncRotation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotIncRotation.Click
		Dim count1 As Short
		Dim counter As Short
		
		With frmGraph1.DefInstance.MSChart1
			' Chart rows are sections and columns are runs, so each run is drawn as its own line
			' across the locations.
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine : .ColumnCount = intOutNofRuns : .RowCount = intCsec
			.Title._Text = "Incremental Rotations"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Rotation (rad)"
			
			For counter = 1 To intCsec
				' Row labels use the same 2 ft spacing as the grid, so the chart's x axis matches
				' the table's locations.
				.Row = counter : .RowLabel = CStr((counter - 1) * 2)
			Next counter
			
			For counter = 1 To intOutNofRuns
				.Column = counter : .ColumnLabel = "Run " & CStr(counter)
			Next counter
			
			' Unlike the grid, plotting needs at least two sections, since a line cannot be drawn
			' from a single point.
			If intOutNofRuns > 0 And intCsec > 1 Then
				
				For counter = 1 To intOutNofRuns
					For count1 = 1 To intCsec
						' Column and Row pick the current cell before Data is assigned, because
						' Data writes to whichever cell is current.
						.Column = counter : .Row = count1 : .Data = sngIncRotation(counter, count1)
					Next count1
				Next counter
				
			End If
			
		End With
		frmGraph1.DefInstance.Text = "Rotations"
		frmGraph1.DefInstance.ShowDialog()
        ' Runs only after the modal dialog closes, releasing the graph form once the user has
        ' finished with it.
        frmGraph1.DefInstance.Dispose()
    End Sub
	
	Private Sub cmdPlotTotRotation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTotRotation.Click
		Dim count1 As Short
		Dim counter As Short
		
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine : .ColumnCount = intOutNofRuns : .RowCount = intCsec
			If blnBuckle = False Then
				.Title._Text = "Total Rotations"
			ElseIf blnBuckle = True Then 
				.Title._Text = "Rotations Prior to Buckling"
			End If
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Rotation (rad)"
			
			For counter = 1 To intCsec
				.Row = counter : .RowLabel = CStr((counter - 1) * 2)
			Next counter
			
			For counter = 1 To intOutNofRuns
				.Column = counter : .ColumnLabel = "Run " & CStr(counter)
			Next counter
			
			If intOutNofRuns > 0 And intCsec > 1 Then
				
				For counter = 1 To intOutNofRuns
					For count1 = 1 To intCsec
						.Column = counter : .Row = count1 : .Data = sngTotRotation(counter, count1)
					Next count1
				Next counter
				
			End If
			
		End With
		frmGraph1.DefInstance.Text = "Rotations"
		frmGraph1.DefInstance.ShowDialog()
        frmGraph1.DefInstance.Dispose()
    End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		frmRotations.DefInstance.Close()
	End Sub
	
	''' <summary>
	''' Returns the single shared form, building a new one when none exists or the previous one has
	''' been disposed. This lets callers reopen the window after it closes.
	''' </summary>
	Public Shared Property DefInstance() As frmRotations
		Get
			If Not m_vb6FormDefInstance Is Nothing Then
				If m_vb6FormDefInstance.IsDisposed Then
					m_vb6FormDefInstance = Nothing
				End If
			End If
			If m_vb6FormDefInstance Is Nothing Then
				' The flag is true only while the constructor runs, marking that construction
				' comes from this property.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmRotations
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmRotations)
			' Assigning Nothing clears the instance, so the next Get creates a fresh form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
	Private Shared m_vb6FormDefInstance As frmRotations
	Private Shared m_InitializingDefInstance As Boolean
End Class

' Shows axial forces in external brace members, per analysis run, as a table or a bar chart.
' ReadExtForces is called on load, and the shared counts intOutNofRuns and intOutNofExtBrc size
' every table and chart. The force arrays sngIncExtBrcF and sngTotExtBrcF are indexed as (run,
' brace, member), and the member comes from lstMember. When blnBuckle is set, the incremental
' views are turned off and the total views are labelled pre-buckling. The form and frmGraph1 are
' reached through a lazily created shared DefInstance.
Option Strict Off
Option Explicit On
Friend Class frmExternalBrace
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Fills the member picker. Every button handler reads its member number from this list.
	''' </summary>
	Private Sub frmExternalBrace_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim intMember As Short
		
		' With no runs or no braces there is nothing to show, so the default instance is closed.
		If intOutNofRuns <= 0 Or intOutNofExtBrc <= 0 Then frmExternalBrace.DefInstance.Close()
		ReadExtForces()
		
		' Incremental forces are not offered in buckling mode. Only the total (pre-buckling) views
		' stay usable.
		If blnBuckle = True Then
			cmdTabIncFor.Enabled = False
			cmdPlotIncFor.Enabled = False
		End If
		lstMember.Items.Clear()
		
		' The list holds the fixed choices 1 to 5. These are used directly as the third index of
		' the force arrays.
		For intMember = 1 To 5
			lstMember.Items.Add(CStr(intMember))
		Next 
		
	End Sub
	
	Private Sub frmExternalBrace_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
	End Sub
	
	
	''' <summary>
	''' Fills the grid with incremental forces for the selected member: one row per brace and one
	''' column per run.
	''' </summary>
	Private Sub cmdTabIncFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabIncFor.Click
		Dim intRun As Short
		Dim intIndex As Short
		Dim intMember As Short
		
		' An empty or non-numeric selection leaves the grid unchanged, and so does member 0.
		If IsNumeric(lstMember.Text) = False Then Exit Sub
		intMember = CShort(lstMember.Text)
		If intMember = 0 Then Exit Sub
		
		lblExtBrc.Text = "Incremental Forces in Member " & CStr(intMember) & " (kips)"
		' Columns 0 to 2 hold the brace number, type and location, and column 3 is a blank spacer.
		' Run r goes in column 3 + r, so 3 runs give 7 columns, with the runs in columns 4 to 6.
		' Row 0 is the header, so braces fill rows 1 to N.
		ExtForGrid.Cols = 4 + intOutNofRuns
		ExtForGrid.Rows = intOutNofExtBrc + 1
		ExtForGrid.set_TextMatrix(0, 0, "Brace #")
		ExtForGrid.set_TextMatrix(0, 1, "Type")
		ExtForGrid.set_TextMatrix(0, 2, "Loc (ft)")
		ExtForGrid.set_TextMatrix(0, 3, " ")
		ExtForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		For intRun = 1 To intOutNofRuns
			ExtForGrid.set_TextMatrix(0, 3 + intRun, "Analysis " & CStr(intRun))
			ExtForGrid.set_ColAlignment(3 + intRun, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next 
		
		' Brace index i is both the grid row and the 1-based index into the brace type and
		' location arrays.
		For intIndex = 1 To intOutNofExtBrc
			ExtForGrid.set_TextMatrix(intIndex, 0, CStr(intIndex))
			ExtForGrid.set_TextMatrix(intIndex, 1, CStr(intOutTypeExtBrc(intIndex)))
			ExtForGrid.set_TextMatrix(intIndex, 2, CStr(dblOutLocExtBrc(intIndex)))
			ExtForGrid.set_TextMatrix(intIndex, 3, " ")
			For intRun = 1 To intOutNofRuns
				ExtForGrid.set_TextMatrix(intIndex, 3 + intRun, CStr(sngIncExtBrcF(intRun, intIndex, intMember)))
			Next 
		Next 
		
	End Sub
	
	''' <summary>
	''' Same layout as the incremental table, but filled from sngTotExtBrcF.
	''' </summary>
	Private Sub cmdTabTotFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTabTotFor.Click
		Dim intRun As Short
		Dim intIndex As Short
		Dim intMember As Short
		
		If IsNumeric(lstMember.Text) = False Then Exit Sub
		intMember = CShort(lstMember.Text)
		If intMember = 0 Then Exit Sub
		
		' Only the heading depends on the buckling flag. The data source is the same in both
		' cases.
		If blnBuckle = False Then
			lblExtBrc.Text = "Total Forces in Member " & CStr(intMember) & " (kips)"
			
		ElseIf blnBuckle = True Then 
			lblExtBrc.Text = "Pre-Buckling Forces in Member " & CStr(intMember) & " (kips)"
		End If
		
		ExtForGrid.Cols = 4 + intOutNofRuns
		ExtForGrid.Rows = intOutNofExtBrc + 1
		ExtForGrid.set_TextMatrix(0, 0, "Brace #")
		ExtForGrid.set_TextMatrix(0, 1, "Type")
		ExtForGrid.set_TextMatrix(0, 2, "Loc (ft)")
		ExtForGrid.set_TextMatrix(0, 3, " ")
		ExtForGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		ExtForGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		For intRun = 1 To intOutNofRuns
			ExtForGrid.set_TextMatrix(0, 3 + intRun, "Analysis " & CStr(intRun))
			ExtForGrid.set_ColAlignment(3 + intRun, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		Next 
		
		For intIndex = 1 To intOutNofExtBrc
			ExtForGrid.set_TextMatrix(intIndex, 0, CStr(intIndex))
			ExtForGrid.set_TextMatrix(intIndex, 1, CStr(intOutTypeExtBrc(intIndex)))
			ExtForGrid.set_TextMatrix(intIndex, 2, CStr(dblOutLocExtBrc(intIndex)))
			ExtForGrid.set_TextMatrix(intIndex, 3, " ")
			For intRun = 1 To intOutNofRuns
				ExtForGrid.set_TextMatrix(intIndex, 3 + intRun, CStr(sngTotExtBrcF(intRun, intIndex, intMember)))
			Next 
		Next 
		
	End Sub
	
	''' <summary>
	''' Plots incremental forces for the selected member as a 2D bar chart on the shared frmGraph1
	''' instance.
	''' </summary>
	Private Sub cmdPlotIncFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotIncFor.Click
		Dim intRun As Short
		Dim intIndex As Short
		Dim intMember As Short
		
		If IsNumeric(lstMember.Text) = False Then Exit Sub
		intMember = CShort(lstMember.Text)
		If intMember = 0 Then Exit Sub
		
		
		' Chart rows are braces and chart columns are runs. Each run is therefore a bar series
		' grouped by brace number.
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
			.ColumnCount = intOutNofRuns
			.RowCount = intOutNofExtBrc
			.Title._Text = "Incremental External Brace Forces in Member " & CStr(intMember)
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Brace Number"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"
			
			' Setting Row, or Column below, selects the cell or series that the following label or
			' Data assignment applies to. The selection must come first.
			For intIndex = 1 To intOutNofExtBrc
				.Row = intIndex
				.RowLabel = CStr(intIndex)
			Next intIndex
			
			For intRun = 1 To intOutNofRuns
				.Column = intRun
				.ColumnLabel = "Run " & CStr(intRun)
			Next intRun
			
			For intRun = 1 To intOutNofRuns
				For intIndex = 1 To intOutNofExtBrc
					.Column = intRun
					.Row = intIndex
					' The value is stored as text; for 2 runs and 4 braces, 8 cells are written.
					.Data = CStr(sngIncExtBrcF(intRun, intIndex, intMember))
				Next intIndex
			Next intRun
		End With
		
		frmGraph1.DefInstance.Text = "Axial Forces In External Brace Members"
		' The chart is shown modally and then disposed. The next DefInstance access sees
		' IsDisposed and builds a fresh frmGraph1.
		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()
		
	End Sub
	
	''' <summary>
	''' Plots total forces, or pre-buckling forces in buckling mode, with the same chart layout as
	''' the incremental plot.
	''' </summary>
	Private Sub cmdPlotTotFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTotFor.Click
		Dim intRun As Short
		Dim intIndex As Short
		Dim intMember As Short
		
		If IsNumeric(lstMember.Text) = False Then Exit Sub
		intMember = CShort(lstMember.Text)
		If intMember = 0 Then Exit Sub
		
		With frmGraph1.DefInstance.MSChart1
			.chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
			.ColumnCount = intOutNofRuns
			.RowCount = intOutNofExtBrc
			
			' Only the title changes with the buckling flag.
			If blnBuckle = False Then
				.Title._Text = "Total External Brace Forces in Member " & CStr(intMember)
				
			ElseIf blnBuckle = True Then 
				.Title._Text = "Pre-Buckling External Brace Forces in Member " & CStr(intMember)
			End If
			
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Brace Number"
			.Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"
			
			For intIndex = 1 To intOutNofExtBrc
				.Row = intIndex
				.RowLabel = CStr(intIndex)
			Next intIndex
			
			For intRun = 1 To intOutNofRuns
				.Column = intRun
				.ColumnLabel = "Run " & CStr(intRun)
			Next intRun
			
			For intRun = 1 To intOutNofRuns
				For intIndex = 1 To intOutNofExtBrc
					.Column = intRun
					.Row = intIndex
					.Data = CStr(sngTotExtBrcF(intRun, intIndex, intMember))
				Next intIndex
			Next intRun
			
		End With
		
		frmGraph1.DefInstance.Text = "Axial Forces In External Brace Members"
		frmGraph1.DefInstance.ShowDialog()
		frmGraph1.DefInstance.Dispose()
		
	End Sub
	
	''' <summary>
	''' Closes the default instance, which is the one the other forms open through DefInstance.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		frmExternalBrace.DefInstance.Close()
	End Sub
	
    ''' <summary>
    ''' Default instance shared by all callers of DefInstance. It is created on demand.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmExternalBrace
    ''' <summary>
    ''' Set only while the DefInstance getter is constructing the form, so the constructor knows to
    ''' register itself.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    Public Sub New()
        MyBase.New()
        ' Only the first instance can become the default. Later constructions leave it as it is.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Outside the getter, an instance becomes the default only if this form's type
                ' declares the program entry point. Any exception from that lookup is ignored.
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
    Public Shared Property DefInstance() As frmExternalBrace
        Get
            ' A missing or disposed default is replaced. Closing and disposing a form therefore
            ' makes the next access create a new one.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised around the constructor call so that the new instance assigns
                ' itself as the default.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmExternalBrace()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmExternalBrace)
            m_vb6FormDefInstance = Value
        End Set
    End Property
End Class

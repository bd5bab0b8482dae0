' Shows deflection results from the analysis runs, either in a grid on this form or as a line
' chart on the graph form frmGraph1. On load it closes the default instance when there are no runs
' or at most one section, then calls ReadDeflections, and disables the incremental buttons when
' blnBuckle is set. Every grid and chart handler reads the shared counts intOutNofRuns and intCsec
' and the arrays sngIncDeflect and sngTotDeflect, which are indexed by run first and then by
' section, both starting at 1. A shared default instance lets other code reach the form without
' holding a reference to it.
Option Strict Off
Option Explicit On
Friend Class frmDeflections
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		' An instance becomes the default only when none is stored. That happens either because
		' DefInstance is creating it, or because this form's type declares the assembly entry
		' point. Any failure in the reflection check is swallowed.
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

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmDeflections
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' The getter builds a new form whenever the stored one is missing or disposed, so access after
	''' closing yields a fresh form.
	''' </summary>
	Public Shared Property DefInstance() As frmDeflections
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' The flag must be set before New so that the constructor stores itself. It is
				' cleared afterwards so that later instances do not replace the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmDeflections
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmDeflections)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    'Deflection Data

    Private Sub frmDeflections_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Or evaluates both tests. The close is not followed by an exit, so ReadDeflections below
        ' still runs.
        If intOutNofRuns <= 0 Or intCsec <= 1 Then DefInstance.Close()

        ReadDeflections()

        ' In the buckling case the labels only describe deflections prior to buckling, and the
        ' incremental grid and plot buttons are turned off.
        If blnBuckle = True Then

            Me.cmdIncDeflect.Enabled = False

            Me.cmdPlotIncDeflect.Enabled = False

        End If

    End Sub

    Private Sub frmDeflections_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

        'Any code to be executed at unload should be placed here.

    End Sub

    Private Sub cmdIncDeflect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIncDeflect.Click

        Dim intRow As Short
        Dim intCol As Short

        lblDeflect.Text = "Incremental Deflections (in)"
        ' The grid has one header row and one header column, so each size is the count plus one.
        ' For example, 3 runs and 10 sections give 4 columns and 11 rows.
        DeflectionGrid.Cols = intOutNofRuns + 1
        DeflectionGrid.Rows = intCsec + 1
        DeflectionGrid.set_TextMatrix(0, 0, "Location (ft)")
        DeflectionGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

        For intCol = 1 To intOutNofRuns
            DeflectionGrid.set_TextMatrix(0, intCol, "Analysis " & CStr(intCol))
            DeflectionGrid.set_ColAlignment(intCol, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        Next

        For intRow = 1 To intCsec
            ' Locations are 2 ft apart starting at 0, so row 1 shows 0 and row 3 shows 4.
            DeflectionGrid.set_TextMatrix(intRow, 0, CStr((intRow - 1) * 2))
            For intCol = 1 To intOutNofRuns
                ' The array is indexed as (run, section), the transpose of the grid's (row,
                ' column) order.
                DeflectionGrid.set_TextMatrix(intRow, intCol, CStr(sngIncDeflect(intCol, intRow)))
            Next
        Next

    End Sub

    Private Sub cmdTotDeflect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTotDeflect.Click

        Dim intRow As Short
        Dim intCol As Short

        ' The same total array is labelled differently depending on whether buckling was flagged.
        If Not blnBuckle Then lblDeflect.Text = "Total Deflections (in)"
        If blnBuckle Then lblDeflect.Text = "Deflections Prior to Buckling (in)"

        DeflectionGrid.Cols = intOutNofRuns + 1
        DeflectionGrid.Rows = intCsec + 1
        DeflectionGrid.set_TextMatrix(0, 0, "Location (ft)")
        DeflectionGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

        For intCol = 1 To intOutNofRuns
            DeflectionGrid.set_TextMatrix(0, intCol, "After Aly " & CStr(intCol))
            DeflectionGrid.set_ColAlignment(intCol, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        Next

        For intRow = 1 To intCsec
            DeflectionGrid.set_TextMatrix(intRow, 0, CStr((intRow - 1) * 2))
            For intCol = 1 To intOutNofRuns
                DeflectionGrid.set_TextMatrix(intRow, intCol, CStr(sngTotDeflect(intCol, intRow)))
            Next
        Next

    End Sub

    Private Sub cmdPlotIncDeflect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotIncDeflect.Click

        Dim intRun, intLoc, intRow As Short

        ' Each chart column is one run's series and each chart row is one location, matching the
        ' grid layout.
        With frmGraph1.DefInstance.MSChart1

            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            .ColumnCount = intOutNofRuns
            .RowCount = intCsec
            .Title.Text = "Incremental Deflections"
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Deflection (in)"

            For intRun = 1 To intOutNofRuns
                .Column = intRun
                .ColumnLabel = "Run " & CStr(intRun)
            Next

            For intLoc = 1 To intCsec
                .Row = intLoc
                .RowLabel = CStr((intLoc - 1) * 2)
            Next

            ' Column and Row choose the data point that Data writes to, so both are set on every
            ' pass before the value is assigned.
            For intRun = 1 To intOutNofRuns
                For intRow = 1 To intCsec
                    .Column = intRun
                    .Row = intRow
                    .Data = CStr(sngIncDeflect(intRun, intRow))
                Next
            Next

        End With

        frmGraph1.DefInstance.Text = "Deflections"
        ' ShowDialog blocks until the graph is closed. Dispose then releases that chart form.
        frmGraph1.DefInstance.ShowDialog()
        frmGraph1.DefInstance.Dispose()

    End Sub

    Private Sub cmdPlotTotDeflect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTotDeflect.Click

        Dim intRun, intLoc, intRow As Short

        With frmGraph1.DefInstance.MSChart1

            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
            .ColumnCount = intOutNofRuns
            .RowCount = intCsec
            ' The title follows the same buckling rule as the grid label.
            If Not blnBuckle Then .Title.Text = "Total Deflections"
            If blnBuckle Then .Title.Text = "Deflections Prior to Buckling"
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Location (ft)"
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Deflection (in)"

            For intRun = 1 To intOutNofRuns
                .Column = intRun
                .ColumnLabel = "Run " & CStr(intRun)
            Next

            For intLoc = 1 To intCsec
                .Row = intLoc
                .RowLabel = CStr((intLoc - 1) * 2)
            Next

            For intRun = 1 To intOutNofRuns
                For intRow = 1 To intCsec
                    .Column = intRun
                    .Row = intRow
                    .Data = CStr(sngTotDeflect(intRun, intRow))
                Next
            Next

        End With

        frmGraph1.DefInstance.Text = "Deflections"
        frmGraph1.DefInstance.ShowDialog()
        frmGraph1.DefInstance.Dispose()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' This closes the stored default instance, which is the form in use when it was opened
        ' through DefInstance.
        DefInstance.Close()

    End Sub
End Class

Option Strict Off
Option Explicit On
Partial Friend Class frmTopLateral
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sets the shared default instance only while it is still unset. It is set when DefInstance is
    ''' building the form, or when this form's type declares the assembly entry point. Any exception
    ''' from that entry-point check is swallowed, and the form then stays a plain instance.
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
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmTopLateral
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmTopLateral
        Get
            ' A disposed default instance is replaced by a new form, so values set on the old one
            ' do not carry over.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised only around the constructor call, so the new form registers
                ' itself as the default instance and other instances created elsewhere do not.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmTopLateral()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmTopLateral)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' This closes the default instance, which is Me only when this form was created through
        ' DefInstance or as the start-up form.
        DefInstance.Close()
    End Sub
    Private Sub cmdIncForces_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIncForces.Click
        Dim a As Short
        Dim b As Short
        Me.lblTopLtrFor.Text = "Incremental Forces (kips)"
        ' There are four fixed columns (brace number, type, start, end), a blank spacer at column
        ' 4, then one column per run. For example, 3 runs gives 8 columns, with runs in columns 5
        ' to 7. Row 0 is the header, and brace a is on row a.
        frmTopLateral.DefInstance.TplForGrid.Cols = 5 + intOutNofRuns
        frmTopLateral.DefInstance.TplForGrid.Rows = intOutNofTplBrc + 1
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 0) = "Brace #"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 1) = "Type"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 2) = "Start (ft)"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 3) = "End (ft)"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 4) = " "
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        ' Counters are Short, so the run and brace counts must stay within the Short range. A
        ' count of zero or less skips the loop.
        For a = 1 To intOutNofRuns
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 4 + a) = "Analysis " & CStr(a)
            'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            frmTopLateral.DefInstance.TplForGrid.ColAlignment(4 + a) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Next a
        For a = 1 To intOutNofTplBrc
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 0) = CStr(a)
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 1) = CStr(intOutTypeTplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 2) = CStr(dblOutLoc1TplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 3) = CStr(dblOutLoc2TplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 4) = " "
            For b = 1 To intOutNofRuns
                ' The force array is indexed (run, brace), while the grid is (brace row, run
                ' column), so the indices swap here. Run b lands in column 4 + b.
                frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 4 + b) = CStr(sngIncTplFor(b, a))
            Next b
        Next a
    End Sub
    Private Sub cmdPlotIncFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotIncFor.Click
        Dim a As Short
        Dim b As Short
        ' The chart lives on frmGraph1's default instance, so these settings apply to whatever
        ' state that instance already holds.
        With frmGraph1.DefInstance.MSChart1
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
            ' The counts are set before Row and Column are assigned, because the chart's current
            ' row and column must lie within them. Chart rows are braces and columns are runs,
            ' both starting at 1.
            .ColumnCount = intOutNofRuns
            .RowCount = intOutNofTplBrc
            'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Title.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            .Title.Text = "Incremental Axial Forces In Top Lateral Members"
            'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Plot.Axis().AxisTitle.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Member Number"
            'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Plot.Axis().AxisTitle.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"
            For a = 1 To intOutNofTplBrc
                .Row = a
                .RowLabel = CStr(a)
            Next a
            For a = 1 To intOutNofRuns
                .Column = a
                .ColumnLabel = "Run " & CStr(a)
            Next a

            ' Each value is written by first selecting its column and row, because Data applies to
            ' the currently selected cell.
            For a = 1 To intOutNofRuns
                For b = 1 To intOutNofTplBrc
                    .Column = a
                    .Row = b
                    'UPGRADE_WARNING: Couldn't resolve default property of object sngIncTplFor(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
                    .Data = CStr(sngIncTplFor(a, b))
                Next b
            Next a
        End With
        frmGraph1.DefInstance.Text = "Axial Forces In Top Lateral Members"
        frmGraph1.DefInstance.ShowDialog()
        ' ShowDialog does not dispose the form when it closes, so it is disposed here once the
        ' dialog returns.
        frmGraph1.DefInstance.Dispose()
    End Sub
    Private Sub cmdPlotTotFor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotTotFor.Click
        Dim a As Short
        Dim b As Short
        With frmGraph1.DefInstance.MSChart1
            .chartType = MSChart20Lib.VtChChartType.VtChChartType2dBar
            .ColumnCount = intOutNofRuns
            .RowCount = intOutNofTplBrc
            ' With buckling, these totals are the forces before buckling, and the title says so.
            ' The two branches cover every case of blnBuckle.
            If Not blnBuckle Then
                'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Title.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
                .Title.Text = "Total Axial Forces In Top Lateral Members"
            ElseIf blnBuckle Then
                'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Title.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
                .Title.Text = "Pre-Buckling Axial Forces In Top Lateral Members"
            End If
            'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Plot.Axis().AxisTitle.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text = "Member Number"
            'UPGRADE_WARNING: Couldn't resolve default property of object MSChart1.Plot.Axis().AxisTitle.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text = "Axial Force (kips)"
            For a = 1 To intOutNofTplBrc
                .Row = a
                .RowLabel = CStr(a)
            Next a
            For a = 1 To intOutNofRuns
                .Column = a
                .ColumnLabel = "Run " & CStr(a)
            Next a

            For a = 1 To intOutNofRuns
                For b = 1 To intOutNofTplBrc
                    .Column = a
                    .Row = b
                    'UPGRADE_WARNING: Couldn't resolve default property of object sngTotTplFor(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
                    .Data = CStr(sngTotTplFor(a, b))
                Next b
            Next a
        End With
        frmGraph1.DefInstance.Text = "Axial Forces In Top Lateral Members"
        frmGraph1.DefInstance.ShowDialog()
        frmGraph1.DefInstance.Dispose()
    End Sub
    Private Sub cmdTotForces_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTotForces.Click
        ' The label wording follows the same buckling rule as the plotted title.
        If Not blnBuckle Then
            Me.lblTopLtrFor.Text = "Total Forces (kips)"
        ElseIf blnBuckle Then
            Me.lblTopLtrFor.Text = "Pre-Buckling Forces (kips)"
        End If
        ' The layout is the same as the incremental table: 5 fixed columns plus one per run, and a
        ' header row plus one row per brace.
        frmTopLateral.DefInstance.TplForGrid.Cols = 5 + intOutNofRuns
        frmTopLateral.DefInstance.TplForGrid.Rows = intOutNofTplBrc + 1
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 0) = "Brace #"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 1) = "Type"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 2) = "Start (ft)"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 3) = "End (ft)"
        frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 4) = " "
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(2) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(3) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
        frmTopLateral.DefInstance.TplForGrid.ColAlignment(4) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Dim a As Short
        Dim b As Short
        For a = 1 To intOutNofRuns
            ' Each run column holds the accumulated total after that analysis, not that run's
            ' increment.
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(0, 4 + a) = "After Aly " & CStr(a)
            'UPGRADE_WARNING: Couldn't resolve default property of object TplForGrid.ColAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6DA8A4FF-87A2-40BE-A4BA-4CA85EE8372F"'
            frmTopLateral.DefInstance.TplForGrid.ColAlignment(4 + a) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Next a
        For a = 1 To intOutNofTplBrc
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 0) = CStr(a)
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 1) = CStr(intOutTypeTplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 2) = CStr(dblOutLoc1TplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 3) = CStr(dblOutLoc2TplBrc(a))
            frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 4) = " "
            For b = 1 To intOutNofRuns
                ' sngTotTplFor is also indexed (run, brace) and is transposed into the grid in the
                ' same way.
                frmTopLateral.DefInstance.TplForGrid.TextMatrix(a, 4 + b) = CStr(sngTotTplFor(b, a))
            Next b
        Next a
    End Sub
    Private Sub frmTopLateral_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

    End Sub
    Private Sub frmTopLateral_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' With no runs, or intCsec at 1 or less, there is nothing to tabulate, so the window is
        ' closed. "Or" evaluates both tests.
        If intOutNofRuns <= 0 Or intCsec <= 1 Then
            frmTopLateral.DefInstance.Close()
            Exit Sub
        End If
        ' Load runs before the form is shown, so this call happens before any tabulate or plot
        ' button can be clicked.
        ReadTplForces()
        ' When buckling occurs, only the pre-buckling totals are offered. Both incremental buttons
        ' are disabled.
        If blnBuckle Then
            Me.cmdIncForces.Enabled = False
            Me.cmdPlotIncFor.Enabled = False
        End If
    End Sub
End Class

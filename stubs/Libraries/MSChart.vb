' Stand-in for the MSChart ActiveX control (AxMSChart20Lib / MSChart20Lib), which can't be had
' here. A plain chart control that draws a 2-D line or bar chart of ColumnCount series of
' RowCount points, with its title, axis titles, legend (ColumnLabel) and x labels (RowLabel).
Imports System.ComponentModel

Namespace MSChart20Lib
    ''' <summary>
    ''' Only the 2-D bar and 2-D line types are defined here, unlike MSChart, which has many more.
    ''' OnPaint draws any type other than bar as lines.
    ''' </summary>
    Public Enum VtChChartType
        VtChChartType2dBar = 1
        VtChChartType2dLine = 3
    End Enum

    ''' <summary>
    ''' Only the x and y axes exist. MSChart's second y axis and z axis ids are not defined, and
    ''' Axis would index past this stub's two-element array for them.
    ''' </summary>
    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
    End Enum
End Namespace

Namespace AxMSChart20Lib

    Public Class ChartText
        Private ReadOnly Owner As Control
        Private mText As String = ""
        Friend Sub New(ByVal chart As Control)
            Owner = chart
        End Sub
        Public Property Text As String
            Get
                Return mText
            End Get
            Set(ByVal Value As String)
                mText = If(Value, "")
                Owner.Invalidate()
            End Set
        End Property
        Public Property _Text As String
            Get
                Return Text
            End Get
            Set(ByVal Value As String)
                Text = Value
            End Set
        End Property
    End Class

    Public Class ChartAxis
        Public ReadOnly AxisTitle As ChartText
        Friend Sub New(ByVal chart As Control)
            AxisTitle = New ChartText(chart)
        End Sub
    End Class

    Public Class ChartPlot
        Private ReadOnly Axes() As ChartAxis
        Friend Sub New(ByVal chart As Control)
            Axes = New ChartAxis() {New ChartAxis(chart), New ChartAxis(chart)}
        End Sub
        Public ReadOnly Property Axis(ByVal AxisId As MSChart20Lib.VtChAxisId) As ChartAxis
            Get
                Return Axes(AxisId)
            End Get
        End Property
    End Class

    Public Class AxMSChart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly SeriesColors() As Color = {Color.Blue, Color.Red, Color.Green, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta}

        Public ReadOnly Title As ChartText
        Public ReadOnly Plot As ChartPlot
        Private mChartType As MSChart20Lib.VtChChartType = MSChart20Lib.VtChChartType.VtChChartType2dLine
        Private Values(0, 0) As Double
        Private ColumnLabels() As String = {""}
        Private RowLabels() As String = {""}

        Public Sub New()
            Title = New ChartText(Me)
            Plot = New ChartPlot(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            ColumnCount = 1
            RowCount = 1
        End Sub

        ''' <summary>
        ''' OcxState and DataSource are only stored and the chart never reads them. The real control
        ''' loads its designer settings from OcxState and can take its data from DataSource.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property DataSource As Object
        ''' <summary>The current series (1 to ColumnCount) and point (1 to RowCount).</summary>
        Public Property Column As Short = 1
        Public Property Row As Short = 1

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property chartType As MSChart20Lib.VtChChartType
            Get
                Return mChartType
            End Get
            Set(ByVal Value As MSChart20Lib.VtChChartType)
                mChartType = Value
                Invalidate()
            End Set
        End Property

        Public Property ColumnCount As Short
            Get
                Return CShort(ColumnLabels.Length)
            End Get
            Set(ByVal Value As Short)
                ' ReDim without Preserve clears every value and resets the series labels to C1,
                ' C2, and so on. Set ColumnCount and RowCount before filling Data and labels, or
                ' the entries already given are lost.
                ReDim Values(Value - 1, RowLabels.Length - 1)
                ColumnLabels = Labels(Value, "C")
                Invalidate()
            End Set
        End Property

        Public Property RowCount As Short
            Get
                Return CShort(RowLabels.Length)
            End Get
            Set(ByVal Value As Short)
                ReDim Values(ColumnLabels.Length - 1, Value - 1)
                RowLabels = Labels(Value, "R")
                Invalidate()
            End Set
        End Property

        Public Property ColumnLabel As String
            Get
                Return ColumnLabels(Column - 1)
            End Get
            Set(ByVal Value As String)
                ColumnLabels(Column - 1) = Value
                Invalidate()
            End Set
        End Property

        Public Property RowLabel As String
            Get
                Return RowLabels(Row - 1)
            End Get
            Set(ByVal Value As String)
                RowLabels(Row - 1) = Value
                Invalidate()
            End Set
        End Property

        ''' <summary>The value of the current point of the current series: a number or its text.</summary>
        Public Property Data As Object
            Get
                Return Values(Column - 1, Row - 1)
            End Get
            Set(ByVal Value As Object)
                ' CDbl throws on text that is not a number.
                Values(Column - 1, Row - 1) = CDbl(Value)
                Invalidate()
            End Set
        End Property

        Private Shared Function Labels(ByVal count As Integer, ByVal prefix As String) As String()
            Dim names(count - 1) As String
            For i As Integer = 0 To count - 1
                names(i) = prefix & CStr(i + 1)
            Next
            Return names
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim nCols As Integer = ColumnLabels.Length
            Dim nRows As Integer = RowLabels.Length
            Dim lo As Double = 0
            Dim hi As Double = 0
            For c As Integer = 0 To nCols - 1
                For r As Integer = 0 To nRows - 1
                    lo = Math.Min(lo, Values(c, r))
                    hi = Math.Max(hi, Values(c, r))
                Next
            Next
            If hi = lo Then hi = lo + 1

            Dim titleFont As New Font(Font.FontFamily, Font.Size + 3, FontStyle.Bold)
            Dim area As New Rectangle(70, 40, Math.Max(10, Width - 200), Math.Max(10, Height - 110))
            TextRenderer.DrawText(g, Title.Text, titleFont, New Rectangle(0, 5, Width, 30), ForeColor, TextFormatFlags.HorizontalCenter)
            g.DrawRectangle(Pens.Black, area)

            ' y axis: the range, its zero line and the title
            Dim yOf = Function(v As Double) CSng(area.Bottom - (v - lo) / (hi - lo) * area.Height)
            g.DrawLine(Pens.Gray, area.Left, yOf(0), area.Right, yOf(0))
            For k As Integer = 0 To 4
                Dim v As Double = lo + (hi - lo) * k / 4
                TextRenderer.DrawText(g, v.ToString("G4"), Font, New Rectangle(0, CInt(yOf(v)) - 8, area.Left - 4, 16), ForeColor, TextFormatFlags.Right)
            Next
            TextRenderer.DrawText(g, Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text, Font, New Rectangle(0, 20, 300, 18), ForeColor, TextFormatFlags.Left)

            ' x axis: a label under each point (thinned out when crowded) and the title
            Dim slot As Single = CSng(area.Width / nRows)
            Dim stepLabel As Integer = Math.Max(1, CInt(Math.Ceiling(nRows * 40 / area.Width)))
            For r As Integer = 0 To nRows - 1 Step stepLabel
                TextRenderer.DrawText(g, RowLabels(r), Font, New Rectangle(CInt(area.Left + slot * r), area.Bottom + 2, CInt(Math.Max(slot * stepLabel, 20)), 16), ForeColor, TextFormatFlags.Left)
            Next
            TextRenderer.DrawText(g, Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text, Font, New Rectangle(area.Left, area.Bottom + 22, area.Width, 18), ForeColor, TextFormatFlags.HorizontalCenter)

            ' the series, and the legend at the right
            For c As Integer = 0 To nCols - 1
                Dim seriesColor As Color = SeriesColors(c Mod SeriesColors.Length)
                Using pen As New Pen(seriesColor, 2), brush As New SolidBrush(seriesColor)
                    For r As Integer = 0 To nRows - 1
                        If mChartType = MSChart20Lib.VtChChartType.VtChChartType2dBar Then
                            Dim barWidth As Single = slot * 0.8F / nCols
                            Dim x As Single = area.Left + slot * r + slot * 0.1F + barWidth * c
                            Dim y1 As Single = yOf(Math.Max(Values(c, r), 0))
                            Dim y2 As Single = yOf(Math.Min(Values(c, r), 0))
                            g.FillRectangle(brush, x, y1, barWidth, Math.Max(1, y2 - y1))
                        ElseIf r > 0 Then
                            g.DrawLine(pen, area.Left + slot * (r - 0.5F), yOf(Values(c, r - 1)), area.Left + slot * (r + 0.5F), yOf(Values(c, r)))
                        End If
                    Next
                    g.FillRectangle(brush, area.Right + 10, area.Top + 20 * c + 4, 12, 8)
                End Using
                TextRenderer.DrawText(g, ColumnLabels(c), Font, New Point(area.Right + 26, area.Top + 20 * c), ForeColor)
            Next
            titleFont.Dispose()
        End Sub
    End Class
End Namespace

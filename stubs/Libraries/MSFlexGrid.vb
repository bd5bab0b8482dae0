' Stand-in for the MSFlexGrid ActiveX control (AxMSFlexGridLib / MSFlexGridLib), which can't be
' had here. A plain grid control: a text matrix of Rows x Cols cells, drawn with the fixed header
' cells shaded; a click makes a cell current and raises EnterCell, the scroll bar raises Scroll.
' Widths, heights and cell positions are in twips, as the forms expect.
Imports System.ComponentModel

Namespace MSFlexGridLib
    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum
End Namespace

Namespace AxMSFlexGridLib

    ''' <summary>The cells of a grid, as grid.TextMatrix(r, c).</summary>
    Public Class TextMatrixCells
        Private ReadOnly Grid As AxMSFlexGrid
        Friend Sub New(ByVal owner As AxMSFlexGrid)
            Grid = owner
        End Sub
        Default Public Property Item(ByVal Row As Integer, ByVal Col As Integer) As String
            Get
                Return Grid.get_TextMatrix(Row, Col)
            End Get
            Set(ByVal Value As String)
                Grid.set_TextMatrix(Row, Col, Value)
            End Set
        End Property
    End Class

    ''' <summary>The column alignments of a grid, as grid.ColAlignment(c).</summary>
    Public Class ColAlignmentSettings
        Private ReadOnly Grid As AxMSFlexGrid
        Friend Sub New(ByVal owner As AxMSFlexGrid)
            Grid = owner
        End Sub
        Default Public Property Item(ByVal Col As Integer) As Short
            Get
                Return Grid.get_ColAlignment(Col)
            End Get
            Set(ByVal Value As Short)
                Grid.set_ColAlignment(Col, Value)
            End Set
        End Property
    End Class

    Public Class AxMSFlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private Const DefaultColWidth As Integer = 960
        Private Const RowHeight As Integer = 240

        Public ReadOnly TextMatrix As TextMatrixCells
        Public ReadOnly ColAlignment As ColAlignmentSettings
        Public Event EnterCell As EventHandler
        Public Event Scroll As EventHandler

        Private Cells As New List(Of List(Of String))
        Private ColWidths As New List(Of Integer)
        Private ColAligns As New List(Of Short)
        Private mCols As Integer
        Private mFixedRows As Integer = 1
        Private mFixedCols As Integer = 1
        Private mRow As Integer = 1
        Private mCol As Integer = 1
        Private TopRow As Integer
        Private ReadOnly ScrollBar As New VScrollBar
        Private LeftCol As Integer
        Private ReadOnly ColScrollBar As New HScrollBar

        Public Sub New()
            TextMatrix = New TextMatrixCells(Me)
            ColAlignment = New ColAlignmentSettings(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
            ScrollBar.Dock = DockStyle.Right
            ScrollBar.Visible = False
            AddHandler ScrollBar.Scroll, AddressOf ScrollBar_Scroll
            Controls.Add(ScrollBar)
            ColScrollBar.Dock = DockStyle.Bottom
            ColScrollBar.Visible = False
            AddHandler ColScrollBar.Scroll, AddressOf ColScrollBar_Scroll
            Controls.Add(ColScrollBar)
            Cols = 2
            Rows = 2
        End Sub

        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Rows As Integer
            Get
                Return Cells.Count
            End Get
            Set(ByVal Value As Integer)
                While Cells.Count > Value
                    Cells.RemoveAt(Cells.Count - 1)
                End While
                While Cells.Count < Value
                    Cells.Add(NewRow())
                End While
                If mRow >= Value Then mRow = Math.Max(0, Value - 1)
                Changed()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal Value As Integer)
                mCols = Value
                For Each cellRow As List(Of String) In Cells
                    Fit(cellRow, Value, "")
                Next
                Fit(ColWidths, Value, DefaultColWidth)
                Fit(ColAligns, Value, CShort(MSFlexGridLib.AlignmentSettings.flexAlignGeneral))
                If mCol >= Value Then mCol = Math.Max(0, Value - 1)
                Changed()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixedRows
            End Get
            Set(ByVal Value As Integer)
                mFixedRows = Value
                Changed()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixedCols
            End Get
            Set(ByVal Value As Integer)
                mFixedCols = Value
                Changed()
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal Value As Integer)
                ' Any value is stored without a range check, whereas the real control raises a
                ' run-time error for a Row outside 0 to Rows - 1.
                mRow = Value
                Invalidate()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal Value As Integer)
                ' Any value is stored without a range check, whereas the real control raises a
                ' run-time error for a Col outside 0 to Cols - 1.
                mCol = Value
                Invalidate()
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return get_TextMatrix(mRow, mCol)
            End Get
            Set(ByVal Value As String)
                set_TextMatrix(mRow, mCol, Value)
            End Set
        End Property

        Public Function get_TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
            Return Cells(Row)(Col)
        End Function

        Public Sub set_TextMatrix(ByVal Row As Integer, ByVal Col As Integer, ByVal Value As String)
            Cells(Row)(Col) = If(Value, "")
            Invalidate()
        End Sub

        Public Function get_ColAlignment(ByVal Col As Integer) As Short
            Return ColAligns(Col)
        End Function

        Public Sub set_ColAlignment(ByVal Col As Integer, ByVal Value As Short)
            ColAligns(Col) = Value
            Invalidate()
        End Sub

        Public Sub set_ColWidth(ByVal Col As Integer, ByVal Value As Integer)
            ColWidths(Col) = Value
            Changed()
        End Sub

        ''' <summary>Adds a row of tab-separated cells at the end, or before row Index.</summary>
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            Dim cellRow As List(Of String) = NewRow()
            Dim parts() As String = If(Item, "").Split(ControlChars.Tab)
            For c As Integer = 0 To Math.Min(parts.Length, mCols) - 1
                cellRow(c) = parts(c)
            Next
            If Index Is Nothing Then
                Cells.Add(cellRow)
            Else
                Cells.Insert(CInt(Index), cellRow)
            End If
            Changed()
        End Sub

        Public Sub RemoveItem(ByVal Index As Integer)
            ' This stub removes any row, including fixed rows and the last data row, while the
            ' real control raises an error when asked to remove the last non-fixed row.
            Cells.RemoveAt(Index)
            If mRow >= Cells.Count Then mRow = Math.Max(0, Cells.Count - 1)
            Changed()
        End Sub

        ' Cell position and size of the current cell, in twips relative to the grid.
        Public ReadOnly Property CellLeft As Integer
            Get
                Return ColumnLeft(mCol)
            End Get
        End Property

        Public ReadOnly Property CellTop As Integer
            Get
                Return RowTop(mRow)
            End Get
        End Property

        Public ReadOnly Property CellWidth As Integer
            Get
                Return ColWidths(mCol)
            End Get
        End Property

        Public ReadOnly Property CellHeight As Integer
            Get
                Return RowHeight
            End Get
        End Property

        Private Function NewRow() As List(Of String)
            Dim cellRow As New List(Of String)
            Fit(cellRow, mCols, "")
            Return cellRow
        End Function

        Private Shared Sub Fit(Of T)(ByVal items As List(Of T), ByVal count As Integer, ByVal filler As T)
            While items.Count > count
                items.RemoveAt(items.Count - 1)
            End While
            While items.Count < count
                items.Add(filler)
            End While
        End Sub

        ' Fixed columns stay at the left; the other columns move left by the scrolled columns.
        Private Function ColumnLeft(ByVal Col As Integer) As Integer
            Dim x As Integer
            For c As Integer = 0 To Col - 1
                If c < mFixedCols OrElse c >= LeftCol Then x += ColWidths(c)
            Next
            Return x
        End Function

        ' Fixed rows stay at the top; the other rows move up by the scrolled rows.
        Private Function RowTop(ByVal Row As Integer) As Integer
            If Row < mFixedRows Then Return Row * RowHeight
            Return (Row - TopRow + mFixedRows) * RowHeight
        End Function

        Private Function VisibleRows() As Integer
            Return Math.Max(1, PixelsY(ClientSize.Height) \ RowHeight - mFixedRows)
        End Function

        Private Sub Changed()
            TopRow = mFixedRows + Scrolled(ScrollBar, Cells.Count - mFixedRows - VisibleRows())
            Dim hidden As Integer = If(System.Linq.Enumerable.Sum(ColWidths) > Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsX(ClientSize.Width), mCols - mFixedCols - 1, 0)
            LeftCol = mFixedCols + Scrolled(ColScrollBar, hidden)
            Invalidate()
        End Sub

        ' Shows the bar while rows or columns are hidden, and returns how many it has scrolled past.
        Private Shared Function Scrolled(ByVal bar As ScrollBar, ByVal hidden As Integer) As Integer
            bar.Visible = hidden > 0
            If hidden <= 0 Then Return 0
            bar.Minimum = 0
            bar.LargeChange = 1
            bar.Maximum = hidden
            Return Math.Min(bar.Value, hidden)
        End Function

        Private Sub ColScrollBar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
            LeftCol = mFixedCols + e.NewValue
            Invalidate()
            RaiseEvent Scroll(Me, EventArgs.Empty)
        End Sub

        Private Sub ScrollBar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
            TopRow = mFixedRows + e.NewValue
            Invalidate()
            RaiseEvent Scroll(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            Changed()
        End Sub

        Private Shared Function PixelsY(ByVal pixels As Integer) As Integer
            Return CInt(Microsoft.VisualBasic.Compatibility.VB6.PixelsToTwipsY(pixels))
        End Function

        Private Shared Function ToPixels(ByVal twips As Integer) As Integer
            Return CInt(Microsoft.VisualBasic.Compatibility.VB6.TwipsToPixelsX(twips))
        End Function

        Private Function CellBounds(ByVal Row As Integer, ByVal Col As Integer) As Rectangle
            Return New Rectangle(ToPixels(ColumnLeft(Col)), ToPixels(RowTop(Row)), ToPixels(ColWidths(Col)), ToPixels(RowHeight))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            For r As Integer = 0 To Cells.Count - 1
                If r >= mFixedRows AndAlso r < TopRow Then Continue For
                For c As Integer = 0 To mCols - 1
                    If c >= mFixedCols AndAlso c < LeftCol Then Continue For
                    Dim box As Rectangle = CellBounds(r, c)
                    If r < mFixedRows OrElse c < mFixedCols Then
                        e.Graphics.FillRectangle(SystemBrushes.Control, box)
                    ElseIf r = mRow AndAlso c = mCol Then
                        e.Graphics.FillRectangle(Brushes.LightSteelBlue, box)
                    End If
                    e.Graphics.DrawRectangle(Pens.Gray, box)
                    Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
                    ' Only the horizontal part of ColAlignment is honoured here, and every cell is
                    ' centred vertically. flexAlignGeneral draws all text at the left, while in
                    ' the real control it right-aligns numbers and left-aligns strings, and the
                    ' Top and Bottom settings move the text vertically.
                    Select Case ColAligns(c)
                        Case MSFlexGridLib.AlignmentSettings.flexAlignCenterTop, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter, MSFlexGridLib.AlignmentSettings.flexAlignCenterBottom
                            flags = flags Or TextFormatFlags.HorizontalCenter
                        Case MSFlexGridLib.AlignmentSettings.flexAlignRightTop, MSFlexGridLib.AlignmentSettings.flexAlignRightCenter, MSFlexGridLib.AlignmentSettings.flexAlignRightBottom
                            flags = flags Or TextFormatFlags.Right
                    End Select
                    TextRenderer.DrawText(e.Graphics, Cells(r)(c), Font, box, ForeColor, flags)
                Next
            Next
        End Sub

        ' A click on a data cell makes it current and raises EnterCell.
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For r As Integer = mFixedRows To Cells.Count - 1
                If r < TopRow Then Continue For
                For c As Integer = LeftCol To mCols - 1
                    If CellBounds(r, c).Contains(e.Location) Then
                        mRow = r
                        mCol = c
                        Invalidate()
                        RaiseEvent EnterCell(Me, EventArgs.Empty)
                        Return
                    End If
                Next
            Next
        End Sub
    End Class
End Namespace

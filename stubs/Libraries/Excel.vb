' Stand-in for Microsoft Excel and its interop library (Microsoft.Office.Interop.Excel), which
' can't be had here. CreateObject("Excel.Application") makes the Application below; its workbook
' keeps the cells in memory, and SaveAs writes them as an XML Spreadsheet 2003 file, which Excel
' and other spreadsheet programs open, one worksheet per sheet.
Imports System.Runtime.InteropServices
Imports System.Security

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
        xlHAlignLeft = -4131
    End Enum

    <ProgId("Excel.Application"), ComVisible(True)>
    Public Class Application
        Public Property SheetsInNewWorkbook As Integer = 1
        ''' <summary>
        ''' DisplayAlerts, Visible and UserControl are only stored and nothing in this stub reads
        ''' them. In Excel, Visible shows the application window. SaveAs here overwrites an existing
        ''' file without any prompt.
        ''' </summary>
        Public Property DisplayAlerts As Boolean = True
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public ReadOnly Workbooks As New Workbooks(Me)

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly Owner As Application
        Friend Sub New(ByVal app As Application)
            Owner = app
        End Sub

        Public Function Add() As Workbook
            Return New Workbook(Owner.SheetsInNewWorkbook)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Sheets As New List(Of Worksheet)

        Friend Sub New(ByVal count As Integer)
            For i As Integer = 1 To count
                Sheets.Add(New Worksheet("Sheet" & i))
            Next
        End Sub

        ''' <summary>The sheets by number, from 1.</summary>
        Public ReadOnly Property Worksheets(ByVal Index As Integer) As Worksheet
            Get
                ' Only a sheet number from 1 works here, while Excel also accepts a sheet name.
                Return Sheets(Index - 1)
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            Using w As New IO.StreamWriter(Filename, False, New Text.UTF8Encoding(False))
                w.WriteLine("<?xml version=""1.0""?>")
                w.WriteLine("<?mso-application progid=""Excel.Sheet""?>")
                w.WriteLine("<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">")
                w.WriteLine(" <Styles><Style ss:ID=""Default""/><Style ss:ID=""c""><Alignment ss:Horizontal=""Center""/></Style><Style ss:ID=""l""><Alignment ss:Horizontal=""Left""/></Style></Styles>")
                For Each sheet As Worksheet In Sheets
                    sheet.Write(w)
                Next
                w.WriteLine("</Workbook>")
            End Using
        End Sub
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Values As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))
        ' Each alignment given, in order, over the cells it was given to; the last one counts.
        Friend ReadOnly Alignments As New List(Of Range)

        Friend Sub New(ByVal sheetName As String)
            Name = sheetName
        End Sub

        ''' <summary>The whole sheet; Cells(r, c) is one cell.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        ''' <summary>One cell by its A1 address.</summary>
        Public ReadOnly Property Range(ByVal Cell1 As String) As Range
            Get
                ' Only a single-cell address such as B12 is parsed. A block address such as A1:C3,
                ' which Excel accepts, is not read as a block here.
                Dim letters As String = Cell1.TrimEnd("0123456789".ToCharArray()).ToUpperInvariant()
                Dim col As Integer
                For Each ch As Char In letters
                    col = col * 26 + (AscW(ch) - AscW("A"c) + 1)
                Next
                Dim rowNumber As Integer = CInt(Cell1.Substring(letters.Length))
                Return New Range(Me, rowNumber, col, rowNumber, col)
            End Get
        End Property

        Public ReadOnly Property Columns(ByVal Index As Integer) As Range
            Get
                Return New Range(Me, 1, Index, Integer.MaxValue, Index)
            End Get
        End Property

        Friend Sub Write(ByVal w As IO.TextWriter)
            w.WriteLine(" <Worksheet ss:Name=""" & SecurityElement.Escape(Name) & """>")
            w.WriteLine("  <Table>")
            For Each r As KeyValuePair(Of Integer, SortedDictionary(Of Integer, Object)) In Values
                w.WriteLine("   <Row ss:Index=""" & r.Key & """>")
                For Each c As KeyValuePair(Of Integer, Object) In r.Value
                    Dim text As String = CStr(c.Value)
                    Dim kind As String = If(IsNumeric(text), "Number", "String")
                    If kind = "Number" Then text = CDbl(text).ToString("R", Globalization.CultureInfo.InvariantCulture)
                    w.WriteLine("    <Cell ss:Index=""" & c.Key & """" & StyleOf(r.Key, c.Key) & "><Data ss:Type=""" & kind & """>" & SecurityElement.Escape(text) & "</Data></Cell>")
                Next
                w.WriteLine("   </Row>")
            Next
            w.WriteLine("  </Table>")
            w.WriteLine(" </Worksheet>")
        End Sub

        Private Function StyleOf(ByVal row As Integer, ByVal col As Integer) As String
            For i As Integer = Alignments.Count - 1 To 0 Step -1
                If Alignments(i).Contains(row, col) Then
                    Return If(Alignments(i).HorizontalAlignment = XlHAlign.xlHAlignCenter, " ss:StyleID=""c""", " ss:StyleID=""l""")
                End If
            Next
            Return ""
        End Function
    End Class

    ''' <summary>A block of cells of one sheet, from (Row1, Col1) to (Row2, Col2).</summary>
    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row1, Col1, Row2, Col2 As Integer
        Private mAlignment As XlHAlign

        Friend Sub New(ByVal owner As Worksheet, ByVal firstRow As Integer, ByVal firstCol As Integer, ByVal lastRow As Integer, ByVal lastCol As Integer)
            Sheet = owner
            Row1 = firstRow
            Col1 = firstCol
            Row2 = lastRow
            Col2 = lastCol
        End Sub

        ''' <summary>The cell at (RowIndex, ColumnIndex) counted from this range's first cell.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(Sheet, Row1 + RowIndex - 1, Col1 + ColumnIndex - 1, Row1 + RowIndex - 1, Col1 + ColumnIndex - 1)
            End Get
        End Property

        Public Function Resize(ByVal RowSize As Integer, ByVal ColumnSize As Integer) As Range
            Return New Range(Sheet, Row1, Col1, Row1 + RowSize - 1, Col1 + ColumnSize - 1)
        End Function

        Friend Function Contains(ByVal row As Integer, ByVal col As Integer) As Boolean
            Return row >= Row1 AndAlso row <= Row2 AndAlso col >= Col1 AndAlso col <= Col2
        End Function

        Public Property HorizontalAlignment As XlHAlign
            Get
                Return mAlignment
            End Get
            Set(ByVal Value As XlHAlign)
                mAlignment = Value
                Sheet.Alignments.Add(Me)
            End Set
        End Property

        ''' <summary>One value into the first cell, or a 2-D array over the range.</summary>
        Public Property Value As Object
            Get
                Dim cells As SortedDictionary(Of Integer, Object) = Nothing
                ' Gives only the first cell's value, even for a block. Excel gives a 2-D array for
                ' a range of several cells.
                If Sheet.Values.TryGetValue(Row1, cells) AndAlso cells.ContainsKey(Col1) Then Return cells(Col1)
                Return Nothing
            End Get
            Set(ByVal Value As Object)
                Dim block As Array = TryCast(Value, Array)
                If block Is Nothing OrElse block.Rank <> 2 Then
                    ' A single value lands only in the first cell of the range, while Excel puts
                    ' it into every cell of the range.
                    SetCell(Row1, Col1, Value)
                    Return
                End If
                ' Only the overlap of the array and the range is written. Excel fills range cells
                ' beyond the array with #N/A.
                For i As Integer = 0 To Math.Min(block.GetLength(0), Row2 - Row1 + 1) - 1
                    For j As Integer = 0 To Math.Min(block.GetLength(1), Col2 - Col1 + 1) - 1
                        SetCell(Row1 + i, Col1 + j, block.GetValue(block.GetLowerBound(0) + i, block.GetLowerBound(1) + j))
                    Next
                Next
            End Set
        End Property

        Private Sub SetCell(ByVal row As Integer, ByVal col As Integer, ByVal v As Object)
            If Not Sheet.Values.ContainsKey(row) Then Sheet.Values(row) = New SortedDictionary(Of Integer, Object)
            Sheet.Values(row)(col) = v
        End Sub
    End Class
End Namespace

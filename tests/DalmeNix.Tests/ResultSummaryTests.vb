Imports System.Xml

''' <summary>Export to Excel through its menu handler on a sample project analysed in-process.</summary>
Public Class ResultSummaryTests
    Private ReadOnly Main As frmMain = frmMain.DefInstance

    <Fact>
    Public Sub ExportSavesEverySheetWithItsNumbers()
        AnalysisTests.Analyse("TwoGirdersCurved", buckle:=False)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "i6b export.xls")
        IO.File.Delete(file)
        Using answer As New DialogAnswer("Save")
            answer.FileName = file
            Main.mnuExport_Click(Nothing, Nothing)
            Assert.Empty(answer.Messages)
        End Using
        Dim xml As New XmlDocument()
        xml.Load(file)
        Dim ns As New XmlNamespaceManager(xml.NameTable)
        ns.AddNamespace("ss", "urn:schemas-microsoft-com:office:spreadsheet")
        Assert.Equal({"Deflections", "Rotations", "Forces", "Stresses", "Support Reactions", "Internal Braces", "External Braces", "Top Lateral Braces", "Analysis Summary"},
                     xml.SelectNodes("//ss:Worksheet/@ss:Name", ns).Cast(Of XmlNode)().Select(Function(n) n.Value))
        ' Deflections: row 5 is the second section (2 ft), runs 1 and 2 in columns 2 and 3.
        Dim row As XmlNode = xml.SelectSingleNode("//ss:Worksheet[@ss:Name='Deflections']//ss:Row[@ss:Index='5']", ns)
        Assert.Equal({"2", CStr(sngIncDeflect(1, 2)), CStr(sngIncDeflect(2, 2))}, row.SelectNodes("ss:Cell/ss:Data", ns).Cast(Of XmlNode)().Select(Function(n) n.InnerText))
    End Sub
    ' An assertion that fails inside the dialog is kept here and thrown once the dialog is shut.
    Private Failure As Exception

    Private Sub OpenSummary(ByVal look As Action(Of frmAnlySummary))
        Dim [step] As Action(Of Form) = Sub(dialog As Form)
                                           Try
                                               look(DirectCast(dialog, frmAnlySummary))
                                           Catch ex As Exception
                                               Failure = ex
                                           End Try
                                           dialog.Close()
                                       End Sub
        Using answer As New DialogAnswer([step])
            Main.mnuAnlySummary_Click(Nothing, Nothing)
            Assert.Empty(answer.Messages)
        End Using
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    ' The extremes are those of the tables, with their locations; run m has columns 3m - 2 and 3m - 1.
    <Fact>
    Public Sub SummaryOfALinearAnalysisWithEveryBrace()
        AnalysisTests.Analyse("TwoGirdersCurved", buckle:=False)
        OpenSummary(Sub(w)
                        Dim sections As IEnumerable(Of Integer) = Enumerable.Range(1, intCsec)
                        Dim lowest As Integer = sections.OrderBy(Function(j) sngTotDeflect(2, j)).First()
                        Assert.Equal("Total Downward Deflection (in)", w.SummaryGrid.get_TextMatrix(5, 0))
                        Assert.Equal(CStr(sngTotDeflect(2, lowest)), w.SummaryGrid.get_TextMatrix(5, 4))
                        Assert.Equal(CStr((lowest - 1) * 2), w.SummaryGrid.get_TextMatrix(5, 5))
                        Assert.Equal(25 + 27, CInt(w.SummaryGrid.Rows))
                        Assert.Equal("Incremental Negative Internal Brace Axial Force (kips)", w.SummaryGrid.get_TextMatrix(36, 0))
                        Dim forces As IEnumerable(Of Single) = From b In Enumerable.Range(1, intOutNofIntBrc), k In Enumerable.Range(1, 4) Select sngIncIntBrcF(1, b, k)
                        Assert.Equal(CStr(forces.Min()), w.SummaryGrid.get_TextMatrix(36, 1))
                    End Sub)
    End Sub

    ' After buckling only the totals and the eigenvalues are shown, rows closed up over the
    ' missing external brace group.
    <Fact>
    Public Sub SummaryAfterBucklingOfOneGirder()
        AnalysisTests.Analyse("OneGirderStraight", buckle:=True)
        OpenSummary(Sub(w)
                        Assert.Equal("Maximum Quantities Prior to Buckling", w.lblTitle1.Text)
                        Assert.Equal(15 + 10 + intNofEigvecs + 1, CInt(w.SummaryGrid.Rows))
                        Assert.Equal("Positive Internal Brace Axial Force (kips)", w.SummaryGrid.get_TextMatrix(21, 0))
                        Assert.Equal("Second Eigenvalue", w.SummaryGrid.get_TextMatrix(27, 0))
                        Assert.Equal(CStr(sngEigenVecs(2, 2)), w.SummaryGrid.get_TextMatrix(27, 4))
                    End Sub)
    End Sub
End Class

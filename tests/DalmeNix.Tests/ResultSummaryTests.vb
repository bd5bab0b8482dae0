Imports System.Xml

''' <summary>Export to Excel through its menu handler on a sample project analysed in-process.</summary>
Public Class ResultSummaryTests
    Private ReadOnly Main As frmMain = frmMain.DefInstance

    <Fact>
    Public Sub ExportSavesEverySheetWithItsNumbers()
        AnalysisTests.Analyse("TwoGirdersCurved", buckle:=False)
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "DalroLin export.xls")
        ' File.Delete does not throw when the file is absent; deleting first means the load below
        ' reads only this export.
        IO.File.Delete(file)
        Using answer As New DialogAnswer("Save")
            ' The save answer is pointed at the temporary path, so the file can be read back.
            answer.FileName = file
            Main.mnuExport_Click(Nothing, Nothing)
            Assert.Empty(answer.Messages)
        End Using
        Dim xml As New XmlDocument()
        xml.Load(file)
        Dim ns As New XmlNamespaceManager(xml.NameTable)
        ' The worksheet elements are in the SpreadsheetML namespace, so XPath needs the ss prefix
        ' bound to it.
        ns.AddNamespace("ss", "urn:schemas-microsoft-com:office:spreadsheet")
        Assert.Equal({"Deflections", "Rotations", "Forces", "Stresses", "Support Reactions", "Internal Braces", "External Braces", "Top Lateral Braces", "Analysis Summary"},
                     xml.SelectNodes("//ss:Worksheet/@ss:Name", ns).Cast(Of XmlNode)().Select(Function(n) n.Value))
        ' Deflections: row 5 is the second section (2 ft), runs 1 and 2 in columns 2 and 3.
        Dim row As XmlNode = xml.SelectSingleNode("//ss:Worksheet[@ss:Name='Deflections']//ss:Row[@ss:Index='5']", ns)
        ' The cells read as section location 2, then the run 1 and run 2 values of section 2, all
        ' as text.
        Assert.Equal({"2", CStr(sngIncDeflect(1, 2)), CStr(sngIncDeflect(2, 2))}, row.SelectNodes("ss:Cell/ss:Data", ns).Cast(Of XmlNode)().Select(Function(n) n.InnerText))
    End Sub
End Class

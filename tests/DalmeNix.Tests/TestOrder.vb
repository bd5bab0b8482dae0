Imports Xunit.Abstractions
Imports Xunit.Sdk

<Assembly: TestCollectionOrderer("DalmeNix.Tests.TestOrder", "DalmeNix.Tests")>
<Assembly: TestCaseOrderer("DalmeNix.Tests.TestOrder", "DalmeNix.Tests")>

''' <summary>
''' Under the test host, no modal dialog can run once a child process has run (the host ends), so
''' the tests that run dalmenix.exe through the program come last, in the "Analysis runs"
''' collection; its tests run in name order, the ones that show a dialog first.
''' </summary>
Public Class TestOrder
    Implements ITestCollectionOrderer, ITestCaseOrderer

    Public Function OrderTestCollections(ByVal testCollections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return testCollections.OrderBy(Function(c) c.DisplayName = "Analysis runs").ThenBy(Function(c) c.DisplayName)
    End Function

    Public Function OrderTestCases(Of TTestCase As ITestCase)(ByVal testCases As IEnumerable(Of TTestCase)) As IEnumerable(Of TTestCase) Implements ITestCaseOrderer.OrderTestCases
        Return testCases.OrderBy(Function(t) t.TestMethod.Method.Name)
    End Function
End Class

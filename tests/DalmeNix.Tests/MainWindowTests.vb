''' <summary>
''' A new main window is built, and the test checks its title, its top menu titles in order with the
''' &amp; markers stripped, and that Geometry and Results start disabled.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowHasItsMenu()
        Using main As New frmMain()
            Assert.Equal("DalroLin 2.0", main.Text)
            Dim titles = main.MainMenu1.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text.Replace("&", "")).ToArray()
            Assert.Equal({"File", "Geometry...", "Plate Properties...", "Bracing...", "Supports...", "Studs...", "Pour Sequence...", "Analysis", "Results", "About..."}, titles)
            Assert.False(main.mnuGeometry.Enabled)
            Assert.False(main.mnuResults.Enabled)
        End Using
    End Sub
End Class

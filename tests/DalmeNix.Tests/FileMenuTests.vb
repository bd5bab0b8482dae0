Imports System.Drawing

Public Class FileMenuTests
    ''' <summary>
    ''' Created once for the class under the temp folder; CreateDirectory also returns an existing
    ''' folder, so every run reuses it and each test overwrites its own file.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DalroLinFileMenu")).FullName

    ''' <summary>Sets a project with every list filled, as the input dialogs leave it.</summary>
    Private Shared Sub FillProject(ByVal girders As Short, ByVal radius As Single)
        ' Each list keeps an unused zero in slot 0, so a count is the array length less one:
        ' intNofWebThk = 2 goes with three entries and intNofTpfThk = 3 with four.
        ClearData()
        strPrname = "Route 9, span 2"
        ' A radius of 0 gives the straight case and a positive one the curved case, as the paint
        ' test walks both.
        intNgird = girders : sngRcurv = radius : dblLgbr = 200.5 : sngOffset = 60
        sngWebd = 60 : sngBotfl = 48 : sngTopl = 90 : sngTfw = 16 : sngDeckw = 240 : sngDeckt = 9.5!
        ' Each set of lengths adds up to the 200.5 of dblLgbr: 80 + 120.5 for the web, 100 + 100.5
        ' for the bottom flange, 50 + 100 + 50.5 for the top plates, and the supports end at
        ' 200.5.
        intNofWebThk = 2 : dblLenWebThk = {0, 80, 120.5} : sngThkWebThk = {0, 0.5!, 0.625!}
        intNofBtfThk = 2 : dblLenBtfThk = {0, 100, 100.5} : sngThkBtfThk = {0, 1, 1.5!}
        intNofTpfThk = 3 : dblLenTpfThk = {0, 50, 100, 50.5} : sngThkTpfThk = {0, 1, 2, 1}
        intNofIntBrc = 2 : dblLocIntBrc = {0, 60, 140} : intTypeIntBrc = {0, 1, 2} : sngAreaIntBrc = {0, 5, 5.5!}
        intNofExtBrc = 1 : dblLocExtBrc = {0, 100} : intTypeExtBrc = {0, 2} : sngAreaExtBrc = {0, 6}
        intNofTplBrc = 2 : intTypeTplBrc = {0, 1, 2} : dblLoc1TplBrc = {0, 0, 100} : dblLoc2TplBrc = {0, 20, 120} : sngAreaTplBrc = {0, 3, 3.25!}
        intNofWebStf = 1 : dblLocWebStf = {0, 60} : sngWidthWebStf = {0, 7.5!} : sngThWebStf = {0, 0.4375!}
        intNofSupport = 3 : dblLocSupport = {0, 0, 100, 200.5}
        intNofStdSpc = 2 : dblLenStdSpc = {0, 100, 100.5} : intSpcStdSpc = {0, 12, 24} : intNofStdFlg = {0, 2, 3}
        intNofRuns = 2 : intNofDeck = 2 : dblLenofPour = {0, 120, 80.5}
        ' The two-dimensional tables are indexed from 1 by run and deck, matching intNofRuns = 2
        ' and intNofDeck = 2. Fractions such as 4000.5 and 0.00001 must come back unchanged in the
        ' round-trip test.
        sngConcMod = {{0, 0, 0}, {0, 3600, 0.00001!}, {0, 3600, 4000.5!}}
        sngStdStf = {{0, 0, 0}, {0, 2000, 2500}, {0, 3000, 3500}}
        sngPourLoad = {{0, 0, 0}, {0, 1.25!, 0}, {0, 0, 0.75!}}
        intSelfWt = 1
    End Sub

    ''' <summary>Every global of Module1, as text.</summary>
    Private Shared Function Project() As String
        ' Each public field becomes a name=value line. An array, even a two-dimensional one, is
        ' flattened in order and joined by ";", so only its elements are compared, not its shape.
        Return String.Join(vbLf, GetType(Module1).GetFields().Select(Function(f) f.Name & "=" &
            If(TypeOf f.GetValue(Nothing) Is Array, String.Join(";", DirectCast(f.GetValue(Nothing), Array).Cast(Of Object)), CStr(f.GetValue(Nothing)))))
    End Function

    Private Shared Sub AssertProjectMenus(ByVal main As frmMain)
        For Each item In {main.mnuSaveProject, main.mnuGeometry, main.mnuPlate, main.mnuBracing, main.mnuSupports, main.mnuStuds, main.mnuPourSequence, main.mnuAnalysis}
            ' The menu's text is the failure message, so a failing run names the menu that stayed
            ' off.
            Assert.True(item.Enabled, item.Text)
        Next
        ' Tests turn Results on before calling a handler, so this shows the handler turned it off
        ' again.
        Assert.False(main.mnuResults.Enabled)
    End Sub

    <Fact>
    Public Sub NewProjectStartsEmptyWithTheInputMenus()
        FillProject(2, 700)
        frmMain.DefInstance.mnuResults.Enabled = True
        ' Handlers are called directly with no sender or arguments, as no test shows the window.
        frmMain.DefInstance.mnuNewProject_Click(Nothing, Nothing)
        AssertProjectMenus(frmMain.DefInstance)
        Assert.Equal(0, intNgird)
        Assert.Equal(0, intNofSupport)
    End Sub

    <Fact>
    Public Sub OpenProjectLoadsTheFileAndCancelChangesNothing()
        Dim file As String = Path.Combine(Folder, "open.inp")
        FillProject(1, 0)
        WriteInputFile(file)
        ClearData()
        Dim main As frmMain = frmMain.DefInstance
        Dim geometryMenu As Boolean = main.mnuGeometry.Enabled
        ' Cancelling the open dialog must leave the menus, the cleared data and strInputFile as
        ' they were.
        Using answer As New DialogAnswer("Cancel")
            main.mnuOpenProject_Click(Nothing, Nothing)
        End Using
        Assert.Equal(geometryMenu, main.mnuGeometry.Enabled)
        Assert.Equal(0, intNgird)
        Assert.Null(strInputFile)

        main.mnuResults.Enabled = True
        ' DialogAnswer types FileName into the dialog's editable combo box before clicking Open.
        Using answer As New DialogAnswer("Open") With {.FileName = file}
            main.mnuOpenProject_Click(Nothing, Nothing)
        End Using
        AssertProjectMenus(main)
        Assert.Equal(file, strInputFile)
        Assert.Equal("Route 9, span 2", strPrname)
        Assert.Equal(200.5, dblLgbr)
        Assert.Equal(3, intNofSupport)
    End Sub

    <Fact>
    Public Sub OpenProjectOfAFileWithoutEndFailsAndTheNextOpens()
        Dim file As String = Path.Combine(Folder, "whole.inp")
        Dim cut As String = Path.Combine(Folder, "cut.inp")
        FillProject(1, 0)
        WriteInputFile(file)
        ' The cut copy keeps only the lines before the first "end" line. Reading it raises
        ' EndOfStreamException, which comes out of the handler.
        System.IO.File.WriteAllLines(cut, System.IO.File.ReadAllLines(file).TakeWhile(Function(line) line <> "end"))
        Dim main As frmMain = frmMain.DefInstance
        Using answer As New DialogAnswer("Open") With {.FileName = cut}
            Assert.Throws(Of EndOfStreamException)(Sub() main.mnuOpenProject_Click(Nothing, Nothing))
        End Using
        ' Opening the whole file afterwards shows that a failed open still lets the next one load.
        Using answer As New DialogAnswer("Open") With {.FileName = file}
            main.mnuOpenProject_Click(Nothing, Nothing)
        End Using
        Assert.Equal(file, strInputFile)
        Assert.Equal(200.5, dblLgbr)
    End Sub

    <Fact>
    Public Sub WriteThenReadGivesTheSameProject()
        Dim file As String = Path.Combine(Folder, "roundtrip.inp")
        FillProject(2, 700.5!)
        ' The snapshot is taken before writing, so anything the write or read changes shows in the
        ' comparison.
        Dim written As String = Project()
        WriteInputFile(file)
        ClearData()
        ReadInputFile(file)
        Assert.Equal(written, Project())
    End Sub

    <Fact>
    Public Sub SaveProjectWritesTheChosenFile()
        Dim file As String = Path.Combine(Folder, "save.inp")
        ' Deleting first means the later read sees only what the save wrote.
        System.IO.File.Delete(file)
        FillProject(1, 500)
        ' Set so the assertion below shows that saving cleared the flag.
        blnNeedsSaving = True
        Using answer As New DialogAnswer("Save") With {.FileName = file}
            frmMain.DefInstance.mnuSaveProject_Click(Nothing, Nothing)
        End Using
        Assert.Equal(file, strInputFile)
        Assert.False(blnNeedsSaving)
        ClearData()
        ReadInputFile(file)
        Assert.Equal(500, sngRcurv)
        Assert.Equal(2, intNofRuns)
    End Sub

    ''' <summary>Exit with unsaved changes asks first: Yes saves through the save dialog, No closes, Cancel keeps the window.</summary>
    <Fact>
    Public Sub ExitAsksToSaveUnsavedChanges()
        Dim file As String = Path.Combine(Folder, "exit.inp")
        System.IO.File.Delete(file)
        ' The first answer replies to the save question. In the Yes case, "Save" then answers the
        ' save dialog that follows.
        For Each answers As Object() In {New Object() {"Cancel"}, New Object() {"No"}, New Object() {"Yes", "Save"}}
            FillProject(2, 0)
            blnNeedsSaving = True
            Dim main As frmMain = frmMain.DefInstance
            Dim open As IntPtr = main.Handle ' the window exists, as it does for a user; a form without one closes unasked
            Using answer As New DialogAnswer(answers) With {.FileName = file}
                main.mnuExit_Click(Nothing, Nothing)
                Assert.Equal({"Do you want to save the project?"}, answer.Messages)
            End Using
            ' Only Cancel leaves the window undisposed. The file is deleted once before the loop
            ' and Yes comes last, so Cancel and No both find it absent.
            Assert.Equal(CStr(answers(0)) <> "Cancel", main.IsDisposed)
            Assert.Equal(CStr(answers(0)) = "Yes", System.IO.File.Exists(file))
        Next
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramNameAndClosesOnOK()
        Dim shown As String = Nothing
        ' The step reads the dialog's only label and clicks its only OK button. Single fails if
        ' either appears more than once.
        Using answer As New DialogAnswer(New Action(Of Form)(Sub(about)
                                                                 shown = DialogAnswer.Find(Of Label)(about).Single().Text
                                                                 DialogAnswer.Find(Of Button)(about).Single(Function(b) b.Text = "OK").PerformClick()
                                                             End Sub))
            frmMain.DefInstance.mnuAbout_Click(Nothing, Nothing)
        End Using
        Assert.Equal("DalroLin 2.0", shown)
    End Sub

    ''' <summary>
    ''' The plan of one and two girders, straight and curved, with plates and deck pours. The plan
    ''' itself is drawn on the window (CreateGraphics), which no test shows; this checks that the
    ''' paint of each kind runs through.
    ''' </summary>
    <Fact>
    Public Sub PaintDrawsThePlanOfEachKindOfBridge()
        ' The bitmap, 889 by 655, gives the paint handler a surface without showing a window.
        Using plan As New Bitmap(889, 655), surface As Graphics = Graphics.FromImage(plan)
            ' Two girder counts times two radii paint four plans in turn.
            For Each girders As Short In {1, 2}
                For Each radius As Single In {0, 700}
                    FillProject(girders, radius)
                    frmMain.DefInstance.frmMain_Paint(Nothing, New PaintEventArgs(surface, New Rectangle(0, 0, 889, 655)))
                Next
            Next
        End Using
    End Sub
End Class

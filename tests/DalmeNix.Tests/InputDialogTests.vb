Imports AxMSFlexGridLib

''' <summary>
''' The input dialogs, each opened through its menu on the main window, filled as a user fills it,
''' refused and saved; then opened again on the saved project, edited and cancelled.
''' </summary>
Public Class InputDialogTests
    ''' <summary>
    ''' DefInstance hands back one shared main window, so every test here drives the same window and
    ''' the project values its menus leave behind.
    ''' </summary>
    Private ReadOnly Main As frmMain = frmMain.DefInstance

    ' A step that works on the dialog as its own form type.
    Private Shared Function Fill(Of T As Form)(ByVal work As Action(Of T)) As Action(Of Form)
        ' DirectCast throws InvalidCastException if the window handed in is not a T, so the test
        ' fails at the step that met the wrong dialog.
        Return Sub(f) work(DirectCast(f, T))
    End Function

    ' Makes the cells from (row, col) on current in turn and retypes each in the box over it.
    Private Shared Sub Type(ByVal grid As AxMSFlexGrid, ByVal box As TextBox, ByVal row As Integer, ByVal col As Integer, ByVal ParamArray texts() As String)
        ' Each text goes one column further along the same row: Type(grid, box, 1, 1, "60", "0.5")
        ' puts 60 in cell (1, 1) and 0.5 in (1, 2).
        For Each text As String In texts
            ' Row and Col are set on every pass rather than once, so each text goes to the
            ' intended cell even if the dialog moves the current cell while taking the previous
            ' text.
            grid.Row = row : grid.Col = col
            ' Clearing first changes the box's text twice, so a change is seen even when the new
            ' text equals the text already there.
            box.Text = "" : box.Text = text
            col += 1
        Next
    End Sub

    Private Sub NewBridge()
        Main.mnuNewProject_Click(Nothing, Nothing)
        ' The dialogs tested after this check against this 100: plate, stud and deck segments must
        ' sum to it, and supports may not lie beyond it.
        dblLgbr = 100
    End Sub

    <Fact>
    Public Sub GeometrySavesTheProject()
        ' No bridge length is set here, because the dialog itself is made to save 100.
        Main.mnuNewProject_Click(Nothing, Nothing)
        Dim shown As String = Nothing
        Dim save = Fill(Of frmGeometry)(
            Sub(g)
                g.optTwoGirder.Checked = True : g.optCurved.Checked = True
                ' The first length is "1OO" with letters O. It is kept until the name is given, so
                ' each refusal has its own cause.
                g.txtRadiusOfCurvature.Text = "700" : g.txtLengthOfBridge.Text = "1OO" : g.txtGirderOffset.Text = "120"
                g.txtWebDepth.Text = "60" : g.txtBottomFlangeWidth.Text = "50" : g.txtTopWidth.Text = "80"
                g.txtTopFlangeWidth.Text = "16" : g.txtDeckWidth.Text = "300" : g.txtDeckThickness.Text = "8"
                ' Refused with the first message, because there is no project name yet.
                g.cmdSaveData01.PerformClick()
                g.txtProjectName.Text = "Span 1"
                ' Refused with the second message, since "1OO" is not a real number.
                g.cmdSaveData01.PerformClick()
                g.txtLengthOfBridge.Text = "100"
                ' The third try saves, as every field is now valid.
                g.cmdSaveData01.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmGeometry)(
            Sub(g)
                ' These are read on the second opening and show that the saved radius and offset
                ' are loaded back into the dialog.
                shown = g.txtRadiusOfCurvature.Text & " " & g.txtGirderOffset.Text
                ' The length is changed and then cancelled; the 100 asserted below shows that
                ' cancel keeps the saved length.
                g.txtLengthOfBridge.Text = "90"
                g.cmdCancel01.PerformClick()
            End Sub)
        ' The steps are listed in the order the windows are expected: the first opening's dialog,
        ' an OK for each of its two refusals, then the second opening's dialog.
        Using answer As New DialogAnswer(save, "OK", "OK", cancel)
            Main.mnuGeometry_Click(Nothing, Nothing)
            Main.mnuGeometry_Click(Nothing, Nothing)
            Assert.Equal({"Please enter a Project Name", "Please enter a real number for the Bridge Length"}, answer.Messages)
        End Using
        Assert.Equal("700 120", shown)
        ' intNgird is 2 from the two-girder option, and each other value comes back as the text
        ' typed into its field.
        Assert.Equal({"Span 1", "2", "700", "100", "120", "60", "50", "80", "16", "300", "8"},
                     {strPrname, CStr(intNgird), CStr(sngRcurv), CStr(dblLgbr), CStr(sngOffset), CStr(sngWebd), CStr(sngBotfl), CStr(sngTopl), CStr(sngTfw), CStr(sngDeckw), CStr(sngDeckt)})
        ' A save through the dialog marks the project as changed.
        Assert.True(blnNeedsSaving)
    End Sub

    <Fact>
    Public Sub PlateSavesThicknessSegments()
        NewBridge()
        Dim shown As String = Nothing
        Dim save = Fill(Of frmPlate)(
            Sub(p)
                ' Web segment 1 has length 60 and thickness 0.5.
                Type(p.WebGrid, p.txtText1, 1, 1, "60", "0.5")
                ' This adds one web row so a second segment can be typed; 60 + 40 then makes up
                ' the 100 ft bridge.
                p.txtAddWebThk.Text = "1" : p.cmdAddWebThk.PerformClick()
                Type(p.WebGrid, p.txtText1, 2, 1, "40", "0.6")
                ' The bottom flange has one segment covering all 100 ft.
                Type(p.BtfGrid, p.txtText2, 1, 1, "100", "1")
                ' Only the thickness column is filled for the top flange, leaving its length empty
                ' for the first refusal.
                Type(p.TpfGrid, p.txtText3, 1, 2, "1.25")
                ' Each pass saves and then types the next length. Empty gives the missing-entry
                ' message, "1OO" the real-number one and 90 the sum one; 100 is saved by the click
                ' after the loop.
                For Each length As String In {"1OO", "90", "100"}
                    p.cmdSaveData.PerformClick()
                    Type(p.TpfGrid, p.txtText3, 1, 1, length)
                Next
                p.cmdSaveData.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmPlate)(
            Sub(p)
                ' Row 2 of the reopened web grid shows the second segment as it was saved.
                shown = p.WebGrid.TextMatrix(2, 1) & " " & p.WebGrid.TextMatrix(2, 2)
                Type(p.WebGrid, p.txtText1, 2, 1, "50")
                p.cmdCancel04.PerformClick()
            End Sub)
        ' The three OKs answer the three refusals met in the loop.
        Using answer As New DialogAnswer(save, "OK", "OK", "OK", cancel)
            Main.mnuPlate_Click(Nothing, Nothing)
            Main.mnuPlate_Click(Nothing, Nothing)
            Assert.Equal({"Missing length entry for Top Flange Property 1", "Please enter a real number for the length of Top Flange Property 1",
                          "The sum of the lengths of the Top Flanges is not equal to the Bridge Length"}, answer.Messages)
        End Using
        Assert.Equal("40 0.6", shown)
        ' The counts are Short, hence the typed assertion; the bottom and top flanges have one
        ' segment each.
        Assert.Equal(Of Short)({2, 1, 1}, {intNofWebThk, intNofBtfThk, intNofTpfThk})
        ' Index 0 of each array stays 0, because segments start at 1.
        Assert.Equal(Of Double)({0, 60, 40}, dblLenWebThk)
        Assert.Equal(Of Single)({0, 0.5, 0.6}, sngThkWebThk)
        ' Double and Single values are compared together as Double: lengths 100 and 100,
        ' thicknesses 1 and 1.25.
        Assert.Equal(Of Double)({100, 100, 1, 1.25}, {dblLenBtfThk(1), dblLenTpfThk(1), sngThkBtfThk(1), sngThkTpfThk(1)})
    End Sub

    <Fact>
    Public Sub BracingSavesEveryKindAndShowsItsPictures()
        NewBridge()
        ' The girder count is set directly rather than through Geometry, so the dialog works with
        ' two girders.
        intNgird = 2
        Dim shown As String = Nothing
        Dim pictures As New List(Of String)
        ' Each picture window that a Show button opens is recorded by its title and then shut.
        Dim look As Action(Of Form) = Sub(f)
                                          pictures.Add(f.Text)
                                          f.Close()
                                      End Sub
        Dim save = Fill(Of frmBracing)(
            Sub(b)
                ' Three internal braces spread between 0 and 100 land at 25, 50 and 75, as
                ' asserted below.
                b.txtEsIntBrcNum.Text = "3" : b.txtEsIntBrcL1.Text = "0" : b.txtEsIntBrcL2.Text = "100" : b.cmdEsIntBrc.PerformClick()
                ' One area is given to every internal brace, so each of the three gets 2.5.
                b.txtAreaIntBrc.Text = "2.5" : b.cmdAreaIntBrc.PerformClick()
                b.cmdShowIntBrc.PerformClick()
                b.BracingTab3.SelectedIndex = 1
                ' One external brace row is added and then placed at 50.
                b.txtAddExtBrc.Text = "1" : b.cmdAddExtBrc.PerformClick()
                Type(b.ExtBrcGrid, b.txtText2, 1, 1, "50")
                ' 99999 matches no brace; the saved count below stays 1 and no message is shown
                ' for it.
                b.txtRemExtBrc.Text = "99999" : b.cmdRemExtBrace.PerformClick()
                b.cmdShowExtBrc.PerformClick()
                b.BracingTab3.SelectedIndex = 2
                ' Two top laterals between 0 and 100 run from 0 to 50 and from 50 to 100, as the
                ' two location arrays asserted below show.
                b.txtEsTplBrcNum.Text = "2" : b.txtEsTplBrcL1.Text = "0" : b.txtEsTplBrcL2.Text = "100" : b.cmdEsTplBrc.PerformClick()
                ' After this the top lateral types read 1 and 2, the values asserted below.
                b.cmdAlter1.PerformClick()
                ' 99999 in row 1's type column causes the fourth refusal until it is set back to 1
                ' just before the final save.
                Type(b.TplBrcGrid, b.txtText3, 1, 3, "99999")
                b.txtAreaTplBrc.Text = "1.5" : b.cmdAreaTplBrc.PerformClick()
                b.cmdShowTplBrc.PerformClick()
                b.BracingTab3.SelectedIndex = 3
                ' The web stiffeners take the internal brace locations, giving three of them at
                ' 25, 50 and 75.
                b.cmdMatchIntBrc.PerformClick()
                ' A lone "." is refused with the first message, and then width 6 is taken.
                For Each width As String In {".", "6"}
                    b.txtWidthWebStf.Text = width : b.cmdWidthWebStf.PerformClick()
                Next
                b.txtThWebStf.Text = "0.5" : b.cmdThWebStf.PerformClick()
                ' The external brace area column is empty at first, then "x", then 3: missing
                ' entry, then not a real number, then accepted.
                For Each area As String In {"x", "3"}
                    b.cmdSaveData02.PerformClick()
                    Type(b.ExtBrcGrid, b.txtText2, 1, 3, area)
                Next
                ' This save is refused for the 99999 top lateral type.
                b.cmdSaveData02.PerformClick()
                Type(b.TplBrcGrid, b.txtText3, 1, 3, "1")
                ' Only this save passes every check.
                b.cmdSaveData02.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmBracing)(
            Sub(b)
                ' On reopening, top lateral 2 keeps type 2 and web stiffener 3 sits at 75.
                shown = b.TplBrcGrid.TextMatrix(2, 3) & " " & b.WebStfGrid.TextMatrix(3, 1)
                Type(b.IntBrcGrid, b.txtText1, 1, 1, "5")
                b.cmdCancel02.PerformClick()
            End Sub)
        ' The three picture windows open during the save step, before any of the four refusals, so
        ' their steps come before the OKs.
        Using answer As New DialogAnswer(save, look, look, look, "OK", "OK", "OK", "OK", cancel)
            Main.mnuBracing_Click(Nothing, Nothing)
            Main.mnuBracing_Click(Nothing, Nothing)
            Assert.Equal({"Please enter a real number for the width of the Web Stiffeners",
                          "Missing area entry for External Brace 1", "Please enter a real number for the area of External Brace 1",
                          "Please enter a real number for the type of Top Lateral Brace 1"}, answer.Messages)
        End Using
        Assert.Equal({"Internal Brace Types", "External Brace Types", "Top Lateral Brace Types"}, pictures)
        Assert.Equal("2 75", shown)
        Assert.Equal(Of Short)({3, 1, 2, 3}, {intNofIntBrc, intNofExtBrc, intNofTplBrc, intNofWebStf})
        Assert.Equal(Of Double)({0, 25, 50, 75}, dblLocIntBrc)
        Assert.Equal(Of Single)({0, 2.5, 2.5, 2.5}, sngAreaIntBrc)
        ' The external brace's type was never typed, so 1 is the value its added row started with.
        Assert.Equal(Of Double)({50, 3, 1}, {dblLocExtBrc(1), sngAreaExtBrc(1), intTypeExtBrc(1)})
        ' Brace 1 runs from 0 to 50 and brace 2 from 50 to 100, read down the two arrays at the
        ' same index.
        Assert.Equal(Of Double)({0, 0, 50}, dblLoc1TplBrc)
        Assert.Equal(Of Double)({0, 50, 100}, dblLoc2TplBrc)
        ' Type 1 was typed last over 99999, and type 2 comes from the alternation.
        Assert.Equal(Of Short)({0, 1, 2}, intTypeTplBrc)
        Assert.Equal(Of Double)({0, 25, 50, 75}, dblLocWebStf)
        Assert.Equal(Of Single)({6, 0.5}, {sngWidthWebStf(3), sngThWebStf(1)})
    End Sub

    <Fact>
    Public Sub SupportsSaveLocationsWithinTheBridge()
        NewBridge()
        Dim shown As String = Nothing
        Dim save = Fill(Of frmSupport)(
            Sub(s)
                ' Support 1 is at 0, and support 2's location starts empty.
                Type(s.SupportGrid, s.txtText1, 1, 1, "0")
                ' Empty is refused as missing and 120 as beyond the 100 ft bridge; 100 is saved by
                ' the click after the loop.
                For Each location As String In {"120", "100"}
                    s.cmdSaveData.PerformClick()
                    Type(s.SupportGrid, s.txtText1, 2, 1, location)
                Next
                s.cmdSaveData.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmSupport)(
            Sub(s)
                shown = s.SupportGrid.TextMatrix(2, 1)
                Type(s.SupportGrid, s.txtText1, 2, 1, "50")
                s.cmdCancel05.PerformClick()
            End Sub)
        Using answer As New DialogAnswer(save, "OK", "OK", cancel)
            Main.mnuSupports_Click(Nothing, Nothing)
            Main.mnuSupports_Click(Nothing, Nothing)
            Assert.Equal({"Missing location entry for Support 2", "The location entry for Support 2 is greater than the bridge length"}, answer.Messages)
        End Using
        Assert.Equal("100", shown)
        Assert.Equal(2, intNofSupport)
        ' Index 0 is unused, and the supports are at 0 and 100.
        Assert.Equal(Of Double)({0, 0, 100}, dblLocSupport)
    End Sub

    <Fact>
    Public Sub StudsSaveSegments()
        NewBridge()
        Dim shown As String = Nothing
        Dim save = Fill(Of frmStud)(
            Sub(s)
                ' One row is added, giving two stud segments.
                s.txtAddStdSpc.Text = "1" : s.cmdAddStdSpc.PerformClick()
                ' The columns are length, spacing, then the count saved in intNofStdFlg, so row 1
                ' is 60, 12 and 2.
                Type(s.StudGrid, s.txtText1, 1, 1, "60", "12", "2")
                ' Row 2 has length "4O" with letter O and no spacing. The first save reports the
                ' missing spacing before the bad length, as the message order shows.
                Type(s.StudGrid, s.txtText1, 2, 1, "4O", "", "3")
                s.cmdSaveData.PerformClick()
                Type(s.StudGrid, s.txtText1, 2, 2, "9")
                ' 4O is refused as not real, and 30 makes the sum 90 and is refused; 40 is saved
                ' by the last click.
                For Each length As String In {"30", "40"}
                    s.cmdSaveData.PerformClick()
                    Type(s.StudGrid, s.txtText1, 2, 1, length)
                Next
                s.cmdSaveData.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmStud)(
            Sub(s)
                shown = s.StudGrid.TextMatrix(2, 2)
                Type(s.StudGrid, s.txtText1, 2, 2, "5")
                s.cmdCancel06.PerformClick()
            End Sub)
        Using answer As New DialogAnswer(save, "OK", "OK", "OK", cancel)
            Main.mnuStuds_Click(Nothing, Nothing)
            Main.mnuStuds_Click(Nothing, Nothing)
            Assert.Equal({"Missing spacing entry for Stud Property 2", "Please enter a real number for the length of Stud Property 2",
                          "The sum of the length entries is not equal to the bridge length"}, answer.Messages)
        End Using
        Assert.Equal("9", shown)
        Assert.Equal(2, intNofStdSpc)
        Assert.Equal(Of Double)({0, 60, 40}, dblLenStdSpc)
        Assert.Equal(Of Short)({0, 12, 9}, intSpcStdSpc)
        Assert.Equal(Of Short)({0, 2, 3}, intNofStdFlg)
    End Sub

    <Fact>
    Public Sub PourSequenceSavesCasesByDeck()
        NewBridge()
        Dim shown As String = Nothing
        Dim save = Fill(Of frmPourSequence)(
            Sub(p)
                ' One analysis and one deck are added, giving two runs over two decks, with grid
                ' row r holding deck r - 1.
                p.cmdAddAnalysis.PerformClick() : p.cmdAddDeck.PerformClick()
                ' Columns 2 to 4 are modulus, stud stiffness and loading for analysis 1, and
                ' columns 5 to 7 the same for analysis 2. For example, row 2 column 5 = 4000
                ' becomes sngConcMod(2, 1).
                Type(p.PourGrid, p.txtText1, 2, 1, "60", "3600", "0", "0.5", "4000", "100", "0.6")
                ' Deck 2 lacks its analysis 1 stud stiffness, has "x" for its analysis 2 loading
                ' and has a 30 ft length: one cause for each of the three refusals in turn.
                Type(p.PourGrid, p.txtText1, 3, 1, "30", "3600", "", "0.5", "4000", "100", "x")
                ' The checked box is saved as intSelfWt = 1.
                p.chkSelfWeight.Checked = True
                p.cmdSaveData.PerformClick()
                Type(p.PourGrid, p.txtText1, 3, 3, "0")
                p.cmdSaveData.PerformClick()
                Type(p.PourGrid, p.txtText1, 3, 7, "0.7")
                p.cmdSaveData.PerformClick()
                Type(p.PourGrid, p.txtText1, 3, 1, "40")
                p.cmdSaveData.PerformClick()
            End Sub)
        Dim cancel = Fill(Of frmPourSequence)(
            Sub(p)
                ' The self-weight box comes back checked, and deck 2's analysis 2 loading shows
                ' 0.7.
                shown = p.PourGrid.TextMatrix(3, 7) & " " & p.chkSelfWeight.Checked
                Type(p.PourGrid, p.txtText1, 3, 7, "5")
                p.cmdCancel.PerformClick()
            End Sub)
        Using answer As New DialogAnswer(save, "OK", "OK", "OK", cancel)
            Main.mnuPourSequence_Click(Nothing, Nothing)
            Main.mnuPourSequence_Click(Nothing, Nothing)
            Assert.Equal({"Missing Stud Stiff.(k/in) entry for Deck 2 of Analysis 1", "Please enter a real number for the Loading (k/ft) of Deck 2 of Analysis 2",
                          "The sum of the deck lengths is not equal to the bridge length"}, answer.Messages)
        End Using
        Assert.Equal("0.7 True", shown)
        Assert.Equal(Of Short)({2, 2, 1}, {intNofRuns, intNofDeck, intSelfWt})
        Assert.Equal(Of Double)({0, 60, 40}, dblLenofPour)
        ' These pick cells from both rows and both analyses. For example, sngStdStf(1, 1) = 0
        ' comes from row 2 column 3, and sngPourLoad(1, 2) = 0.5 from row 3 column 4.
        Assert.Equal(Of Single)({3600, 4000, 0, 100, 0.5, 0.7}, {sngConcMod(1, 2), sngConcMod(2, 1), sngStdStf(1, 1), sngStdStf(2, 2), sngPourLoad(1, 2), sngPourLoad(2, 2)})
    End Sub

    <Fact>
    Public Sub BucklingTakesOneToFiveModes()
        ' The new, empty project is left as it is, so the analysis refuses it for lack of a name.
        Main.mnuNewProject_Click(Nothing, Nothing)
        ' OK stores the modes; then the analysis's input check refuses the empty project.
        Dim save = Fill(Of frmBucklingAnalysis)(
            Sub(b)
                ' Empty, non-numeric and out-of-range 7 are three refusals by the dialog before 4
                ' is taken.
                For Each modes As String In {"", "x", "7", "4"}
                    b.txtNofEigen.Text = modes
                    b.cmdOkay.PerformClick()
                Next
            End Sub)
        ' There are four OKs: three for the dialog's refusals and one for the analysis refusal.
        Using answer As New DialogAnswer(save, "OK", "OK", "OK", "OK")
            Main.mnuBucklingAnalysis_Click(Nothing, Nothing)
            Assert.Equal({"Please enter the number of modes", "Please enter a real number for the number of modes",
                          "Please enter a number between one and five", "Please enter Project Name"}, answer.Messages)
        End Using
        ' Cancel keeps the last analysis's kind, and the dialog is let go.
        blnBuckle = False
        Dim shown As Form = Nothing
        ' The dialog is kept as a Form, so it can still be checked after it is shut.
        Using answer As New DialogAnswer(Fill(Of frmBucklingAnalysis)(Sub(b)
                                                                          shown = b
                                                                          b.txtNofEigen.Text = "2"
                                                                          b.cmdCancel.PerformClick()
                                                                      End Sub))
            Main.mnuBucklingAnalysis_Click(Nothing, Nothing)
        End Using
        ' The 4 from the OK above remains, and the 2 typed before cancelling is dropped.
        Assert.Equal(4, intNofEigvecs)
        Assert.False(blnBuckle)
        ' This shows that the dialog was released on cancel.
        Assert.True(shown.IsDisposed)
    End Sub

    <Fact>
    Public Sub ArrowKeysMoveTheEditedCell()
        NewBridge()
        ' The stud data are set directly, so the grid opens with row 1 = 60, 12, 2 and row 2 = 40,
        ' 9, 3.
        intNofStdSpc = 2 : dblLenStdSpc = {0, 60, 40} : intSpcStdSpc = {0, 12, 9} : intNofStdFlg = {0, 2, 3}
        Dim cells As New List(Of String)
        Dim places As New List(Of Drawing.Point)
        ' OnKeyDown is Protected on Control, so reflection is used to raise a key press on the
        ' edit box.
        Dim press = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim presses = Fill(Of frmStud)(
            Sub(s)
                ' Trace from 1,1: Up and Left stay put at the top-left edge, Right goes to 1,2,
                ' and Down to 2,2. A second Down stays on the last row, Right goes to 2,3, and a
                ' last Right stays on the last column.
                For Each key As Keys In {Keys.Up, Keys.Left, Keys.Right, Keys.Down, Keys.Down, Keys.Right, Keys.Right}
                    press.Invoke(s.txtText1, {New KeyEventArgs(key)})
                    ' The box text is read after each key to check that it shows the cell the box
                    ' now sits over.
                    cells.Add(s.StudGrid.Row & "," & s.StudGrid.Col & " " & s.txtText1.Text)
                    places.Add(s.txtText1.Location)
                Next
                ' The dialog is cancelled, so the key presses save nothing.
                s.cmdCancel06.PerformClick()
            End Sub)
        Using answer As New DialogAnswer(presses)
            Main.mnuStuds_Click(Nothing, Nothing)
        End Using
        Assert.Equal({"1,1 60", "1,1 60", "1,2 12", "2,2 9", "2,2 9", "2,3 3", "2,3 3"}, cells)
        ' The box moved right on the first real move and down on the next, so it follows the
        ' current cell on screen.
        Assert.True(places(2).X > places(1).X AndAlso places(3).Y > places(2).Y)
    End Sub
End Class

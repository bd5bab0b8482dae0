''' <summary>
''' The Results windows, each opened through its menu on a sample project analysed in-process,
''' its buttons clicked as a user would; a plot's chart is looked at before it is closed.
''' </summary>
Public Class ResultWindowTests
    ''' <summary>
    ''' This is the shared default main window, and its Results menus open the windows under test.
    ''' </summary>
    Private ReadOnly Main As frmMain = frmMain.DefInstance
    ' An assertion that fails inside a dialog step is kept here and thrown once the dialog is shut.
    Private Failure As Exception

    ' A step that does what it says to the window of type T, then closes it.
    Private Function Look(Of T As Form)(ByVal act As Action(Of T)) As Action(Of Form)
        ' The catch lets the step reach Close after any exception, so a failed assertion does not
        ' leave the window open and the test waiting.
        Return Sub(dialog As Form)
                   Try
                       act(DirectCast(dialog, T))
                   Catch ex As Exception
                       ' Only the first failure is kept; any later ones in the same test are
                       ' dropped.
                       If Failure Is Nothing Then Failure = ex
                   End Try
                   dialog.Close()
               End Sub
    End Function

    Private Sub Open(ByVal menu As EventHandler, ByVal ParamArray steps() As Object)
        ' The steps are passed on as given: the result window's own step, followed by a step for
        ' each plot window it opens, in the order they appear.
        Using answer As New DialogAnswer(steps)
            menu(Nothing, Nothing)
            ' The result windows are expected to open without showing any message box.
            Assert.Empty(answer.Messages)
        End Using
        ' The failure is thrown here, after the window is shut, so the test reports the original
        ' assertion.
        If Failure IsNot Nothing Then Throw Failure
    End Sub

    ' Checks the chart that a plot button shows: type, title, axis titles, run legend, the label
    ' of the last point and the value of the last run there.
    Private Function Plot(ByVal type As MSChart20Lib.VtChChartType, ByVal title As String, ByVal xTitle As String, ByVal yTitle As String, ByVal rows As Integer, ByVal lastLabel As String, ByVal last As Func(Of Single)) As Action(Of Form)
        Return Look(Of frmGraph1)(Sub(graph)
                                      With graph.MSChart1
                                          Assert.Equal(type, .chartType)
                                          Assert.Equal(title, .Title.Text)
                                          Assert.Equal(xTitle, .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text)
                                          Assert.Equal(yTitle, .Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text)
                                          ' The chart has one column per run and one row per point
                                          ' or brace.
                                          Assert.Equal(intOutNofRuns, CInt(.ColumnCount))
                                          Assert.Equal(rows, CInt(.RowCount))
                                          ' The last run and last row are selected, so the labels
                                          ' and value read next belong to that corner of the
                                          ' chart's data.
                                          .Column = CShort(intOutNofRuns)
                                          .Row = CShort(rows)
                                          Assert.Equal("Run " & intOutNofRuns, .ColumnLabel)
                                          Assert.Equal(lastLabel, .RowLabel)
                                          ' The value is compared to 4 decimal places, because the
                                          ' chart returns its data as a Double.
                                          Assert.Equal(last(), CDbl(.Data), 4)
                                      End With
                                  End Sub)
    End Function

    ' A line chart along the girder, a point every 2 ft.
    Private Function Chart(ByVal title As String, ByVal yTitle As String, ByVal rows As Integer, ByVal last As Func(Of Single)) As Action(Of Form)
        ' The last point's label is its location, so 26 rows give (26 - 1) * 2 = 50.
        Return Plot(MSChart20Lib.VtChChartType.VtChChartType2dLine, title, "Location (ft)", yTitle, rows, CStr((rows - 1) * 2), last)
    End Function

    ' A bar chart of brace forces, a bar group per brace.
    Private Function BarChart(ByVal title As String, ByVal xTitle As String, ByVal braces As Integer, ByVal last As Func(Of Single)) As Action(Of Form)
        ' Bars are labelled by brace number, so the last label is the count itself.
        Return Plot(MSChart20Lib.VtChChartType.VtChChartType2dBar, title, xTitle, "Axial Force (kips)", braces, CStr(braces), last)
    End Function

    <Fact>
    Public Sub DeflectionsTablesAndPlots()
        AnalysisTests.Analyse("OneGirderStraight", False)
        Open(AddressOf Main.mnuDeflections_Click,
             Look(Of frmDeflections)(Sub(w)
                                         w.cmdIncDeflect.PerformClick()
                                         Assert.Equal("Incremental Deflections (in)", w.lblDeflect.Text)
                                         ' Row 26 is section 26, at (26 - 1) * 2 = 50 ft, and
                                         ' column 2 holds run 2.
                                         Assert.Equal("50", w.DeflectionGrid.get_TextMatrix(26, 0))
                                         Assert.Equal(CStr(sngIncDeflect(2, 26)), w.DeflectionGrid.get_TextMatrix(26, 2))
                                         w.cmdTotDeflect.PerformClick()
                                         Assert.Equal(CStr(sngTotDeflect(2, 26)), w.DeflectionGrid.get_TextMatrix(26, 2))
                                         ' The two plot clicks open the two chart windows that the
                                         ' Chart steps after this one check, in the same order.
                                         w.cmdPlotIncDeflect.PerformClick()
                                         w.cmdPlotTotDeflect.PerformClick()
                                     End Sub),
             Chart("Incremental Deflections", "Deflection (in)", intCsec, Function() sngIncDeflect(intOutNofRuns, intCsec)),
             Chart("Total Deflections", "Deflection (in)", intCsec, Function() sngTotDeflect(intOutNofRuns, intCsec)))
    End Sub

    <Fact>
    Public Sub RotationsOfCurvedGirders()
        AnalysisTests.Analyse("TwoGirdersCurved", False)
        Open(AddressOf Main.mnuCsecRot_Click,
             Look(Of frmRotations)(Sub(w)
                                       w.cmdIncRotation.PerformClick()
                                       Assert.Equal(CStr(sngIncRotation(2, 26)), w.RotationGrid.get_TextMatrix(26, 2))
                                       w.cmdTotRotation.PerformClick()
                                       Assert.Equal("Total Rotations (rad)", w.lblRotation.Text)
                                       ' A non-zero value is checked first, so the match below
                                       ' cannot pass on a grid of zeros against a zero value.
                                       Assert.NotEqual("0", w.RotationGrid.get_TextMatrix(26, 2))
                                       Assert.Equal(CStr(sngTotRotation(2, 26)), w.RotationGrid.get_TextMatrix(26, 2))
                                       w.cmdPlotTotRotation.PerformClick()
                                   End Sub),
             Chart("Total Rotations", "Rotation (rad)", intCsec, Function() sngTotRotation(intOutNofRuns, intCsec)))
    End Sub

    <Fact>
    Public Sub CrossSectionalForcesFollowTheOption()
        AnalysisTests.Analyse("OneGirderStraight", False)
        Open(AddressOf Main.mnuCSecForces_Click,
             Look(Of frmCsecForces)(Sub(w)
                                        w.cmdTabMoment.PerformClick()
                                        Assert.Equal(CStr(sngIncMoment(2, 26)), w.CsecForGrid.get_TextMatrix(26, 2))
                                        ' Checking Total switches the table already shown to
                                        ' totals without pressing its button again.
                                        w.optTotal.Checked = True
                                        Assert.Equal("Total Moment (kip-ft)", w.lblCsecFor.Text)
                                        Assert.Equal(CStr(sngTotMoment(2, 26)), w.CsecForGrid.get_TextMatrix(26, 2))
                                        w.cmdTabShear.PerformClick()
                                        Assert.Equal(CStr(sngTotShear(2, 5)), w.CsecForGrid.get_TextMatrix(5, 2))
                                        ' The shear plot draws the negated total shear, hence the
                                        ' minus sign in the expected last value.
                                        w.cmdPlotShear.PerformClick()
                                    End Sub),
             Chart("Total Shear Force Diagram", "Shear Force (kips)", intCsec, Function() -sngTotShear(intOutNofRuns, intCsec)))
    End Sub

    <Fact>
    Public Sub StressesAtAChosenPoint()
        AnalysisTests.Analyse("OneGirderStraight", False)
        Open(AddressOf Main.mnuStress_Click,
             Look(Of frmStress)(Sub(w)
                                    ' One girder gives 26 points to choose from.
                                    Assert.Equal(26, w.cboPoint.Items.Count)
                                    ' Index 4 is Point 5.
                                    w.cboPoint.SelectedIndex = 4
                                    w.cmdTabNormal.PerformClick()
                                    Assert.Equal("Incremental Normal Stress (ksi), Point 5", w.lblStress.Text)
                                    Assert.Equal("5", w.StressGrid.get_TextMatrix(3, 0))
                                    Assert.NotEqual("0", w.StressGrid.get_TextMatrix(3, 2))
                                    ' The first index is 1 for normal and 2 for shear (see the
                                    ' shear check below), then run, section and point. Here that
                                    ' is normal, run 2, section 3 and point 5, at grid cell (3,
                                    ' 2).
                                    Assert.Equal(CStr(sngIncStress(1, 2, 3, 5)), w.StressGrid.get_TextMatrix(3, 2))
                                    w.optTotal.Checked = True
                                    w.cmdTabShear.PerformClick()
                                    ' The total shear table is checked at the next-to-last
                                    ' section, for run 2 and point 5.
                                    Assert.Equal(CStr(sngTotStress(2, 2, intCsec - 1, 5)), w.StressGrid.get_TextMatrix(intCsec - 1, 2))
                                End Sub))
    End Sub

    <Fact>
    Public Sub SupportReactionsOfOneGirder()
        AnalysisTests.Analyse("OneGirderStraight", False)
        Open(AddressOf Main.mnuReactions_Click,
             Look(Of frmReactions)(Sub(w)
                                       ' The grid row is the support and column 2 is run 2, for
                                       ' the only girder.
                                       Assert.Equal(CStr(sngIncReactions(2, 1, 1)), w.ReactionGrid.get_TextMatrix(1, 2))
                                       w.optTotal.Checked = True
                                       ' The option switches to totals, and the last support's row
                                       ' is checked.
                                       Assert.Equal(CStr(sngTotReactions(2, intNofSupport, 1)), w.ReactionGrid.get_TextMatrix(intNofSupport, 2))
                                   End Sub))
    End Sub

    ' After a buckling analysis only the totals are offered; two girders take their own paths.
    <Fact>
    Public Sub AfterBucklingTwoGirdersShowTotals()
        AnalysisTests.Analyse("TwoGirdersCurved", True)
        Open(AddressOf Main.mnuDeflections_Click,
             Look(Of frmDeflections)(Sub(w)
                                         ' Or evaluates both sides, and the assertion holds only
                                         ' if both buttons are disabled.
                                         Assert.False(w.cmdIncDeflect.Enabled Or w.cmdPlotIncDeflect.Enabled)
                                         w.cmdTotDeflect.PerformClick()
                                         Assert.Equal("Deflections Prior to Buckling (in)", w.lblDeflect.Text)
                                         Assert.Equal(CStr(sngTotDeflect(2, 26)), w.DeflectionGrid.get_TextMatrix(26, 2))
                                     End Sub))
        Open(AddressOf Main.mnuStress_Click,
             Look(Of frmStress)(Sub(w)
                                    ' Two girders double the 26 points of one girder to 52.
                                    Assert.Equal(52, w.cboPoint.Items.Count)
                                    Assert.False(w.optIncremental.Enabled Or w.optTotal.Enabled)
                                    ' Index 39 is Point 40.
                                    w.cboPoint.SelectedIndex = 39
                                    w.cmdTabNormal.PerformClick()
                                    Assert.Equal("Normal Stress (ksi) Prior to Buckling, Point 40", w.lblStress.Text)
                                    Assert.NotEqual("0", w.StressGrid.get_TextMatrix(3, 2))
                                    Assert.Equal(CStr(sngTotStress(1, 2, 3, 40)), w.StressGrid.get_TextMatrix(3, 2))
                                End Sub))
        Open(AddressOf Main.mnuReactions_Click,
             Look(Of frmReactions)(Sub(w)
                                       Assert.Equal("Total Reactions (kips)", w.lblReactions.Text)
                                       ' With two girders, row 1 carries girder headings such as
                                       ' "Inside", so support 1's values sit on row 2.
                                       Assert.Equal("Inside", w.ReactionGrid.get_TextMatrix(1, 4))
                                       Assert.Equal(CStr(sngTotReactions(2, 1, 2)), w.ReactionGrid.get_TextMatrix(2, 4))
                                   End Sub))
    End Sub
    <Fact>
    Public Sub InternalBraceForcesOfAChosenMember()
        AnalysisTests.Analyse("TwoGirdersCurved", False)
        Open(AddressOf Main.mnuInternalBrc_Click,
             Look(Of frmInternalBrace)(Sub(w)
                                           ' There are four members to choose from, and index 1 is
                                           ' Member 2.
                                           Assert.Equal(4, w.lstMember.Items.Count)
                                           w.lstMember.SelectedIndex = 1
                                           w.cmdTabIncFor.PerformClick()
                                           Assert.Equal("Incremental Forces in Member 2 (kips)", w.lblIntBrc.Text)
                                           ' The grid has one row per brace plus a heading row.
                                           Assert.Equal(intOutNofIntBrc + 1, CInt(w.IntForGrid.Rows))
                                           Assert.NotEqual("0", w.IntForGrid.get_TextMatrix(1, 5))
                                           ' Cell (1, 5) holds brace 1, run 2, member 2.
                                           Assert.Equal(CStr(sngIncIntBrcF(2, 1, 2)), w.IntForGrid.get_TextMatrix(1, 5))
                                           w.cmdTabTotFor.PerformClick()
                                           Assert.Equal(CStr(sngTotIntBrcF(2, intOutNofIntBrc, 2)), w.IntForGrid.get_TextMatrix(intOutNofIntBrc, 5))
                                           w.cmdPlotIncFor.PerformClick()
                                       End Sub),
             BarChart("Incremental Internal Brace Forces in Member 2", "Brace Number", intOutNofIntBrc, Function() sngIncIntBrcF(intOutNofRuns, intOutNofIntBrc, 2)))
    End Sub
    <Fact>
    Public Sub ExternalAndTopLateralBraceForcesAfterBuckling()
        AnalysisTests.Analyse("TwoGirdersCurved", True)
        Open(AddressOf Main.mnuExternalBrc_Click,
             Look(Of frmExternalBrace)(Sub(w)
                                           Assert.Equal(5, w.lstMember.Items.Count)
                                           Assert.False(w.cmdTabIncFor.Enabled Or w.cmdPlotIncFor.Enabled)
                                           w.lstMember.SelectedIndex = 3
                                           w.cmdTabTotFor.PerformClick()
                                           Assert.Equal("Pre-Buckling Forces in Member 4 (kips)", w.lblExtBrc.Text)
                                           ' Column 3 + runs is the last run's column, and row 1
                                           ' is brace 1 of member 4 (index 3).
                                           Assert.NotEqual("0", w.ExtForGrid.get_TextMatrix(1, 3 + intOutNofRuns))
                                           Assert.Equal(CStr(sngTotExtBrcF(intOutNofRuns, 1, 4)), w.ExtForGrid.get_TextMatrix(1, 3 + intOutNofRuns))
                                           w.cmdPlotTotFor.PerformClick()
                                       End Sub),
             BarChart("Pre-Buckling External Brace Forces in Member 4", "Brace Number", intOutNofExtBrc, Function() sngTotExtBrcF(intOutNofRuns, intOutNofExtBrc, 4)))
        Open(AddressOf Main.mnuTopLateral_Click,
             Look(Of frmTopLateral)(Sub(w)
                                        Assert.False(w.cmdIncForces.Enabled Or w.cmdPlotIncFor.Enabled)
                                        w.cmdTotForces.PerformClick()
                                        Assert.Equal("Pre-Buckling Forces (kips)", w.lblTopLtrFor.Text)
                                        ' This is the last top lateral member's row, in the last
                                        ' run's column, 4 + runs.
                                        Assert.NotEqual("0", w.TplForGrid.get_TextMatrix(intOutNofTplBrc, 4 + intOutNofRuns))
                                        Assert.Equal(CStr(sngTotTplFor(intOutNofRuns, intOutNofTplBrc)), w.TplForGrid.get_TextMatrix(intOutNofTplBrc, 4 + intOutNofRuns))
                                        w.cmdPlotTotFor.PerformClick()
                                    End Sub),
             BarChart("Pre-Buckling Axial Forces In Top Lateral Members", "Member Number", intOutNofTplBrc, Function() sngTotTplFor(intOutNofRuns, intOutNofTplBrc)))
    End Sub

    ' Where the window shows the buckled shape in red, in its client area.
    Private Shared Function RedPixels(ByVal w As Form) As HashSet(Of Point)
        ' The client area is mapped to screen coordinates because the pixels are copied from the
        ' screen, so the window must be showing and uncovered.
        Dim area As Rectangle = w.RectangleToScreen(w.ClientRectangle)
        Dim found As New HashSet(Of Point)
        Using shot As New Bitmap(area.Width, area.Height), g As Graphics = Graphics.FromImage(shot)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
            For x As Integer = 0 To area.Width - 1
                For y As Integer = 0 To area.Height - 1
                    ' Only pixels of exactly Color.Red count; pixels of any other shade are
                    ' skipped.
                    If shot.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then found.Add(New Point(x, y))
                Next
            Next
        End Using
        Return found
    End Function

    ' At 0 ft the flanges are held; at 64 ft the second mode of the first run moves them.
    <Fact>
    Public Sub BuckledShapeOfOneAndOfTwoGirders()
        For Each project As String In {"OneGirderStraight", "TwoGirdersCurved"}
            AnalysisTests.Analyse(project, True)
            Open(AddressOf Main.mnuBuckledShape_Click,
                 Look(Of frmBuckledShape)(Sub(w)
                                              Assert.Equal(intOutNofRuns, w.lstAnalysis.Items.Count)
                                              Assert.Equal(intCsec, w.lstLocation.Items.Count)
                                              ' Switching the analysis refills the eigenvalue
                                              ' list, and item 1 is the second eigenvalue of the
                                              ' chosen run.
                                              w.lstAnalysis.SelectedIndex = 1
                                              Assert.Equal(CStr(sngEigenVals(2, 2)), w.lstEigenvalue.Items(1))
                                              w.lstAnalysis.SelectedIndex = 0
                                              Assert.Equal(CStr(sngEigenVals(1, 2)), w.lstEigenvalue.Items(1))
                                              ' Mode 2 is chosen while the location is still at 0
                                              ' ft, and its red pixels are taken as the held
                                              ' shape.
                                              w.lstEigenvalue.SelectedIndex = 1
                                              Dim held As HashSet(Of Point) = RedPixels(w)
                                              ' Index 32 is 32 * 2 = 64 ft.
                                              w.lstLocation.SelectedIndex = 32
                                              Assert.Equal("Second Mode Buckled Shape for Analysis 1 at 64 Feet", w.lblBuckle.Text)
                                              Dim buckled As HashSet(Of Point) = RedPixels(w)
                                              ' Both shapes must draw more than 100 red pixels,
                                              ' and the line below requires them to differ.
                                              Assert.True(held.Count > 100 And buckled.Count > 100)
                                              Assert.False(held.SetEquals(buckled))
                                          End Sub))
        Next
    End Sub

    ' A light second stage (0.0005 k/ft on the wet deck alone) buckles at an eigenvalue past a Short's range.
    <Fact>
    Public Sub BuckledShapeOfAnEigenvalueAbove32767()
        ' This step runs before the analysis: it sets analysis 2's loading on deck 1 to 0 and
        ' leaves only 0.0005 on deck 2.
        AnalysisTests.Analyse("OneGirderStraight", True, Sub()
                                                              sngPourLoad(2, 1) = 0
                                                              sngPourLoad(2, 2) = 0.0005
                                                          End Sub)
        Open(AddressOf Main.mnuBuckledShape_Click,
             Look(Of frmBuckledShape)(Sub(w)
                                          w.lstAnalysis.SelectedIndex = 1
                                          ' 32767 is Short.MaxValue, and the eigenvalue's text is
                                          ' given as the failure message.
                                          Assert.True(CSng(w.lstEigenvalue.Text) > 32767, w.lstEigenvalue.Text)
                                          Assert.Equal("First Mode Buckled Shape for Analysis 2 at 0 Feet", w.lblBuckle.Text)
                                          Assert.True(RedPixels(w).Count > 100)
                                      End Sub))
    End Sub

    ' A mode past the fifth has no plot; choosing it tells so once, and a repaint tells no more. Each
    ' message stops the plots till it is shut, lest the repaint its shutting brings show one more.
    <Fact>
    Public Sub BuckledShapeOfASixthModeTellsOnce()
        For Each project As String In {"OneGirderStraight", "TwoGirdersCurved"}
            ' Six modes are asked for, one more than the plots support.
            AnalysisTests.Analyse(project, True, Sub() intNofEigvecs = 6)
            ' The real girder count is kept, so it can be restored once the message is shut.
            Dim girders As Integer = intNgird
            ' The girder count is zero while the message closes, so the repaint its closing brings
            ' draws no plot.
            Dim shut As Action(Of Form) = Sub(box)
                                              intNgird = 0
                                              box.Close()
                                          End Sub
            Dim showSixth As Action(Of Form) = Look(Of frmBuckledShape)(Sub(w)
                                                                            ' Choosing mode 6 raises the message, which the
                                                                            ' first shut step answers.
                                                                            w.lstEigenvalue.SelectedIndex = 5
                                                                            ' The count is restored and a repaint is forced,
                                                                            ' which must neither draw red nor raise a second
                                                                            ' message.
                                                                            intNgird = girders
                                                                            w.Refresh()
                                                                            Assert.Empty(RedPixels(w))
                                                                        End Sub)
            ' The spare shut steps answer any further messages, which the Messages assertion then
            ' catches as extra.
            Using answer As New DialogAnswer(showSixth, shut, shut, shut, shut, shut, shut)
                Main.mnuBuckledShape_Click(Nothing, Nothing)
                Assert.Equal({"Mode 6 buckling is not supported"}, answer.Messages)
            End Using
            ' This test does not go through Open, so a failure caught in showSixth is thrown here.
            If Failure IsNot Nothing Then Throw Failure
        Next
    End Sub

    ' The extremes are those of the tables, with their locations; run m has columns 3m - 2 and 3m - 1.
    <Fact>
    Public Sub SummaryOfALinearAnalysisWithEveryBrace()
        AnalysisTests.Analyse("TwoGirdersCurved", buckle:=False)
        Open(AddressOf Main.mnuAnlySummary_Click,
             Look(Of frmAnlySummary)(Sub(w)
                                         Dim sections As IEnumerable(Of Integer) = Enumerable.Range(1, intCsec)
                                         ' OrderBy ascending and then First gives the section with
                                         ' the most negative total deflection of run 2; on a tie,
                                         ' the earliest section wins.
                                         Dim lowest As Integer = sections.OrderBy(Function(j) sngTotDeflect(2, j)).First()
                                         Assert.Equal("Total Downward Deflection (in)", w.SummaryGrid.get_TextMatrix(5, 0))
                                         ' Run 2's value is in column 3 * 2 - 2 = 4, and its
                                         ' location is in column 3 * 2 - 1 = 5.
                                         Assert.Equal(CStr(sngTotDeflect(2, lowest)), w.SummaryGrid.get_TextMatrix(5, 4))
                                         ' The location is (lowest - 1) * 2 ft, so section 26, for
                                         ' example, is at 50.
                                         Assert.Equal(CStr((lowest - 1) * 2), w.SummaryGrid.get_TextMatrix(5, 5))
                                         Assert.Equal(25 + 27, CInt(w.SummaryGrid.Rows))
                                         Assert.Equal("Incremental Negative Internal Brace Axial Force (kips)", w.SummaryGrid.get_TextMatrix(36, 0))
                                         ' This takes run 1 over all internal braces and their 4
                                         ' members; the minimum is shown in column 3 * 1 - 2 = 1.
                                         Dim forces As IEnumerable(Of Single) = From b In Enumerable.Range(1, intOutNofIntBrc), k In Enumerable.Range(1, 4) Select sngIncIntBrcF(1, b, k)
                                         Assert.Equal(CStr(forces.Min()), w.SummaryGrid.get_TextMatrix(36, 1))
                                     End Sub))
    End Sub

    ' After buckling only the totals and the eigenvalues are shown, rows closed up over the
    ' missing external brace group.
    <Fact>
    Public Sub SummaryAfterBucklingOfOneGirder()
        AnalysisTests.Analyse("OneGirderStraight", buckle:=True)
        Open(AddressOf Main.mnuAnlySummary_Click,
             Look(Of frmAnlySummary)(Sub(w)
                                         Assert.Equal("Maximum Quantities Prior to Buckling", w.lblTitle1.Text)
                                         ' The row count grows with the mode count, with one row
                                         ' per eigenvalue.
                                         Assert.Equal(15 + 10 + intNofEigvecs + 1, CInt(w.SummaryGrid.Rows))
                                         Assert.Equal("Positive Internal Brace Axial Force (kips)", w.SummaryGrid.get_TextMatrix(21, 0))
                                         Assert.Equal("Second Eigenvalue", w.SummaryGrid.get_TextMatrix(27, 0))
                                         ' The eigenvalue of run 2, mode 2 is shown in column 4 of
                                         ' its row.
                                         Assert.Equal(CStr(sngEigenVals(2, 2)), w.SummaryGrid.get_TextMatrix(27, 4))
                                     End Sub))
    End Sub
End Class

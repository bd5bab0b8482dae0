' Shows, for a chosen analysis run, buckling mode and location along the span, the deformed shape
' of one cross section or of two side-by-side cross sections drawn over their outlines. Load reads
' the buckled-shape output through ReadBuckledShape1 or ReadBuckledShape2, fills the three list
' boxes, and closes the form when there is nothing to show. Every selection change calls Refresh,
' so the Paint handler redraws with PlotBuckledShape1 or PlotBuckledShape2. Both plot routines
' read the current selections back from the lists and index the shared array sngBuckledShape with
' them. The geometry comes from shared values such as sngWebd, sngTopl, sngTfw, sngBotfl and
' sngOffset.
Option Strict Off
Option Explicit On

Friend Class frmBuckledShape
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default instance returned by DefInstance, shared by every caller that reaches the form
    ''' through it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmBuckledShape
    ''' <summary>
    ''' True only while the DefInstance getter is running the constructor, so that the constructor
    ''' adopts the new object as the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        ' An instance becomes the default only if none is set yet. That happens either because
        ' DefInstance is building it, or because this form type declares the assembly's entry
        ' point, in which case the first instance built wins.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the executing assembly has no entry point. The empty
                ' Catch ignores the resulting exception, so construction goes on without setting a
                ' default.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the shared instance and builds a new one when none exists or the old one has been
    ''' disposed, for example after Close on a form shown modelessly. The setter replaces the
    ''' instance without checking it.
    ''' </summary>
    Public Shared Property DefInstance() As frmBuckledShape
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' Set the flag before New so the constructor stores this object as the default,
                ' then clear it so later plain New calls do not.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBuckledShape()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBuckledShape)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the output and seeds the three lists. Each SetSelected(0, True) below raises the
    ''' list's SelectedIndexChanged handler, which calls Refresh.
    ''' </summary>
    Private Sub frmBuckledShape_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AnalysisInit As Short
        Dim EigenvalInit As Short
        Dim LocationInit As Short

        'read buckled shape output
        If intOutNofRuns <= 0 Or intCsec <= 1 Then
            ' Fewer than one run, or fewer than two cross-section locations, leaves nothing to
            ' browse, so the form closes itself before any list is filled.
            frmBuckledShape.DefInstance.Close()
            Exit Sub
        End If
        ' Any intGirderNum other than 1 or 2 skips reading, and the lists are then built from
        ' whatever the shared arrays already hold.
        If intGirderNum = 1 Then
            ReadBuckledShape1()
        ElseIf intGirderNum = 2 Then
            ReadBuckledShape2()
        End If

        'initialize tool boxes
        'initialize analysis listbox
        lstAnalysis.Items.Clear()
        For AnalysisInit = 1 To intOutNofRuns
            ' Items are the text "1" to "N" in order, so the plot routines can convert
            ' lstAnalysis.Text back to the analysis number, which equals SelectedIndex + 1.
            lstAnalysis.Items.Add(CStr(AnalysisInit))
        Next
        ' Selecting item 0 fires lstAnalysis_SelectedIndexChanged, which already fills the
        ' eigenvalue list for analysis 1. The block below clears it and builds the same contents
        ' again.
        lstAnalysis.SetSelected(0, True)


        'initialize eigenvalue listbox
        lstEigenvalue.Items.Clear()
        For EigenvalInit = 1 To intNofEigvecs
            ' Row 1 of sngEigenVals belongs to analysis 1 and the column is the mode number.
            ' SetSelected(0) below needs intNofEigvecs to be at least 1.
            lstEigenvalue.Items.Add(CStr(sngEigenVals(1, EigenvalInit)))
        Next
        lstEigenvalue.SetSelected(0, True)


        'initialize location listbox
        lstLocation.Items.Clear()
        For LocationInit = 1 To intCsec
            ' Item k shows 2 * (k - 1), so the locations read 0, 2, 4 and so on. The plot titles
            ' use the same formula with " Feet", so the fourth item shows "6" and its title says
            ' "at 6 Feet".
            lstLocation.Items.Add(CStr((LocationInit - 1) * 2))
        Next
        lstLocation.SetSelected(0, True)
    End Sub

    ''' <summary>
    ''' Redraws on every paint. The client size is taken from the default instance rather than from
    ''' Me, and intNgird chooses the one-section or two-section plot.
    ''' </summary>
    Private Sub frmBuckledShape_Paint(ByVal Sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim scrnwidth As Single
        Dim scrnheight As Single

        scrnwidth = frmBuckledShape.DefInstance.ClientRectangle.Width
        scrnheight = frmBuckledShape.DefInstance.ClientRectangle.Height
        'plot buckled shape
        If intNgird = 1 Then
            PlotBuckledShape1(scrnwidth, scrnheight)
        ElseIf intNgird = 2 Then
            PlotBuckledShape2(scrnwidth, scrnheight)
        End If
    End Sub
    Private Sub frmBuckledShape_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Closing the default instance also makes the next DefInstance call build a fresh form
        ' once this one is disposed.
        frmBuckledShape.DefInstance.Close()
    End Sub
    ''' <summary>
    ''' Eigenvalues differ per analysis, so the mode list is rebuilt from row SelectedIndex + 1 of
    ''' sngEigenVals.
    ''' </summary>
    Private Sub lstAnalysis_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAnalysis.SelectedIndexChanged
        Dim EigenvalInit As Short
        lstEigenvalue.Items.Clear()
        For EigenvalInit = 1 To intNofEigvecs
            lstEigenvalue.Items.Add(CStr(sngEigenVals(lstAnalysis.SelectedIndex + 1, EigenvalInit)))
        Next
        ' Selecting mode 1 fires the eigenvalue handler, which already repaints. The Refresh after
        ' it repaints a second time.
        lstEigenvalue.SetSelected(0, True)
        frmBuckledShape.DefInstance.Refresh()
    End Sub
    Private Sub lstEigenvalue_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstEigenvalue.SelectedIndexChanged
        ' SelectedIndex 5 or higher means mode 6 or above. The plot routines skip all drawing for
        ' such modes, so after this message the repaint shows an empty area, and lblBuckle keeps
        ' the title of the last mode that was drawn.
        If lstEigenvalue.SelectedIndex > 4 Then MsgBox("Mode " & lstEigenvalue.SelectedIndex + 1 & " buckling is not supported")
        frmBuckledShape.DefInstance.Refresh()

    End Sub
    Private Sub lstLocation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstLocation.SelectedIndexChanged
        frmBuckledShape.DefInstance.Refresh()
    End Sub

    ''' <summary>
    ''' Draws one cross-section outline in black, then the selected buckled shape in red as five
    ''' smooth curves through nodes of sngBuckledShape. The screen size comes in as w and h.
    ''' </summary>
    Private Sub PlotBuckledShape1(ByRef w As Single, ByRef h As Single)
        Dim i As Short
        Dim dx As Single
        Dim dy As Single
        Dim yscale As Single
        ' Draws with a Graphics object from CreateGraphics instead of the paint event's own. It
        ' and the pen are released at ExitPlotBuckleShape1 on every path.
        Dim Gfx As Graphics = Me.CreateGraphics
        Dim MyLine As New Pen(Color.Black, 1)
        Dim DrawCoord() As PointF
        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single
        Dim CurrentLocation As Short
        Dim CurrentEigen As Short
        Dim CurrentAnalysis As Short


        'find current selected analysis, eigenvalue and location
        CurrentAnalysis = CType(lstAnalysis.Text, Short)
        ' Mode and location are the 1-based positions in their lists and serve directly as the
        ' second and third indices of sngBuckledShape.
        CurrentEigen = lstEigenvalue.SelectedIndex + 1
        CurrentLocation = lstLocation.SelectedIndex + 1

        ' Only modes 1 to 5 have a title. Any higher mode draws nothing; the list's handler tells
        ' the user so once, when the mode is chosen.
        If (CurrentEigen = 1) Then
            ' For example, mode 1 of analysis 2 at the fourth location gives "First Mode Buckled
            ' Shape for Analysis 2 at 6 Feet".
            lblBuckle.Text = "First Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 2) Then
            lblBuckle.Text = "Second Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 3) Then
            lblBuckle.Text = "Third Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 4) Then
            lblBuckle.Text = "Fourth Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 5) Then
            lblBuckle.Text = "Fifth Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        Else
            ' Jumping to the label skips all drawing but still disposes the pen and the Graphics
            ' object.
            GoTo ExitPlotBuckleShape1
        End If


        'determine scaling info
        yscale = (h - 400) / sngWebd
        ' The scale first fits the web depth into h - 400 pixels. If the top width sngTopl +
        ' sngTfw would then be wider than w - 144, it fits that width instead. For example, h =
        ' 600 and sngWebd = 50 give 4. With w = 500 and a top width of 100, 400 > 356, so the
        ' scale becomes 3.56.
        If yscale * (sngTopl + sngTfw) > w - 144 Then
            yscale = (w - 144) / (sngTopl + sngTfw)
        End If
        ' The section is centred horizontally. When the height decides the scale, the web runs
        ' from y = 120 down to y = h - 280.
        dx = w / 2
        dy = 120 + (h - 400) / 2
        'left portion

        x1 = dx - 0.5 * (sngTopl + sngTfw) * yscale
        ' Each top flange is a horizontal segment sngTfw wide, centred at -sngTopl/2 or +sngTopl/2
        ' at the top of the web.
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * (sngTopl - sngTfw) * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * (sngTopl - sngTfw) * yscale
        x2 = dx + 0.5 * (sngTopl + sngTfw) * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        ' The webs slope from the top-flange centres at ±sngTopl/2 down to the ends of the bottom
        ' flange at ±sngBotfl/2.
        x1 = dx - 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        ' The bottom flange spans the full width sngBotfl at the bottom of the web.
        x1 = dx - 0.5 * sngBotfl * yscale
        y1 = dy + 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        'plots the buckled shape
        MyLine.Color = Color.Red
        MyLine.Width = 2

        ' Moves the origin to the centre of the bottom flange. Shape coordinates are taken as x to
        ' the right and y upward, so y is subtracted for screen space.
        dy = dy + 0.5 * sngWebd * yscale
        ' The five-point curve runs through nodes 1, 2, 9, 3 and 4 in that order. Fifth index 1
        ' holds x and 2 holds y.
        ReDim DrawCoord(4)
        ' 1st segment of top flange
        For i = 0 To 1
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 1, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 1, 2) * yscale
        Next i
        ' 1st segment of web
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 9, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 9, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i, 2) * yscale
        Next i
        ' DrawCurve draws a cardinal spline through every point, so the red line passes exactly
        ' through each node.
        Gfx.DrawCurve(MyLine, DrawCoord)

        ' 2nd segment of top flange
        For i = 0 To 1
            ' The second five-point curve uses nodes 5, 6, 33, 7 and 8.
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 5, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 5, 2) * yscale
        Next i
        ' 2nd segment of web
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 33, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 33, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 4, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 4, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)


        'bottom flange
        ReDim DrawCoord(8)
        ' The nine-point runs cover nodes 9 to 17, 17 to 25 and 25 to 33. Each run shares its end
        ' node with the next, and nodes 9 and 33 also appear in the two five-point curves, so all
        ' the curves join.
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 9, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 9, 2) * yscale
        Next i

        Gfx.DrawCurve(MyLine, DrawCoord)

        'left edge and right edges
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 17, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 17, 2) * yscale
        Next i

        Gfx.DrawCurve(MyLine, DrawCoord)

        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 25, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 25, 2) * yscale
        Next i

        Gfx.DrawCurve(MyLine, DrawCoord)

ExitPlotBuckleShape1:
        ' The pen and the Graphics object are released here on every path, including the early
        ' GoTo for modes above 5.
        MyLine.Dispose()
        Gfx.Dispose()
    End Sub
    ''' <summary>
    ''' Draws two identical section outlines placed sngOffset either side of the screen centre, then
    ''' two buckled shapes. The second shape uses the node numbers of the first shifted by 33.
    ''' </summary>
    Private Sub PlotBuckledShape2(ByRef w As Single, ByRef h As Single)
        Dim i As Short
        Dim dx As Single
        Dim dy As Single
        Dim yscale As Single
        Dim Gfx As Graphics = Me.CreateGraphics
        Dim MyLine As New Pen(Color.Black, 1)
        Dim DrawCoord() As PointF
        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single
        Dim CurrentLocation As Short
        Dim CurrentEigen As Short
        Dim CurrentAnalysis As Short


        'find current selected analysis, eigenvalue and location
        CurrentAnalysis = CType(lstAnalysis.Text, Short)
        CurrentEigen = lstEigenvalue.SelectedIndex + 1
        CurrentLocation = lstLocation.SelectedIndex + 1

        If (CurrentEigen = 1) Then
            lblBuckle.Text = "First Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 2) Then
            lblBuckle.Text = "Second Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 3) Then
            lblBuckle.Text = "Third Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 4) Then
            lblBuckle.Text = "Fourth Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        ElseIf (CurrentEigen = 5) Then
            lblBuckle.Text = "Fifth Mode Buckled Shape for Analysis " & CurrentAnalysis & " at " & 2 * (CurrentLocation - 1) & " Feet"
        Else
            GoTo ExitPlotBuckleShape2
        End If


        'determine scaling info
        yscale = (w - 144) / (2 * sngOffset + sngTopl + sngTfw)
        ' The scale first fits the total width 2 * sngOffset + sngTopl + sngTfw into w - 144. If
        ' the web depth would then exceed h - 304, it fits the depth instead. For example, w =
        ' 800, sngOffset = 60 and a top width of 100 give 656 / 220 ≈ 2.98. With h = 500 and
        ' sngWebd = 50, 149 < 196, so the scale stays.
        If yscale * sngWebd > h - 304 Then
            yscale = (h - 304) / sngWebd
        End If

        ' When the height decides the scale, the web runs from y = 72 down to y = h - 232.
        dy = 72 + (h - 304) / 2
        ' left plate girder
        dx = w / 2 - sngOffset * yscale

        'left portion
        x1 = dx - 0.5 * (sngTopl + sngTfw) * yscale
        ' The left outline is the same five-line shape as in PlotBuckledShape1, centred at w / 2 -
        ' sngOffset * yscale.
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * (sngTopl - sngTfw) * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * (sngTopl - sngTfw) * yscale
        x2 = dx + 0.5 * (sngTopl + sngTfw) * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx - 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx - 0.5 * sngBotfl * yscale
        y1 = dy + 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)


        ' right plate girder
        dx = w / 2 + sngOffset * yscale


        'left portion
        x1 = dx - 0.5 * (sngTopl + sngTfw) * yscale
        ' The right outline repeats the same lines centred at w / 2 + sngOffset * yscale.
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * (sngTopl - sngTfw) * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * (sngTopl - sngTfw) * yscale
        x2 = dx + 0.5 * (sngTopl + sngTfw) * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx - 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx - 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx + 0.5 * sngTopl * yscale
        y1 = dy - 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = dy + 0.5 * sngWebd * yscale
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        x1 = dx - 0.5 * sngBotfl * yscale
        y1 = dy + 0.5 * sngWebd * yscale
        x2 = dx + 0.5 * sngBotfl * yscale
        y2 = y1
        Gfx.DrawLine(MyLine, x1, y1, x2, y2)

        'plot buckled shape
        ' DRAW LINK 1
        MyLine.Color = Color.Red
        MyLine.Width = 2

        ' Both buckled shapes use the midpoint between the sections as their origin, at
        ' bottom-flange level. Their x values therefore already include each section's offset.
        dx = w / 2
        dy = dy + 0.5 * sngWebd * yscale
        ' The first shape uses exactly the node layout of PlotBuckledShape1: nodes 1, 2, 9, 3, 4,
        ' then 5, 6, 33, 7, 8, then 9 to 17, 17 to 25 and 25 to 33.
        ReDim DrawCoord(4)
        For i = 0 To 1
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 1, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 1, 2) * yscale
        Next i
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 9, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 9, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 1
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 5, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 5, 2) * yscale
        Next i
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 33, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 33, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 4, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 4, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        ReDim DrawCoord(8)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 9, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 9, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 17, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 17, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 25, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 25, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)

        ' DRAW LINK 2

        ReDim DrawCoord(4)
        ' The second shape is the first pattern plus 33: nodes 34, 35, 42, 36, 37, then 38, 39,
        ' 66, 40, 41, then the runs 42 to 50, 50 to 58 and 58 to 66.
        For i = 0 To 1
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 34, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 34, 2) * yscale
        Next i
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 42, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 42, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 33, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 33, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 1
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 38, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 38, 2) * yscale
        Next i
        DrawCoord(2).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 66, 1) * yscale
        DrawCoord(2).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, 66, 2) * yscale
        For i = 3 To 4
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 37, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 37, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        ReDim DrawCoord(8)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 42, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 42, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 50, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 50, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)
        For i = 0 To 8
            DrawCoord(i).X = dx + sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 58, 1) * yscale
            DrawCoord(i).Y = dy - sngBuckledShape(CurrentAnalysis, CurrentEigen, CurrentLocation, i + 58, 2) * yscale
        Next i
        Gfx.DrawCurve(MyLine, DrawCoord)

ExitPlotBuckleShape2:
        ' The pen and the Graphics object are released here, whether the shapes were drawn or
        ' skipped for a mode above 5.
        MyLine.Dispose()
        Gfx.Dispose()
    End Sub
End Class

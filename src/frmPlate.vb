' Edits three lists of plate segments, for the web, the bottom flange and the top flange, each
' segment holding a length in feet and a thickness in inches. Load copies the shared counts and
' arrays into three FlexGrid controls. Each grid gets one floating text box laid over its current
' cell, which copies every edit back into that cell. Add and remove buttons change the rows and
' keep column 0 numbered 1..n, while the form-level counters track how many data rows each grid
' holds. Save checks every cell, then checks each list's total length against dblLgbr, and only
' then overwrites the shared counts and arrays and closes with OK; Cancel closes without writing
' anything.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmPlate
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Backing field for the default instance. DefInstance creates it lazily, and the constructor
    ''' can also claim it.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmPlate
    ''' <summary>
    ''' True only while DefInstance is running New, so the constructor knows to register itself as
    ''' the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns the shared default form, building a new one when none exists or the last one was
    ''' disposed. After a Close, the next access therefore gets a fresh form that reloads from the
    ''' shared counts.
    ''' </summary>
    Public Shared Property DefInstance() As frmPlate
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPlate()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPlate)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Public Shared Property IsInitializing() As Object
        Get
        End Get
        Set(ByVal Value As Object)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Data rows currently in the web, bottom flange and top flange grids. They stay separate from
    ''' the shared counts until a save passes, and every add, remove and validation loop uses them
    ''' as the last data row index.
    ''' </summary>
    Dim intWebFrm As Short
    Dim intBtfFrm As Short
    Dim intTpfFrm As Short

    Public Sub New()
        MyBase.New()

        ' A form created outside DefInstance becomes the default only when no default exists yet.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' It is claimed only if this class declares the program entry point. The Catch
                ' absorbs the failure when EntryPoint is Nothing, as it is for a library assembly.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' KeyDown is wired by hand rather than with Handles. Each handler passes the key to
        ' MoveGridCell for its own grid.
        AddHandler txtText1.KeyDown, AddressOf txtText1_KeyDown
        AddHandler txtText2.KeyDown, AddressOf txtText2_KeyDown
        AddHandler txtText3.KeyDown, AddressOf txtText3_KeyDown
    End Sub

    ''' <summary>
    ''' Fills the three grids in the same order: data rows from the shared arrays, then headers and
    ''' layout, then the zero-row case, and finally the edit box is placed on row 1, column 1.
    ''' </summary>
    Private Sub frmPlate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim c As Short

        ' The box stays hidden until PositionTextBox1 places it. It shares the grid's font so
        ' typed text lines up with the cell text.
        txtText1.Visible = False
        txtText1.Font = WebGrid.Font

        WebGrid.Cols = 3
        WebGrid.FixedCols = 1
        intWebFrm = intNofWebThk

        ' Row 0 holds the headers, so n segments need n + 1 rows. For example, 3 segments give
        ' Rows = 4, with data in rows 1..3 and column 0 showing 1, 2, 3.
        If intNofWebThk > 0 Then
            WebGrid.Rows = intNofWebThk + 1
            WebGrid.FixedRows = 1
            For c = 1 To intNofWebThk
                WebGrid.set_TextMatrix(c, 0, c)
                WebGrid.set_TextMatrix(c, 1, dblLenWebThk(c))
                WebGrid.set_TextMatrix(c, 2, sngThkWebThk(c))
            Next c
        End If

        WebGrid.set_TextMatrix(0, 1, "Length (ft)")
        WebGrid.set_TextMatrix(0, 2, "Thickness (in)")
        WebGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        WebGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        WebGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        WebGrid.set_ColWidth(0, 800)
        WebGrid.set_ColWidth(2, 1095)
        ' The form is shown before the box is positioned and focused, because Focus only takes
        ' effect on a visible control.
        Me.Show()

        ' With no stored segments, the grid is cut to the header row alone, which cannot stay
        ' fixed. FixedRows drops to 0, one blank row numbered 1 is appended, and then the header
        ' is fixed again. The counter becomes 1 so save validation covers this blank row.
        If intNofWebThk = 0 Then
            WebGrid.Rows = 1
            WebGrid.FixedRows = 0
            WebGrid.AddItem(1 & vbTab & Nothing & vbTab & Nothing)
            WebGrid.FixedRows = 1
            intWebFrm = 1
        End If

        ' Selects the first length cell and loads its text into the edit box, so editing starts
        ' there.
        WebGrid.Col = 1
        WebGrid.Row = 1
        txtText1.Text = WebGrid.Text
        Call PositionTextBox1()

        ' The bottom flange grid repeats the web setup, using txtText2 and intBtfFrm.
        txtText2.Visible = False
        txtText2.Font = BtfGrid.Font

        BtfGrid.Cols = 3
        BtfGrid.FixedCols = 1
        intBtfFrm = intNofBtfThk

        If intNofBtfThk > 0 Then
            BtfGrid.Rows = intNofBtfThk + 1
            BtfGrid.FixedRows = 1
            For c = 1 To intNofBtfThk
                BtfGrid.set_TextMatrix(c, 0, c)
                BtfGrid.set_TextMatrix(c, 1, dblLenBtfThk(c))
                BtfGrid.set_TextMatrix(c, 2, sngThkBtfThk(c))
            Next c
        End If

        BtfGrid.set_TextMatrix(0, 1, "Length (ft)")
        BtfGrid.set_TextMatrix(0, 2, "Thickness (in)")
        BtfGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        BtfGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        BtfGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        BtfGrid.set_ColWidth(0, 800)
        BtfGrid.set_ColWidth(2, 1095)
        Me.Show()

        If intNofBtfThk = 0 Then
            BtfGrid.Rows = 1
            BtfGrid.FixedRows = 0
            BtfGrid.AddItem(1 & vbTab & Nothing & vbTab & Nothing)
            BtfGrid.FixedRows = 1
            intBtfFrm = 1
        End If

        BtfGrid.Col = 1
        BtfGrid.Row = 1
        txtText2.Text = BtfGrid.Text
        Call PositionTextBox2()

        ' The top flange grid repeats the setup with txtText3. Because PositionTextBox3 runs last,
        ' txtText3 ends up holding the focus when Load returns.
        txtText3.Visible = False
        txtText3.Font = TpfGrid.Font

        TpfGrid.Cols = 3
        TpfGrid.FixedCols = 1
        intTpfFrm = intNofTpfThk

        If intNofTpfThk > 0 Then
            TpfGrid.Rows = intNofTpfThk + 1
            TpfGrid.FixedRows = 1
            For c = 1 To intNofTpfThk
                TpfGrid.set_TextMatrix(c, 0, c)
                TpfGrid.set_TextMatrix(c, 1, dblLenTpfThk(c))
                TpfGrid.set_TextMatrix(c, 2, sngThkTpfThk(c))
            Next c
        End If
        TpfGrid.set_TextMatrix(0, 1, "Length (ft)")
        TpfGrid.set_TextMatrix(0, 2, "Thickness (in)")
        TpfGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        TpfGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        TpfGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) 'Center Horizontally
        TpfGrid.set_ColWidth(0, 800)
        TpfGrid.set_ColWidth(2, 1095)
        Me.Show()
        If intNofTpfThk = 0 Then
            TpfGrid.Rows = 1
            TpfGrid.FixedRows = 0
            TpfGrid.AddItem(1 & vbTab & Nothing & vbTab & Nothing)
            TpfGrid.FixedRows = 1
            intTpfFrm = 1
        End If

        TpfGrid.Col = 1
        TpfGrid.Row = 1
        txtText3.Text = TpfGrid.Text
        Call PositionTextBox3()

    End Sub

    Private Sub frmPlate_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
    End Sub

    ''' <summary>
    ''' Appends blank web rows. The number of rows comes from txtAddWebThk, whose KeyPress filter
    ''' passes keys through InputInteger.
    ''' </summary>
    Private Sub cmdAddWebThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddWebThk.Click
        Dim c As Short

        ' An empty box (which compares equal to Nothing) adds nothing.
        If txtAddWebThk.Text = Nothing Then
            Exit Sub
        End If

        ' New rows continue the numbering after the current last row. For example, 3 rows plus an
        ' entry of 2 appends rows numbered 4 and 5.
        For c = intWebFrm + 1 To intWebFrm + CShort(txtAddWebThk.Text)
            WebGrid.AddItem(CStr(c) & vbTab & Nothing & vbTab & Nothing)
            ' The fixed column and header row are set again after each append. This restores the
            ' fixed header after a remove has left the grid as a lone unfixed header row.
            WebGrid.FixedCols = 1
            WebGrid.FixedRows = 1
        Next c
        ' The counter grows by the same amount, so it still equals the last data row index (5 in
        ' the example above).
        intWebFrm = intWebFrm + CShort(txtAddWebThk.Text)

        ' Clearing the entry keeps a second click from adding the rows again.
        txtAddWebThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Deletes the web row whose number is typed in txtRemWebThk and renumbers the rows below it.
    ''' </summary>
    Private Sub cmdRemWebThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemWebThk.Click
        Dim c As Short

        If txtRemWebThk.Text = Nothing Then
            Exit Sub
        End If

        ' Only numbers from 1 to the current row count are acted on. Anything else just clears the
        ' entry box.
        If CShort(txtRemWebThk.Text) <= intWebFrm And CShort(txtRemWebThk.Text) > 0 Then
            ' The edit box is hidden because the cell it covers may move up or disappear.
            txtText1.Visible = False
            ' FixedRows is dropped to 0 so RemoveItem can delete even the only remaining data row.
            WebGrid.FixedRows = 0
            WebGrid.RemoveItem(CShort(txtRemWebThk.Text))
            ' Renumbers the rows that shifted up. For example, removing row 2 of 4 leaves labels
            ' 1, 3, 4; the loop runs c = 2 to 3 and rewrites them as 1, 2, 3.
            For c = CShort(txtRemWebThk.Text) To intWebFrm - 1
                WebGrid.set_TextMatrix(c, 0, c)
            Next c
            intWebFrm = intWebFrm - 1
            ' The header is fixed again only while a data row remains. With none left, the header
            ' row is the only row and stays unfixed until the next add.
            If intWebFrm <> 0 Then
                WebGrid.FixedRows = 1
            End If
        End If

        txtRemWebThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same as cmdAddWebThk_Click, for the bottom flange grid and intBtfFrm.
    ''' </summary>
    Private Sub cmdAddBtfThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddBtfThk.Click
        Dim c As Short

        If txtAddBtfThk.Text = Nothing Then
            Exit Sub
        End If

        For c = intBtfFrm + 1 To intBtfFrm + CShort(txtAddBtfThk.Text)
            BtfGrid.AddItem(CStr(c) & vbTab & Nothing & vbTab & Nothing)
            BtfGrid.FixedCols = 1
            BtfGrid.FixedRows = 1
        Next c
        intBtfFrm = intBtfFrm + CShort(txtAddBtfThk.Text)

        txtAddBtfThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same as cmdRemWebThk_Click, for the bottom flange grid, with its edit box txtText2.
    ''' </summary>
    Private Sub cmdRemBtfThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemBtfThk.Click
        Dim c As Short

        If txtRemBtfThk.Text = Nothing Then
            Exit Sub
        End If

        If CShort(txtRemBtfThk.Text) <= intBtfFrm And CShort(txtRemBtfThk.Text) > 0 Then
            txtText2.Visible = False
            BtfGrid.FixedRows = 0
            BtfGrid.RemoveItem(CShort(txtRemBtfThk.Text))
            For c = CShort(txtRemBtfThk.Text) To intBtfFrm - 1
                BtfGrid.set_TextMatrix(c, 0, c)
            Next c
            intBtfFrm = intBtfFrm - 1
            If intBtfFrm <> 0 Then
                BtfGrid.FixedRows = 1
            End If
        End If

        txtRemBtfThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same as cmdAddWebThk_Click, for the top flange grid and intTpfFrm.
    ''' </summary>
    Private Sub cmdAddTpfThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddTpfThk.Click
        Dim c As Short

        If txtAddTpfThk.Text = Nothing Then
            Exit Sub
        End If

        For c = intTpfFrm + 1 To intTpfFrm + CShort(txtAddTpfThk.Text)
            TpfGrid.AddItem(CStr(c) & vbTab & Nothing & vbTab & Nothing)
            TpfGrid.FixedCols = 1
            TpfGrid.FixedRows = 1
        Next c
        intTpfFrm = intTpfFrm + CShort(txtAddTpfThk.Text)

        txtAddTpfThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Same as cmdRemWebThk_Click, for the top flange grid, with its edit box txtText3.
    ''' </summary>
    Private Sub cmdRemTpfThk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemTpfThk.Click
        Dim c As Short

        If txtRemTpfThk.Text = Nothing Then
            Exit Sub
        End If

        If CShort(txtRemTpfThk.Text) <= intTpfFrm And CShort(txtRemTpfThk.Text) > 0 Then
            txtText3.Visible = False
            TpfGrid.FixedRows = 0
            TpfGrid.RemoveItem(CShort(txtRemTpfThk.Text))
            For c = CShort(txtRemTpfThk.Text) To intTpfFrm - 1
                TpfGrid.set_TextMatrix(c, 0, c)
            Next c
            intTpfFrm = intTpfFrm - 1
            If intTpfFrm <> 0 Then
                TpfGrid.FixedRows = 1
            End If
        End If

        txtRemTpfThk.Text = Nothing

    End Sub

    ''' <summary>
    ''' Checks all three grids in stages: blank lengths, then blank thicknesses, then non-numeric
    ''' lengths and thicknesses, then zero values, then each total length. Any failure shows one
    ''' message naming the row and jumps to label 100. The shared data is then left unchanged and
    ''' the form stays open.
    ''' </summary>
    Private Sub cmdSaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveData.Click
        Dim c As Short
        Dim dblSum As Double
        Dim s As String
        Dim intFirstWeb, intFirstBtf, intFirstTpflg As Short

        ' All three grids are checked from data row 1, since row 0 holds the headers.
        intFirstWeb = 1
        intFirstBtf = 1
        intFirstTpflg = 1

        For c = intFirstWeb To intWebFrm
            ' A blank cell compares equal to Nothing, so any empty length is caught before
            ' conversion.
            If WebGrid.get_TextMatrix(c, 1) = Nothing Then
                s = "Missing length entry for Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        For c = intFirstWeb To intWebFrm
            If WebGrid.get_TextMatrix(c, 2) = Nothing Then
                s = "Missing thickness entry for Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If BtfGrid.get_TextMatrix(c, 1) = Nothing Then
                s = "Missing length entry for Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If BtfGrid.get_TextMatrix(c, 2) = Nothing Then
                s = "Missing thickness entry for Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If TpfGrid.get_TextMatrix(c, 1) = Nothing Then
                s = "Missing length entry for Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If TpfGrid.get_TextMatrix(c, 2) = Nothing Then
                s = "Missing thickness entry for Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Missing Input")
                GoTo 100
            End If
        Next c

        ' IsNumeric runs before any CSng or CDbl below, so those conversions only ever see numeric
        ' text.
        For c = intFirstWeb To intWebFrm
            If IsNumeric(WebGrid.get_TextMatrix(c, 1)) = False Then
                s = "Please enter a real number for the length of Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If IsNumeric(BtfGrid.get_TextMatrix(c, 1)) = False Then
                s = "Please enter a real number for the length of Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If IsNumeric(TpfGrid.get_TextMatrix(c, 1)) = False Then
                s = "Please enter a real number for the length of Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstWeb To intWebFrm
            If IsNumeric(WebGrid.get_TextMatrix(c, 2)) = False Then
                s = "Please enter a real number for the thickness of Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If IsNumeric(BtfGrid.get_TextMatrix(c, 2)) = False Then
                s = "Please enter a real number for the thickness of Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If IsNumeric(TpfGrid.get_TextMatrix(c, 2)) = False Then
                s = "Please enter a real number for the thickness of Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        ' Rejects any length or thickness that converts to zero.
        For c = intFirstWeb To intWebFrm
            If CSng(WebGrid.get_TextMatrix(c, 1)) = 0 Then
                s = "Please enter a nonzero value for the length of Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If CSng(BtfGrid.get_TextMatrix(c, 1)) = 0 Then
                s = "Please enter a nonzero value for the length of Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If CSng(TpfGrid.get_TextMatrix(c, 1)) = 0 Then
                s = "Please enter a nonzero value for the length of Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstWeb To intWebFrm
            If CSng(WebGrid.get_TextMatrix(c, 2)) = 0 Then
                s = "Please enter a nonzero value for the thickness of Web Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstBtf To intBtfFrm
            If CSng(BtfGrid.get_TextMatrix(c, 2)) = 0 Then
                s = "Please enter a nonzero value for the thickness of Bottom Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        For c = intFirstTpflg To intTpfFrm
            If CSng(TpfGrid.get_TextMatrix(c, 2)) = 0 Then
                s = "Please enter a nonzero value for the thickness of Top Flange Property " & CStr(c)
                MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
                GoTo 100
            End If
        Next c

        ' Each grid's lengths must add up to within 0.1 of dblLgbr. For example, with dblLgbr =
        ' 100, lengths 40 and 60.05 total 100.05 and pass, but a total of 100.2 fails.
        dblSum = 0
        For c = intFirstWeb To intWebFrm
            dblSum = dblSum + CDbl(WebGrid.get_TextMatrix(c, 1))
        Next c

        If dblSum < dblLgbr - 0.1 Or dblSum > dblLgbr + 0.1 Then
            s = "The sum of the lengths of the Webs is not equal to the Bridge Length"
            MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
            GoTo 100
        End If

        dblSum = 0
        For c = intFirstBtf To intBtfFrm
            dblSum = dblSum + CDbl(BtfGrid.get_TextMatrix(c, 1))
        Next c

        If dblSum < dblLgbr - 0.1 Or dblSum > dblLgbr + 0.1 Then
            s = "The sum of the lengths of the Bottom Flanges is not equal to the Bridge Length"
            MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
            GoTo 100
        End If

        dblSum = 0
        For c = intFirstTpflg To intTpfFrm
            dblSum = dblSum + CDbl(TpfGrid.get_TextMatrix(c, 1))
        Next c

        If dblSum < dblLgbr - 0.1 Or dblSum > dblLgbr + 0.1 Then
            s = "The sum of the lengths of the Top Flanges is not equal to the Bridge Length"
            MsgBox(s, MsgBoxStyle.Critical, "Invalid Input")
            GoTo 100
        End If

        ' Writing back starts only after every check has passed. The form counter becomes the
        ' shared count.
        intNofWebThk = intWebFrm
        If intNofWebThk > 0 Then
            ' ReDim sizes each array to indexes 0..n, and rows 1..n fill indexes 1..n, matching
            ' how Load reads them. With zero rows the arrays are not resized.
            ReDim dblLenWebThk(intNofWebThk)
            ReDim sngThkWebThk(intNofWebThk)
            For c = 1 To intNofWebThk
                dblLenWebThk(c) = CDbl(WebGrid.get_TextMatrix(c, 1))
                sngThkWebThk(c) = CSng(WebGrid.get_TextMatrix(c, 2))
            Next c
        End If

        intNofBtfThk = intBtfFrm
        If intNofBtfThk > 0 Then
            ReDim dblLenBtfThk(intNofBtfThk)
            ReDim sngThkBtfThk(intNofBtfThk)
            For c = 1 To intNofBtfThk
                dblLenBtfThk(c) = CDbl(BtfGrid.get_TextMatrix(c, 1))
                sngThkBtfThk(c) = CSng(BtfGrid.get_TextMatrix(c, 2))
            Next c
        End If

        intNofTpfThk = intTpfFrm
        If intNofTpfThk > 0 Then
            ReDim dblLenTpfThk(intNofTpfThk)
            ReDim sngThkTpfThk(intNofTpfThk)
            For c = 1 To intNofTpfThk
                dblLenTpfThk(c) = CDbl(TpfGrid.get_TextMatrix(c, 1))
                sngThkTpfThk(c) = CSng(TpfGrid.get_TextMatrix(c, 2))
            Next c
        End If

        ' DialogResult is set to OK before Close, so a caller that shows the form as a dialog can
        ' tell a save from a cancel.
        frmPlate.DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
        frmPlate.DefInstance.Close()
100:
    End Sub

    ''' <summary>
    ''' Closes the default instance without copying the grids, so the shared counts and arrays keep
    ''' their earlier values.
    ''' </summary>
    Private Sub cmdCancel04_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel04.Click
        Call frmPlate.DefInstance.Close()
    End Sub

    ''' <summary>
    ''' Lays the edit box exactly over the current web cell. CellLeft and CellTop are in twips and
    ''' measured from the grid, so the grid's pixel offset is turned into twips, added, and the sum
    ''' turned back into pixels. For example, at 15 twips per pixel, Left 20 px is 300 twips; with
    ''' CellLeft 800, the total of 1100 twips becomes about 73 px.
    ''' </summary>
    Private Sub PositionTextBox1()
        txtText1.Left = VB6.TwipsToPixelsX(WebGrid.CellLeft + VB6.PixelsToTwipsX(WebGrid.Left))
        txtText1.Top = VB6.TwipsToPixelsY(WebGrid.CellTop + VB6.PixelsToTwipsY(WebGrid.Top))
        txtText1.Width = VB6.TwipsToPixelsX(WebGrid.CellWidth)
        txtText1.Height = VB6.TwipsToPixelsY(WebGrid.CellHeight)
        txtText1.Visible = True
        txtText1.Focus()
    End Sub

    ''' <summary>
    ''' Same overlay for the bottom flange grid and txtText2.
    ''' </summary>
    Private Sub PositionTextBox2()
        txtText2.Left = VB6.TwipsToPixelsX(BtfGrid.CellLeft + VB6.PixelsToTwipsX(BtfGrid.Left))
        txtText2.Top = VB6.TwipsToPixelsY(BtfGrid.CellTop + VB6.PixelsToTwipsY(BtfGrid.Top))
        txtText2.Width = VB6.TwipsToPixelsX(BtfGrid.CellWidth)
        txtText2.Height = VB6.TwipsToPixelsY(BtfGrid.CellHeight)
        txtText2.Visible = True
        txtText2.Focus()
    End Sub

    ''' <summary>
    ''' Same overlay for the top flange grid and txtText3.
    ''' </summary>
    Private Sub PositionTextBox3()
        txtText3.Left = VB6.TwipsToPixelsX(TpfGrid.CellLeft + VB6.PixelsToTwipsX(TpfGrid.Left))
        txtText3.Top = VB6.TwipsToPixelsY(TpfGrid.CellTop + VB6.PixelsToTwipsY(TpfGrid.Top))
        txtText3.Width = VB6.TwipsToPixelsX(TpfGrid.CellWidth)
        txtText3.Height = VB6.TwipsToPixelsY(TpfGrid.CellHeight)
        txtText3.Visible = True
        txtText3.Focus()
    End Sub

    ''' <summary>
    ''' The key is passed through InputInteger, and a result of 0 marks the event handled so the
    ''' character is dropped. The add and remove boxes below work the same way.
    ''' </summary>
    Private Sub txtAddWebThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddWebThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtAddBtfThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddBtfThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtAddTpfThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddTpfThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtRemWebThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemWebThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtRemBtfThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemBtfThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtRemTpfThk_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemTpfThk.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies each change in the edit box into the grid's current cell, keeping the cell and the
    ''' box in step.
    ''' </summary>
    Private Sub txtText1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText1.TextChanged
        If IsInitializing = True Then Exit Sub
        ' A Short compared with Nothing compares with 0. Row 0 is the header and column 0 holds
        ' the row numbers, so neither is ever written from the box.
        If WebGrid.Row = Nothing Or WebGrid.Col = Nothing Then
            Exit Sub
        End If
        WebGrid.Text = txtText1.Text
    End Sub

    Private Sub txtText2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText2.TextChanged
        If IsInitializing = True Then Exit Sub
        If BtfGrid.Row = Nothing Or BtfGrid.Col = Nothing Then
            Exit Sub
        End If
        BtfGrid.Text = txtText2.Text
    End Sub

    Private Sub txtText3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText3.TextChanged
        If IsInitializing = True Then Exit Sub
        If TpfGrid.Row = Nothing Or TpfGrid.Col = Nothing Then
            Exit Sub
        End If
        TpfGrid.Text = txtText3.Text
    End Sub


    ''' <summary>
    ''' Length (column 1) and thickness (column 2) keys are filtered through InputReal. In any other
    ''' column the key passes unchanged, and a result of 0 discards it.
    ''' </summary>
    Private Sub txtText1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If WebGrid.Col = 1 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If WebGrid.Col = 2 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtText2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If BtfGrid.Col = 1 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If BtfGrid.Col = 2 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtText3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText3.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If TpfGrid.Col = 1 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If TpfGrid.Col = 2 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each time the grid moves to another cell, the box is loaded with that cell's text and moved
    ''' over it. The order matters: the text is set before the box is shown.
    ''' </summary>
    Private Sub WebGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WebGrid.EnterCell
        txtText1.Text = WebGrid.Text
        Call PositionTextBox1()
    End Sub

    Private Sub BtfGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtfGrid.EnterCell
        txtText2.Text = BtfGrid.Text
        Call PositionTextBox2()
    End Sub

    Private Sub TpfGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TpfGrid.EnterCell
        txtText3.Text = TpfGrid.Text
        Call PositionTextBox3()
    End Sub

    ''' <summary>
    ''' Scrolling moves the cells out from under the box, so it is hidden until the next EnterCell
    ''' places it again.
    ''' </summary>
    Private Sub WebGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WebGrid.Scroll
        txtText1.Visible = False
    End Sub

    Private Sub BtfGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtfGrid.Scroll
        txtText2.Visible = False
    End Sub

    Private Sub TpfGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TpfGrid.Scroll
        txtText3.Visible = False
    End Sub
    ''' <summary>
    ''' When MoveGridCell reports that it handled the key, the EnterCell handler is called directly
    ''' so the box reloads and follows the new current cell.
    ''' </summary>
    Private Sub txtText1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If MoveGridCell(WebGrid, eventArgs.KeyCode) Then
            WebGrid_EnterCell(WebGrid, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Same as txtText1_KeyDown, for the bottom flange grid.
    ''' </summary>
    Private Sub txtText2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If MoveGridCell(BtfGrid, eventArgs.KeyCode) Then
            BtfGrid_EnterCell(BtfGrid, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Same as txtText1_KeyDown, for the top flange grid.
    ''' </summary>
    Private Sub txtText3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If MoveGridCell(TpfGrid, eventArgs.KeyCode) Then
            TpfGrid_EnterCell(TpfGrid, New System.EventArgs())
        End If
    End Sub
End Class

' Fills four editable grids from shared arrays and counts when the form loads: internal bracing,
' external bracing, top bracing and web stiffeners. Handlers then append blank rows by count,
' append evenly spaced rows between two locations, or write one area value down a grid's area
' column. Each grid has a form-side row counter (intIbrcFrm, intEbrcFrm, intTbrcFrm, intWbstFrm)
' that Load seeds from the stored count and every add handler advances, so row numbering and the
' fill loops rely on Load having run first. Cell editing uses overlay text boxes that the
' PositionTextBox methods place over the selected cell.
Option Strict Off
Option Explicit On

Partial Friend Class frmBracing
	Inherits System.Windows.Forms.Form
        ''' <summary>
        ''' Returns one shared form instance, building a new one only when none exists or the
        ''' previous one has been disposed. m_InitializingDefInstance is True only while that
        ''' constructor call runs. The setter replaces the stored instance outright.
        ''' </summary>
        Public Shared Property DefInstance() As frmBracing
            Get
                If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                    m_InitializingDefInstance = True
                    m_vb6FormDefInstance = New frmBracing()
                    m_InitializingDefInstance = False
                End If
                DefInstance = m_vb6FormDefInstance
            End Get
            Set(ByVal Value As frmBracing)
                m_vb6FormDefInstance = Value
            End Set
        End Property

        ''' <summary>
        ''' Both accessors are empty, so reading this property yields Nothing and assigned values
        ''' are discarded.
        ''' </summary>
        Public Shared Property IsInitializing() As Object
            Get
            End Get
            Set(ByVal Value As Object)
            End Set
        End Property

        ''' <summary>
        ''' Runs the same sequence for each of the four grids: size the grid, seed the form counter,
        ''' write one row per stored entry, write headers, show the form, then put the overlay text
        ''' box on the first data cell. The external section runs only when intNgird is not 1.
        ''' </summary>
        Private Sub frmBracing_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
            Dim i As Short

            'Populate the internal bracing grid

            txtText1.Visible = False
            ' The overlay text box takes the grid's font so text typed into it matches the cell
            ' beneath.
            txtText1.Font = IntBrcGrid.Font

            IntBrcGrid.Cols = 4
            IntBrcGrid.FixedCols = 1

            ' With no stored entries the grid keeps just one row, which holds the headers written
            ' below, and that row is not marked fixed.
            If intNofIntBrc = 0 Then
                IntBrcGrid.Rows = 1
                IntBrcGrid.FixedRows = 0
            End If

            ' The form counter starts equal to the stored count. From here on only this counter
            ' tracks how many data rows the grid has.
            intIbrcFrm = intNofIntBrc

            If intNofIntBrc > 0 Then
                ' Row 0 is the header and rows 1..n hold the entries, matching the 1-based stored
                ' arrays. For example, 3 internal braces give Rows = 4.
                IntBrcGrid.Rows = intNofIntBrc + 1
                IntBrcGrid.FixedRows = 1
                For i = 1 To intNofIntBrc
                    ' Column 0 shows the 1-based entry number. Columns 1 to 3 hold the location,
                    ' the type and the area, converted to text.
                    IntBrcGrid.set_TextMatrix(i, 0, CStr(i))
                    IntBrcGrid.set_TextMatrix(i, 1, CStr(dblLocIntBrc(i)))
                    IntBrcGrid.set_TextMatrix(i, 2, CStr(intTypeIntBrc(i)))
                    IntBrcGrid.set_TextMatrix(i, 3, CStr(sngAreaIntBrc(i)))
                Next i
            End If

            ' Headers are written after the row count is set, so row 0 exists whether or not any
            ' entries were loaded.
            IntBrcGrid.set_TextMatrix(0, 1, "Location (ft)")
            IntBrcGrid.set_TextMatrix(0, 2, "Type")
            IntBrcGrid.set_TextMatrix(0, 3, "Area (sq.in.)")
            IntBrcGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            IntBrcGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            IntBrcGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            IntBrcGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            ' The form is shown before the first data cell is selected and the overlay text box is
            ' positioned over it.
            Me.Show()

            If intNofIntBrc > 0 Then
                ' Selects the first data cell (row 1, location column) and copies its text into
                ' the overlay. This happens only when at least one data row exists, because the
                ' empty grid has no row 1.
                IntBrcGrid.Col = 1
                IntBrcGrid.Row = 1
                txtText1.Text = IntBrcGrid.Text
                PositionTextBox1()
            End If

            'Populate the external bracing grid

            If intNgird = 1 Then
                ' When intNgird is 1, the external bracing tab is disabled and its grid is emptied
                ' (Rows = 0). intEbrcFrm is not reseeded on this path, so it keeps whatever value
                ' it already held.
                _BracingTab3_TabPage1.Enabled = False
                txtText2.Visible = False
                ExtBrcGrid.Col = 0
                ExtBrcGrid.Rows = 0
            Else
                txtText2.Visible = False
                txtText2.Font = ExtBrcGrid.Font

                ExtBrcGrid.Cols = 4
                ExtBrcGrid.FixedCols = 1

                If intNofExtBrc = 0 Then
                    ExtBrcGrid.Rows = 1
                    ExtBrcGrid.FixedRows = 0
                End If

                ' Seeds the external counter exactly as the internal section does.
                intEbrcFrm = intNofExtBrc

                If intNofExtBrc > 0 Then
                    ExtBrcGrid.Rows = intNofExtBrc + 1
                    ExtBrcGrid.FixedRows = 1
                    For i = 1 To intNofExtBrc
                        ExtBrcGrid.set_TextMatrix(i, 0, CStr(i))
                        ExtBrcGrid.set_TextMatrix(i, 1, CStr(dblLocExtBrc(i)))
                        ExtBrcGrid.set_TextMatrix(i, 2, CStr(intTypeExtBrc(i)))
                        ExtBrcGrid.set_TextMatrix(i, 3, CStr(sngAreaExtBrc(i)))
                    Next i
                End If

                ExtBrcGrid.set_TextMatrix(0, 1, "Location (ft)")
                ExtBrcGrid.set_TextMatrix(0, 2, "Type")
                ExtBrcGrid.set_TextMatrix(0, 3, "Area (sq.in.)")
                ExtBrcGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                ExtBrcGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                ExtBrcGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                ExtBrcGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

                Me.Show()


                If intNofExtBrc > 0 Then
                    ExtBrcGrid.Col = 1
                    ExtBrcGrid.Row = 1
                    txtText2.Text = ExtBrcGrid.Text
                    PositionTextBox2()
                End If
            End If

            'Populate the top bracing grid

            txtText3.Visible = False
            txtText3.Font = TplBrcGrid.Font
            ' Top bracing needs five columns because each entry spans a start and an end location
            ' instead of a single location.
            TplBrcGrid.Cols = 5
            TplBrcGrid.FixedCols = 1

            If intNofTplBrc = 0 Then
                TplBrcGrid.Rows = 1
                TplBrcGrid.FixedRows = 0
            End If

            intTbrcFrm = intNofTplBrc

            If intNofTplBrc > 0 Then
                TplBrcGrid.Rows = intNofTplBrc + 1
                TplBrcGrid.FixedRows = 1

                For i = 1 To intNofTplBrc
                    TplBrcGrid.set_TextMatrix(i, 0, CStr(i))
                    ' Columns 1 and 2 take the start and end locations, column 3 the type and
                    ' column 4 the area. This puts the area one column further right than in the
                    ' internal and external grids.
                    TplBrcGrid.set_TextMatrix(i, 1, CStr(dblLoc1TplBrc(i)))
                    TplBrcGrid.set_TextMatrix(i, 2, CStr(dblLoc2TplBrc(i)))
                    TplBrcGrid.set_TextMatrix(i, 3, CStr(intTypeTplBrc(i)))
                    TplBrcGrid.set_TextMatrix(i, 4, CStr(sngAreaTplBrc(i)))
                Next i
            End If

            TplBrcGrid.set_TextMatrix(0, 1, "Start (ft)")
            TplBrcGrid.set_TextMatrix(0, 2, "End (ft)")
            TplBrcGrid.set_TextMatrix(0, 3, "Type")
            TplBrcGrid.set_TextMatrix(0, 4, "Area (sq.in.)")
            TplBrcGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            TplBrcGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            TplBrcGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            TplBrcGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            TplBrcGrid.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            Me.Show()

            If intNofTplBrc > 0 Then
                TplBrcGrid.Col = 1
                TplBrcGrid.Row = 1
                txtText3.Text = TplBrcGrid.Text
                PositionTextBox3()
            End If

            'Populate the webbed stiffeners grid

            txtText4.Visible = False
            txtText4.Font = WebStfGrid.Font
            ' The web stiffener grid has no type column. Its columns are location, width and
            ' thickness.
            WebStfGrid.Cols = 4
            WebStfGrid.FixedCols = 1

            If intNofWebStf = 0 Then
                WebStfGrid.Rows = 1
                WebStfGrid.FixedRows = 0
            End If

            intWbstFrm = intNofWebStf

            If intNofWebStf > 0 Then
                WebStfGrid.Rows = intNofWebStf + 1
                WebStfGrid.FixedRows = 1
                For i = 1 To intNofWebStf
                    WebStfGrid.set_TextMatrix(i, 0, CStr(i))
                    WebStfGrid.set_TextMatrix(i, 1, CStr(dblLocWebStf(i)))
                    WebStfGrid.set_TextMatrix(i, 2, CStr(sngWidthWebStf(i)))
                    WebStfGrid.set_TextMatrix(i, 3, CStr(sngThWebStf(i)))
                Next i
            End If

            WebStfGrid.set_TextMatrix(0, 1, "Location (ft)")
            WebStfGrid.set_TextMatrix(0, 2, "Width (in)")
            WebStfGrid.set_TextMatrix(0, 3, "Thickness")
            WebStfGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            WebStfGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            WebStfGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            WebStfGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

            Me.Show()


            If intNofWebStf > 0 Then
                WebStfGrid.Col = 1
                WebStfGrid.Row = 1
                txtText4.Text = WebStfGrid.Text
                PositionTextBox4()
            End If
        End Sub

        Private Sub frmBracing_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        End Sub

        ''' <summary>
        ''' Appends the number of blank rows typed in txtAddIntBrc and numbers them after the rows
        ''' already present. An empty box adds nothing.
        ''' </summary>
        Private Sub cmdAddIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddIntBrc.Click

            If txtAddIntBrc.Text = vbNullString Then
                Exit Sub
            End If

            Dim i As Short
            ' The loop bounds are evaluated once. For example, with intIbrcFrm = 3 and an entry of
            ' 2, rows numbered 4 and 5 are added.
            For i = intIbrcFrm + 1 To intIbrcFrm + CShort(txtAddIntBrc.Text)
                ' Each new row is a tab-separated string: number, blank location, type defaulted
                ' to "1", blank area.
                IntBrcGrid.AddItem(CStr(i) & vbTab & vbNullString & vbTab & "1" & vbTab & vbNullString)
                ' Fixed row and column are set again after each add. A grid loaded with no entries
                ' had FixedRows = 0, and it becomes 1 here once a data row exists below the
                ' header.
                IntBrcGrid.FixedCols = 1
                IntBrcGrid.FixedRows = 1
            Next i

            ' The counter advances by the same amount as the rows just added, so the next add
            ' continues the numbering.
            intIbrcFrm = intIbrcFrm + CShort(txtAddIntBrc.Text)
            txtAddIntBrc.Text = vbNullString

        End Sub

        ''' <summary>
        ''' Same as the internal add, applied to the external grid and its counter. New rows also
        ''' default to type "1".
        ''' </summary>
        Private Sub cmdAddExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddExtBrc.Click
            If txtAddExtBrc.Text = vbNullString Then
                Exit Sub
            End If

            Dim i As Short
            For i = intEbrcFrm + 1 To intEbrcFrm + CShort(txtAddExtBrc.Text)
                ExtBrcGrid.AddItem(CStr(i) & vbTab & vbNullString & vbTab & "1" & vbTab & vbNullString)
                ExtBrcGrid.FixedCols = 1
                ExtBrcGrid.FixedRows = 1
            Next i

            intEbrcFrm = intEbrcFrm + CShort(txtAddExtBrc.Text)
            txtAddExtBrc.Text = vbNullString
        End Sub

        ''' <summary>
        ''' New top bracing rows get blank start, end, type and area cells. Unlike internal and
        ''' external bracing, no default type is filled in.
        ''' </summary>
        Private Sub cmdAddTplBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddTplBrc.Click
            If txtAddTplBrc.Text = vbNullString Then
                Exit Sub
            End If

            Dim i As Short
            For i = intTbrcFrm + 1 To intTbrcFrm + CShort(txtAddTplBrc.Text)
                TplBrcGrid.AddItem(CStr(i) & vbTab & vbNullString & vbTab & vbNullString & vbTab & vbNullString & vbTab & vbNullString)
                TplBrcGrid.FixedCols = 1
                TplBrcGrid.FixedRows = 1
            Next i

            intTbrcFrm = intTbrcFrm + CShort(txtAddTplBrc.Text)
            txtAddTplBrc.Text = vbNullString

        End Sub

        ''' <summary>
        ''' New web stiffener rows leave location, width and thickness blank.
        ''' </summary>
        Private Sub cmdAddWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddWebStf.Click

            If txtAddWebStf.Text = vbNullString Then
                Exit Sub
            End If

            Dim i As Short
            For i = intWbstFrm + 1 To intWbstFrm + CShort(txtAddWebStf.Text)
                WebStfGrid.AddItem(CStr(i) & vbTab & vbNullString & vbTab & vbNullString & vbTab & vbNullString)
                WebStfGrid.FixedCols = 1
                WebStfGrid.FixedRows = 1
            Next i

            intWbstFrm = intWbstFrm + CShort(txtAddWebStf.Text)
            txtAddWebStf.Text = vbNullString

        End Sub

        ''' <summary>
        ''' Writes one area value into column 3 of every internal data row, rows 1 through
        ''' intIbrcFrm. The value is parsed as Single and converted back to text, so "2.50" is
        ''' stored as "2.5".
        ''' </summary>
        Private Sub cmdAreaIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAreaIntBrc.Click

            Dim i As Short

            If txtAreaIntBrc.Text = vbNullString Then
                Exit Sub
            End If

            For i = 1 To intIbrcFrm
                IntBrcGrid.set_TextMatrix(i, 3, CStr(CSng(txtAreaIntBrc.Text)))
            Next i

            ' The overlay text box is hidden after the fill, and the input box is cleared.
            txtText1.Visible = False
            txtAreaIntBrc.Text = vbNullString

        End Sub

        Private Sub cmdAreaExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAreaExtBrc.Click

            Dim i As Short

            If txtAreaExtBrc.Text = vbNullString Then
                Exit Sub
            End If


            ' The loop bound is intEbrcFrm, the counter used for external rows. On the intNgird =
            ' 1 path that counter was not reseeded in Load.
            For i = 1 To intEbrcFrm
                ExtBrcGrid.set_TextMatrix(i, 3, CStr(CSng(txtAreaExtBrc.Text)))
            Next i
            txtText2.Visible = False
            txtAreaExtBrc.Text = vbNullString

        End Sub
        Private Sub cmdAreaTplBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAreaTplBrc.Click

            Dim i As Short

            If txtAreaTplBrc.Text = vbNullString Then
                Exit Sub
            End If

            ' Top bracing keeps the area in column 4, so the fill writes there rather than column
            ' 3.
            For i = 1 To intTbrcFrm
                TplBrcGrid.set_TextMatrix(i, 4, CStr(CSng(txtAreaTplBrc.Text)))
            Next i

            txtText3.Visible = False
            txtAreaTplBrc.Text = vbNullString

        End Sub
        ''' <summary>
        ''' Adds a chosen number of internal braces spaced evenly strictly between two locations. An
        ''' empty count, a zero count, a missing start or end, or an end not greater than the start
        ''' clears all three inputs and adds nothing.
        ''' </summary>
        Private Sub cmdEsIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEsIntBrc.Click

            Dim i As Short
            Dim dblIntBrcIncr As Single
            Dim dblIntBrcLoc As Single

            If txtEsIntBrcNum.Text = vbNullString Then
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CShort(txtEsIntBrcNum.Text) = 0 Then
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsIntBrcL1.Text = vbNullString Then
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsIntBrcL2.Text = vbNullString Then
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CSng(txtEsIntBrcL2.Text) <= CSng(txtEsIntBrcL1.Text) Then
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
                Exit Sub
            Else
                ' Dividing by n + 1 leaves out both endpoints. For example, start 0, end 100 and n
                ' = 3 give an increment of 25 and locations 25, 50 and 75. Both the increment and
                ' the location are Single values.
                dblIntBrcIncr = (CSng(txtEsIntBrcL2.Text) - CSng(txtEsIntBrcL1.Text)) / (CSng(txtEsIntBrcNum.Text) + 1)
                dblIntBrcLoc = CSng(txtEsIntBrcL1.Text)
                For i = intIbrcFrm + 1 To intIbrcFrm + CShort(txtEsIntBrcNum.Text)
                    ' The location advances before each row is added, so the first row is start +
                    ' increment and not the start itself.
                    dblIntBrcLoc = dblIntBrcLoc + dblIntBrcIncr
                    IntBrcGrid.AddItem(CStr(i) & vbTab & CStr(dblIntBrcLoc) & vbTab & "1" & vbTab & vbNullString)
                    IntBrcGrid.FixedCols = 1
                    IntBrcGrid.FixedRows = 1
                Next i
                ' The counter advances by n and the three inputs are cleared, which is the only
                ' path that adds rows.
                intIbrcFrm = intIbrcFrm + CShort(txtEsIntBrcNum.Text)
                txtEsIntBrcNum.Text = vbNullString
                txtEsIntBrcL1.Text = vbNullString
                txtEsIntBrcL2.Text = vbNullString
            End If

        End Sub
        ''' <summary>
        ''' Same guards and spacing as the internal version, applied to the external grid and
        ''' intEbrcFrm. New rows get type "1" and a blank area.
        ''' </summary>
        Private Sub cmdEsExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEsExtBrc.Click
            Dim i As Short
            Dim dblExtBrcIncr As Single
            Dim dblExtBrcLoc As Single

            If txtEsExtBrcNum.Text = vbNullString Then
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CShort(txtEsExtBrcNum.Text) = 0 Then
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsExtBrcL1.Text = vbNullString Then
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsExtBrcL2.Text = vbNullString Then
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CSng(txtEsExtBrcL2.Text) <= CSng(txtEsExtBrcL1.Text) Then
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
                Exit Sub
            Else
                ' Example: start 10, end 40 and n = 2 give an increment of 10, producing locations
                ' 20 and 30.
                dblExtBrcIncr = (CSng(txtEsExtBrcL2.Text) - CSng(txtEsExtBrcL1.Text)) / (CSng(txtEsExtBrcNum.Text) + 1)
                dblExtBrcLoc = CSng(txtEsExtBrcL1.Text)
                For i = intEbrcFrm + 1 To intEbrcFrm + CShort(txtEsExtBrcNum.Text)
                    dblExtBrcLoc = dblExtBrcLoc + dblExtBrcIncr
                    ExtBrcGrid.AddItem(CStr(i) & vbTab & CStr(dblExtBrcLoc) & vbTab & "1" & vbTab & vbNullString)
                    ExtBrcGrid.FixedCols = 1
                    ExtBrcGrid.FixedRows = 1
                Next i
                intEbrcFrm = intEbrcFrm + CShort(txtEsExtBrcNum.Text)
                txtEsExtBrcNum.Text = vbNullString
                txtEsExtBrcL1.Text = vbNullString
                txtEsExtBrcL2.Text = vbNullString
            End If
        End Sub

        ''' <summary>
        ''' Splits the span between two locations into n contiguous top bracing segments, each
        ''' stored as a start and end pair. It uses the same input guards as the other spacing
        ''' handlers.
        ''' </summary>
        Private Sub cmdEsTplBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEsTplBrc.Click

            Dim i As Short
            Dim dblTplBrcIncr As Single
            Dim dblTplBrcLoc As Single

            If txtEsTplBrcNum.Text = vbNullString Then
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CShort(txtEsTplBrcNum.Text) = 0 Then
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsTplBrcL1.Text = vbNullString Then
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsTplBrcL2.Text = vbNullString Then
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
                Exit Sub
            ElseIf CSng(txtEsTplBrcL2.Text) <= CSng(txtEsTplBrcL1.Text) Then
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
                Exit Sub
            Else
                ' The span is divided by n, not n + 1, because segments cover the whole span. For
                ' example, start 0, end 90 and n = 3 give an increment of 30 and the rows (0, 30),
                ' (30, 60) and (60, 90).
                dblTplBrcIncr = (CSng(txtEsTplBrcL2.Text) - CSng(txtEsTplBrcL1.Text)) / CSng(txtEsTplBrcNum.Text)
                dblTplBrcLoc = CSng(txtEsTplBrcL1.Text)
                For i = intTbrcFrm + 1 To intTbrcFrm + CShort(txtEsTplBrcNum.Text)
                    ' Each row's end is its start plus the increment. Type and area are left
                    ' blank.
                    TplBrcGrid.AddItem(CStr(i) & vbTab & CStr(dblTplBrcLoc) & vbTab & CStr(dblTplBrcLoc + dblTplBrcIncr) & vbTab & vbNullString & vbTab & vbNullString)
                    TplBrcGrid.FixedCols = 1
                    TplBrcGrid.FixedRows = 1
                    ' The start advances only after the row is added, so each segment begins where
                    ' the previous one ended.
                    dblTplBrcLoc = dblTplBrcLoc + dblTplBrcIncr
                Next i
                intTbrcFrm = intTbrcFrm + CShort(txtEsTplBrcNum.Text)
                txtEsTplBrcNum.Text = vbNullString
                txtEsTplBrcL1.Text = vbNullString
                txtEsTplBrcL2.Text = vbNullString
            End If

        End Sub


        ''' <summary>
        ''' Places n web stiffeners evenly strictly between two locations, using the same guards and
        ''' n + 1 spacing as internal bracing. Width and thickness are left blank for the user to
        ''' fill in.
        ''' </summary>
        Private Sub cmdEsWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEsWebStf.Click

            Dim i As Short
            Dim dblWebStfIncr As Single
            Dim dblWebStfLoc As Single

            If txtEsWebStfNum.Text = vbNullString Then
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
                Exit Sub
            ElseIf CShort(txtEsWebStfNum.Text) = 0 Then
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsWebStfL1.Text = vbNullString Then
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
                Exit Sub
            ElseIf txtEsWebStfL2.Text = vbNullString Then
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
                Exit Sub
            ElseIf CSng(txtEsWebStfL2.Text) <= CSng(txtEsWebStfL1.Text) Then
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
                Exit Sub
            Else
                ' Example: start 0, end 60 and n = 5 give an increment of 10, producing locations
                ' 10, 20, 30, 40 and 50.
                dblWebStfIncr = (CSng(txtEsWebStfL2.Text) - CSng(txtEsWebStfL1.Text)) / (CSng(txtEsWebStfNum.Text) + 1)
                dblWebStfLoc = CSng(txtEsWebStfL1.Text)
                For i = intWbstFrm + 1 To intWbstFrm + CShort(txtEsWebStfNum.Text)
                    dblWebStfLoc = dblWebStfLoc + dblWebStfIncr
                    WebStfGrid.AddItem(CStr(i) & vbTab & CStr(dblWebStfLoc) & vbTab & vbNullString & vbTab & vbNullString)
                    WebStfGrid.FixedCols = 1
                    WebStfGrid.FixedRows = 1
                Next i
                ' The counter advances and the inputs are cleared, so later adds and fills cover
                ' the new stiffener rows.
                intWbstFrm = intWbstFrm + CShort(txtEsWebStfNum.Text)
                txtEsWebStfNum.Text = vbNullString
                txtEsWebStfL1.Text = vbNullString
                txtEsWebStfL2.Text = vbNullString
            End If

        End Sub
End Class

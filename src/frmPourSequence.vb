' Edits a pour sequence as a grid table and saves it into shared arrays. Row 0 holds analysis
' titles, row 1 the column headings, and each later row one deck. Column 1 is the deck length and
' each analysis r owns columns 3r-1, 3r and 3r+1 for modulus, stud stiffness and loading. Load
' copies the shared counts and arrays into the grid, the add and remove buttons change the grid
' and the form's own counts, and a text box floated over the current cell writes edits back. Only
' the save handler, after validation, writes the grid back to the shared arrays and counts, then
' closes the form with OK.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmPourSequence
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Working number of analyses shown in the grid; intNofRuns is set from it only when the data
	''' is saved.
	''' </summary>
	Private intRunsFrm As Short
	''' <summary>
	''' Working number of decks, one grid row each starting at row 2; intNofDeck is set from it only
	''' on save.
	''' </summary>
	Private intDeckFrm As Short

	Public Sub New()
		MyBase.New()
		' The first instance becomes the shared default when DefInstance is creating it or when
		' this form's type is the entry point's declaring type.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
		' These two handlers have no Handles clause, so they are attached here after
		' InitializeComponent has created the controls.
		AddHandler cmdSaveData.Click, AddressOf cmdSaveData_Click
		AddHandler txtText1.KeyDown, AddressOf txtText1_KeyDown
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmPourSequence
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a new form whenever none exists or the last one was disposed; the flag set around
	''' the constructor call makes that constructor register the new form as the default.
	''' </summary>
	Public Shared Property DefInstance() As frmPourSequence
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmPourSequence()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmPourSequence)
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
	
    Private Sub frmPourSequence_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intRuns As Short

        ' The edit box stays hidden until PositionTextBox1 places it over a cell.
        txtText1.Visible = False
        txtText1.Font = PourGrid.Font ' Same font
        ' With no saved data the grid is left at two columns and three rows: headers in rows 0 and
        ' 1 and one empty deck row.
        PourGrid.Cols = 2
        PourGrid.FixedCols = 1
        PourGrid.Rows = 3
        PourGrid.FixedRows = 2

        ' The working counts start from the shared counts so the add and remove buttons can change
        ' them without touching the saved data.
        intRunsFrm = intNofRuns
        intDeckFrm = intNofDeck

        If intNofRuns > 0 And intNofDeck > 0 Then
            ' Two header rows plus one row per deck, and the label and length columns plus three
            ' per analysis; for 2 decks and 3 analyses that is 4 rows and 11 columns.
            PourGrid.Rows = intNofDeck + 2
            PourGrid.FixedRows = 1
            PourGrid.Cols = intNofRuns * 3 + 2
            PourGrid.FixedCols = 1
            For intRuns = 1 To intNofRuns
                ' The analysis title sits over the middle of its three columns; analysis 1 uses
                ' columns 2 to 4 with the title in column 3.
                PourGrid.set_TextMatrix(0, 1 + intRuns * 3 - 1, "Analysis " & CStr(intRuns))
                PourGrid.set_TextMatrix(1, 1 + intRuns * 3 - 2, "Modulus (ksi)")
                PourGrid.set_TextMatrix(1, 1 + intRuns * 3 - 1, "Stud Stiff.(k/in)")
                PourGrid.set_TextMatrix(1, 1 + intRuns * 3, "Loading (k/ft)")
                PourGrid.set_ColAlignment(1 + intRuns * 3 - 2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                PourGrid.set_ColAlignment(1 + intRuns * 3 - 1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                PourGrid.set_ColAlignment(1 + intRuns * 3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                PourGrid.set_ColWidth(1 + intRuns * 3 - 2, 1200)
                PourGrid.set_ColWidth(1 + intRuns * 3 - 1, 1200)
                PourGrid.set_ColWidth(1 + intRuns * 3, 1200)
            Next intRuns

            Dim intDeck As Short
            For intDeck = 1 To intNofDeck
                ' Deck n is shown in row n + 1 because rows 0 and 1 are headers.
                PourGrid.set_TextMatrix(intDeck + 1, 0, "Deck " & CStr(intDeck))
                PourGrid.set_TextMatrix(intDeck + 1, 1, CStr(dblLenofPour(intDeck)))
            Next intDeck

            For intRuns = 1 To intNofRuns
                For intDeck = 1 To intNofDeck
                    ' Shared arrays are indexed (analysis, deck), while the grid holds them by
                    ' (deck row, analysis column).
                    PourGrid.set_TextMatrix(intDeck + 1, 1 + intRuns * 3 - 2, CStr(sngConcMod(intRuns, intDeck)))
                    PourGrid.set_TextMatrix(intDeck + 1, 1 + intRuns * 3 - 1, CStr(sngStdStf(intRuns, intDeck)))
                    PourGrid.set_TextMatrix(intDeck + 1, 1 + intRuns * 3, CStr(sngPourLoad(intRuns, intDeck)))
                Next intDeck
            Next intRuns
        End If

        PourGrid.set_TextMatrix(1, 1, "Length (ft)") ' Static for all cases
        PourGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter) ' All cells are centered
        PourGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

        Me.Show()

        ' With no decks the grid gets one analysis and one deck, and the working counts are set to
        ' 1 to match the columns and row added below.
        If intNofDeck = 0 Then
            intRunsFrm = 1
            intDeckFrm = 1

            PourGrid.Cols = PourGrid.Cols + 3
            PourGrid.set_TextMatrix(0, 3, "Analysis 1")
            PourGrid.set_TextMatrix(1, 2, "Modulus (ksi)")
            PourGrid.set_TextMatrix(1, 3, "Stud Stiff.(k/in)")
            PourGrid.set_TextMatrix(1, 4, "Loading (k/ft)")
            PourGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            PourGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            PourGrid.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            PourGrid.set_ColWidth(2, 1200)
            PourGrid.set_ColWidth(3, 1200)
            PourGrid.set_ColWidth(4, 1200)
            PourGrid.set_TextMatrix(2, 0, "Deck 1")
        End If

        ' Selects the first deck's length cell so the edit box opens there holding that cell's
        ' text.
        PourGrid.Col = 1
        PourGrid.Row = 2
        txtText1.Text = PourGrid.Text

        PositionTextBox1()
        ' Self weight flag
        chkSelfWeight.CheckState = intSelfWt
    End Sub

    Private Sub frmPourSequence_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
    End Sub

    ''' <summary>
    ''' Appends three columns for the next analysis using the same column mapping; going from 2 to 3
    ''' analyses adds columns 8 to 10, titled at column 9. The new cells are empty, so saving is
    ''' refused until they are filled.
    ''' </summary>
    Private Sub cmdAddAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddAnalysis.Click
        intRunsFrm = intRunsFrm + 1
        PourGrid.Cols = PourGrid.Cols + 3
        PourGrid.set_TextMatrix(0, 1 + intRunsFrm * 3 - 1, "Analysis " & CStr(intRunsFrm))
        PourGrid.set_TextMatrix(1, 1 + intRunsFrm * 3 - 2, "Modulus (ksi)")
        PourGrid.set_TextMatrix(1, 1 + intRunsFrm * 3 - 1, "Stud Stiff.(k/in)")
        PourGrid.set_TextMatrix(1, 1 + intRunsFrm * 3, "Loading (k/ft)")
        PourGrid.set_ColAlignment(1 + intRunsFrm * 3 - 2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        PourGrid.set_ColAlignment(1 + intRunsFrm * 3 - 1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        PourGrid.set_ColAlignment(1 + intRunsFrm * 3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        PourGrid.set_ColWidth(1 + intRunsFrm * 3 - 2, 1200)
        PourGrid.set_ColWidth(1 + intRunsFrm * 3 - 1, 1200)
        PourGrid.set_ColWidth(1 + intRunsFrm * 3, 1200)
        PourGrid.FixedRows = 1
        PourGrid.FixedCols = 1
    End Sub

    ''' <summary>
    ''' The number typed in txtRemAnalysis picks the analysis; values outside 1 to the working count
    ''' are ignored, and the box is cleared either way.
    ''' </summary>
    Private Sub cmdRemAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemAnalysis.Click
        Dim intRunsFrm2 As Short
        Dim intDeckFrm2 As Short

        If txtRemAnalysis.Text = vbNullString Then
            Exit Sub
        ElseIf CShort(txtRemAnalysis.Text) <= intRunsFrm And CShort(txtRemAnalysis.Text) > 0 Then
            ' Remove the analysis; hide text
            txtText1.Visible = False

            ' Shift values to fill the hole from removal
            For intRunsFrm2 = CShort(txtRemAnalysis.Text) To intRunsFrm - 1
                ' Each later analysis's three cells move left one block for every deck row;
                ' removing analysis 2 of 3 copies columns 8 to 10 into 5 to 7.
                For intDeckFrm2 = 2 To intDeckFrm + 1
                    PourGrid.set_TextMatrix(intDeckFrm2, 1 + intRunsFrm2 * 3 - 2, PourGrid.get_TextMatrix(intDeckFrm2, 1 + (intRunsFrm2 + 1) * 3 - 2))
                    PourGrid.set_TextMatrix(intDeckFrm2, 1 + intRunsFrm2 * 3 - 1, PourGrid.get_TextMatrix(intDeckFrm2, 1 + (intRunsFrm2 + 1) * 3 - 1))
                    PourGrid.set_TextMatrix(intDeckFrm2, 1 + intRunsFrm2 * 3, PourGrid.get_TextMatrix(intDeckFrm2, 1 + (intRunsFrm2 + 1) * 3))
                Next intDeckFrm2
            Next intRunsFrm2

            intRunsFrm = intRunsFrm - 1
            ' Dropping the last three columns removes the now duplicated last block and its title,
            ' so the remaining titles stay numbered 1 to n.
            PourGrid.Cols = PourGrid.Cols - 3
        End If

        txtRemAnalysis.Text = vbNullString
    End Sub

    ''' <summary>
    ''' The working count is raised first, so the new row is inserted at index count + 1, after the
    ''' last deck row; with 2 decks the new row goes in at row 4.
    ''' </summary>
    Private Sub cmdAddDeck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddDeck.Click
        Dim intDeckFrm2 As Short

        ' Turn off value text box
        txtText1.Visible = False

        intDeckFrm = intDeckFrm + 1
        PourGrid.AddItem(Nothing, intDeckFrm + 1)
        For intDeckFrm2 = intDeckFrm To intDeckFrm + 1
            PourGrid.set_TextMatrix(1, 0, Nothing)
            PourGrid.set_TextMatrix(intDeckFrm2, 0, "Deck " & CStr(intDeckFrm2 - 1))
        Next intDeckFrm2
    End Sub

    ''' <summary>
    ''' The number typed in txtRemDeck picks the deck to delete, and values outside 1 to the working
    ''' count are ignored.
    ''' </summary>
    Private Sub cmdRemDeck_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemDeck.Click
        Dim intDeckFrm2 As Short

        If txtRemDeck.Text = vbNullString Then
            Exit Sub
        ElseIf CShort(txtRemDeck.Text) <= intDeckFrm And CShort(txtRemDeck.Text) > 0 Then
            txtText1.Visible = False
            PourGrid.RemoveItem(CShort(txtRemDeck.Text) + 1)
            ' Rows after the deleted one have moved up, so they are relabelled from their row
            ' index; removing deck 2 of 4 deletes row 3 and renames rows 3 and 4 to Deck 2 and
            ' Deck 3.
            For intDeckFrm2 = CShort(txtRemDeck.Text) + 1 To intDeckFrm
                PourGrid.set_TextMatrix(intDeckFrm2, 0, "Deck " & CStr(intDeckFrm2 - 1))
            Next intDeckFrm2
            intDeckFrm = intDeckFrm - 1
        End If

        txtRemDeck.Text = vbNullString
    End Sub

    ''' <summary>
    ''' Checks the deck lengths, then each analysis's three cells, stopping at the first blank or
    ''' non-numeric one; the lengths must add up to the bridge length within 0.1 ft. Then the
    ''' analyses are stored from index 1 (run, deck), as ReadInputFile stores them.
    ''' </summary>
    Private Sub cmdSaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim intRuns, intDeck, intCol As Short
        Dim dblTotLen As Double
        Dim strCell As String

        dblTotLen = 0
        For intDeck = 1 To intDeckFrm
            strCell = PourGrid.get_TextMatrix(intDeck + 1, 1)
            If strCell = vbNullString Then
                MsgBox("Missing length entry for Deck " & CStr(intDeck), MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            ElseIf IsNumeric(strCell) = False Then
                MsgBox("Please enter a real number for the length of Deck " & CStr(intDeck), MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
            dblTotLen = dblTotLen + CDbl(strCell)
        Next intDeck

        For intRuns = 1 To intRunsFrm
            For intDeck = 1 To intDeckFrm
                ' Analysis r's cells are columns 3r-1 to 3r+1, so analysis 2 checks columns 5 to
                ' 7, and the heading in row 1 names the quantity in the message.
                For intCol = 1 + intRuns * 3 - 2 To 1 + intRuns * 3
                    strCell = PourGrid.get_TextMatrix(intDeck + 1, intCol)
                    If strCell = vbNullString Then
                        MsgBox("Missing " & PourGrid.get_TextMatrix(1, intCol) & " entry for Deck " & CStr(intDeck) & " of Analysis " & CStr(intRuns), MsgBoxStyle.Critical, "Missing Input")
                        Exit Sub
                    ElseIf IsNumeric(strCell) = False Then
                        MsgBox("Please enter a real number for the " & PourGrid.get_TextMatrix(1, intCol) & " of Deck " & CStr(intDeck) & " of Analysis " & CStr(intRuns), MsgBoxStyle.Critical, "Invalid Input")
                        Exit Sub
                    End If
                Next intCol
            Next intDeck
        Next intRuns

        ' Allows 0.1 ft either way, so for a 100 ft bridge a total from 99.9 to 100.1 is accepted.
        If dblTotLen < dblLgbr - 0.1 Or dblTotLen > dblLgbr + 0.1 Then
            MsgBox("The sum of the deck lengths is not equal to the bridge length", MsgBoxStyle.Critical, "Invalid Input")
            Exit Sub
        End If

        intNofRuns = intRunsFrm
        intNofDeck = intDeckFrm
        ' ReDim discards the old values, and the arrays get upper bounds equal to the new counts;
        ' the loops below fill them from index 1.
        ReDim dblLenofPour(intNofDeck)
        ReDim sngConcMod(intNofRuns, intNofDeck)
        ReDim sngStdStf(intNofRuns, intNofDeck)
        ReDim sngPourLoad(intNofRuns, intNofDeck)
        For intDeck = 1 To intNofDeck
            dblLenofPour(intDeck) = CDbl(PourGrid.get_TextMatrix(intDeck + 1, 1))
            For intRuns = 1 To intNofRuns
                sngConcMod(intRuns, intDeck) = CSng(PourGrid.get_TextMatrix(intDeck + 1, 1 + intRuns * 3 - 2))
                sngStdStf(intRuns, intDeck) = CSng(PourGrid.get_TextMatrix(intDeck + 1, 1 + intRuns * 3 - 1))
                sngPourLoad(intRuns, intDeck) = CSng(PourGrid.get_TextMatrix(intDeck + 1, 1 + intRuns * 3))
            Next intRuns
        Next intDeck
        ' The checkbox state is saved as the self weight flag, which Load put back into the
        ' checkbox.
        intSelfWt = chkSelfWeight.CheckState

        ' DialogResult OK before Close marks a save; cancelling closes the form without setting
        ' it.
        frmPourSequence.DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
        frmPourSequence.DefInstance.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Destroy frmPourSequence
        frmPourSequence.DefInstance.Close()
    End Sub

    ''' <summary>
    ''' Cell positions come from the grid in twips while the form's controls use pixels, so the
    ''' grid's pixel offset is turned into twips, added to the cell offset, and the sum turned back
    ''' into pixels.
    ''' </summary>
    Private Sub PositionTextBox1()
        ' If you don't take this step, the text box will appear in the top left
        ' corner of the form.
        txtText1.Left = VB6.TwipsToPixelsX(PourGrid.CellLeft + VB6.PixelsToTwipsX(PourGrid.Left))
        txtText1.Top = VB6.TwipsToPixelsY(PourGrid.CellTop + VB6.PixelsToTwipsY(PourGrid.Top))
        txtText1.Width = VB6.TwipsToPixelsX(PourGrid.CellWidth)
        txtText1.Height = VB6.TwipsToPixelsY(PourGrid.CellHeight)
        txtText1.Visible = True
        ' Focus moves to the box so typing goes into the current cell.
        txtText1.Focus()
    End Sub

    ''' <summary>
    ''' Runs whenever the grid's current cell changes and also when txtText1_KeyDown moves the cell.
    ''' </summary>
    Private Sub PourGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PourGrid.EnterCell
        ' Put value in displayed text box
        txtText1.Text = PourGrid.Text
        ' Position and show the text box
        PositionTextBox1()
    End Sub

    ''' <summary>
    ''' Only characters that InputInteger passes are kept, so the remove box holds whole numbers for
    ''' the CShort calls in cmdRemAnalysis_Click.
    ''' </summary>
    Private Sub txtRemAnalysis_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemAnalysis.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        'Returns 0 if not an integer
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Filters keys like the analysis remove box so cmdRemDeck_Click receives a whole number.
    ''' </summary>
    Private Sub txtRemDeck_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemDeck.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Returns 0 if not integer
        KeyAscii = InputInteger(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors each edit into the current cell, but not into header rows 0 and 1 or the label
    ''' column 0; the save handler reads the grid cells.
    ''' </summary>
    Private Sub txtText1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText1.TextChanged
        If IsInitializing = True Then Exit Sub
        If PourGrid.Row > 1 And PourGrid.Col <> 0 Then
            PourGrid.Text = txtText1.Text
        End If
    End Sub
    ''' <summary>
    ''' Keys in the length and data columns pass through InputReal, and a result of 0 drops the key;
    ''' column 0 is not filtered.
    ''' </summary>
    Private Sub txtText1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText1.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If PourGrid.Col = 1 Then
            ' Only allows valid numerical entries
            KeyAscii = InputReal(KeyAscii)
        End If
        If PourGrid.Col > 1 Then
            KeyAscii = InputReal(KeyAscii)
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Scrolling moves the cells but not the box, so it is hidden until EnterCell positions it
    ''' again.
    ''' </summary>
    Private Sub PourGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PourGrid.Scroll
        ' Make given text box invisible
        txtText1.Visible = False
    End Sub
    ''' <summary>
    ''' When MoveGridCell returns True for the key, the EnterCell steps are run here so the box
    ''' takes the text and position of the grid's current cell.
    ''' </summary>
    Private Sub txtText1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If MoveGridCell(PourGrid, eventArgs.KeyCode) Then
            PourGrid_EnterCell(PourGrid, New System.EventArgs())
        End If
    End Sub
End Class

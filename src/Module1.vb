' Keeps a bridge girder model in module-level fields and moves it between a keyword-based project
' file and memory. ReadInputFile and WriteInputFile load and save that file with the same sections
' in the same value order. CheckEntry validates the model one rule at a time; only when every rule
' passes does it set intCsec and build the "Out" brace lists, which size every result array.
' PrepareInput writes the model as whole inches to utinp.txt in the application's base directory,
' and the Read* routines load result files from that folder into Inc arrays. Each reader then
' builds Tot arrays as running sums over runs, or as plain copies when blnBuckle is set. The
' Input* functions filter typed character codes, and MoveGridCell steps a grid's current cell.
Option Strict Off
Option Explicit On

Module Module1
    ''' <summary>
    ''' Eigenvector count. PrepareInput writes it to utinp.txt after the buckle flags. Both
    ''' ReadBuckledShape routines use it to size sngEigenVals and as the number of eigenvalue and
    ''' shape blocks read per run, so the result file must hold exactly this many.
    ''' </summary>
    Public intNofEigvecs As Integer = 3

    'Variables from Input File
    Public strPrname As String
    ''' <summary>
    ''' CheckEntry accepts only 1 or 2. The value decides whether brace lists are doubled in the Out
    ''' arrays, and it sets the last dimension of the reaction arrays.
    ''' </summary>
    Public intNgird As Short
    ''' <summary>
    ''' ClearData sets this to -1 so that a radius never entered fails CheckEntry's non-negative
    ''' test; zero is accepted.
    ''' </summary>
    Public sngRcurv As Single
    Public dblLgbr As Double
    Public sngOffset, sngWebd, sngBotfl, sngTopl As Single
    Public sngTfw, sngDeckw, sngDeckt As Single
    ''' <summary>
    ''' Not read from or written to the project file. CheckEntry derives it from dblLgbr, and every
    ''' result reader sizes its arrays and checks file headers against it.
    ''' </summary>
    Public intCsec As Short
    Public intNofWebThk As Short
    Public intNofBtfThk, intNofTpfThk As Short
    ''' <summary>
    ''' Every per-item array is 1-based: ReDim(n) gives indices 0 to n, but only 1 to n are read,
    ''' written or checked, so index 0 keeps its default value.
    ''' </summary>
    Public dblLenWebThk() As Double
    Public sngThkWebThk() As Single
    Public dblLenBtfThk() As Double
    Public sngThkBtfThk() As Single
    Public dblLenTpfThk() As Double
    Public sngThkTpfThk() As Single
    Public intNofIntBrc As Short
    Public intNofExtBrc As Short
    Public intNofTplBrc As Short
    Public intNofWebStf As Short
    Public dblLocIntBrc() As Double
    Public intTypeIntBrc() As Short
    Public sngAreaIntBrc() As Single
    Public dblLocExtBrc() As Double
    Public intTypeExtBrc() As Short
    Public sngAreaExtBrc() As Single
    Public dblLoc1TplBrc() As Double
    Public dblLoc2TplBrc() As Double
    Public intTypeTplBrc() As Short
    Public sngAreaTplBrc() As Single
    Public dblLocWebStf() As Double
    Public sngWidthWebStf() As Single
    Public sngThWebStf() As Single
    Public intNofSupport As Short
    Public dblLocSupport() As Double
    Public intNofStdSpc As Short
    Public dblLenStdSpc() As Double
    Public intSpcStdSpc() As Short
    Public intNofStdFlg() As Short
    ''' <summary>
    ''' Pour-sequence counts. The three grids below are indexed (run, deck segment), both starting
    ''' at 1.
    ''' </summary>
    Public intNofRuns As Short
    Public intNofDeck As Short
    Public dblLenofPour() As Double
    Public sngConcMod(,) As Single
    Public sngStdStf(,) As Single
    Public sngPourLoad(,) As Single
    ''' <summary>
    ''' Read and written only when both intNofRuns and intNofDeck are positive; both file writers
    ''' place it right after the pour grid.
    ''' </summary>
    Public intSelfWt As Short

    Public strInputFile As String
    ''' <summary>
    ''' Chooses the buckle flag that PrepareInput writes, and whether the readers accumulate totals
    ''' across runs. ClearData leaves it unchanged.
    ''' </summary>
    Public blnBuckle As Boolean
    ''' <summary>
    ''' Set True only at the end of a fully passing CheckEntry; any failed rule and ClearData set it
    ''' False.
    ''' </summary>
    Public blnCorrectInput As Boolean
    Public blnNeedsSaving As Boolean
    ''' <summary>
    ''' Result-side copies built by CheckEntry after validation. With two girders the internal and
    ''' top lateral lists hold each input entry twice, and the result files must report these
    ''' counts.
    ''' </summary>
    Public intOutNofIntBrc As Short
    Public intOutTypeIntBrc() As Short
    Public dblOutLocIntBrc() As Double
    Public sngOutAreaIntBrc() As Single
    Public intOutNofExtBrc As Short
    Public intOutTypeExtBrc() As Short
    Public dblOutLocExtBrc() As Double
    Public sngOutAreaExtBrc() As Single
    Public intOutNofTplBrc As Short
    Public intOutTypeTplBrc() As Short
    Public dblOutLoc1TplBrc() As Double
    Public dblOutLoc2TplBrc() As Double
    Public sngOutAreaTplBrc() As Single
    ''' <summary>
    ''' Copy of intNgird taken when CheckEntry passes.
    ''' </summary>
    Public intGirderNum As Short
    Public intOutNofRuns As Short
    Public dblOutLgbr As Double

    ''' <summary>
    ''' Result arrays indexed (run, item). Inc holds the value read for each run; Tot holds the sum
    ''' over runs 1 to a, or the Inc value alone when blnBuckle is set. Row 0 is never written, so
    ''' it stays zero and serves as the base of each sum.
    ''' </summary>
    Public sngIncTplFor(,) As Single
    Public sngTotTplFor(,) As Single
    Public sngIncDeflect(,) As Single
    Public sngTotDeflect(,) As Single
    Public sngIncRotation(,) As Single
    Public sngTotRotation(,) As Single

    Public sngIncShear(,) As Single
    Public sngTotShear(,) As Single
    Public sngIncMoment(,) As Single
    Public sngTotMoment(,) As Single
    Public sngIncTorque(,) As Single
    Public sngTotTorque(,) As Single

    ''' <summary>
    ''' Stress arrays indexed (1 or 2, run, entry 1 to intCsec - 1, column 1 to 26 or 1 to 52), the
    ''' column range depending on whether ReadStress1 or ReadStress2 sized them.
    ''' </summary>
    Public sngIncStress(,,,) As Single
    Public sngTotStress(,,,) As Single

    ''' <summary>
    ''' Indexed (run, support, 1 to intNgird).
    ''' </summary>
    Public sngIncReactions(,,) As Single
    Public sngTotReactions(,,) As Single

    ''' <summary>
    ''' Indexed (run, brace, force): four forces per internal brace and five per external brace.
    ''' </summary>
    Public sngIncIntBrcF(,,) As Single
    Public sngTotIntBrcF(,,) As Single
    Public sngIncExtBrcF(,,) As Single
    Public sngTotExtBrcF(,,) As Single

    ''' <summary>
    ''' sngEigenVals is (run, eigenvector). sngBuckledShape is (run, eigenvector, cross section 1 to
    ''' intCsec, point 1 to 33 or 1 to 66, 2 values).
    ''' </summary>
    Public sngEigenVals(,) As Single
    Public sngBuckledShape(,,,,) As Single

    ''' <summary>
    ''' Returns every model, Out and result field to empty: counts become 0, arrays become Nothing
    ''' and scalars become 0. The exception is the radius, which gets a value that CheckEntry
    ''' rejects. intCsec, blnBuckle and intNofEigvecs are left as they are.
    ''' </summary>
    Sub ClearData()
        strPrname = Nothing
        intNgird = 0
        ' -1 is below CheckEntry's lower limit of zero, so the radius must be given before a check
        ' can pass.
        sngRcurv = -1.0!
        dblLgbr = 0.0#
        sngOffset = 0.0!
        sngWebd = 0.0!
        sngBotfl = 0.0!
        sngTopl = 0.0!
        sngTfw = 0.0!
        sngDeckw = 0.0!
        sngDeckt = 0.0!
        intNofWebThk = 0
        intNofBtfThk = 0
        intNofTpfThk = 0
        dblLenWebThk = Nothing
        sngThkWebThk = Nothing
        dblLenBtfThk = Nothing
        sngThkBtfThk = Nothing
        dblLenTpfThk = Nothing
        sngThkTpfThk = Nothing
        intNofIntBrc = 0
        intNofExtBrc = 0
        intNofTplBrc = 0
        intNofWebStf = 0
        dblLocIntBrc = Nothing
        intTypeIntBrc = Nothing
        sngAreaIntBrc = Nothing
        dblLocExtBrc = Nothing
        intTypeExtBrc = Nothing
        sngAreaExtBrc = Nothing
        intTypeTplBrc = Nothing
        dblLoc1TplBrc = Nothing
        dblLoc2TplBrc = Nothing
        sngAreaTplBrc = Nothing
        dblLocWebStf = Nothing
        sngWidthWebStf = Nothing
        sngThWebStf = Nothing
        intNofSupport = 0
        dblLocSupport = Nothing
        intNofStdSpc = 0
        dblLenStdSpc = Nothing
        intSpcStdSpc = Nothing
        intNofStdFlg = Nothing
        intNofRuns = 0
        intNofDeck = 0
        dblLenofPour = Nothing
        sngConcMod = Nothing
        sngStdStf = Nothing
        sngPourLoad = Nothing
        intSelfWt = 0

        strInputFile = Nothing
        blnCorrectInput = False
        blnNeedsSaving = False
        intOutNofIntBrc = 0
        intOutTypeIntBrc = Nothing
        dblOutLocIntBrc = Nothing
        sngOutAreaIntBrc = Nothing
        intOutNofExtBrc = 0
        intOutTypeExtBrc = Nothing
        dblOutLocExtBrc = Nothing
        sngOutAreaExtBrc = Nothing
        intOutNofTplBrc = 0
        intOutTypeTplBrc = Nothing
        dblOutLoc1TplBrc = Nothing
        dblOutLoc2TplBrc = Nothing
        sngOutAreaTplBrc = Nothing
        intGirderNum = 0
        intOutNofRuns = 0
        dblOutLgbr = 0.0#

        sngIncTplFor = Nothing
        sngTotTplFor = Nothing
        sngIncDeflect = Nothing
        sngTotDeflect = Nothing
        sngIncRotation = Nothing
        sngTotRotation = Nothing
        sngIncShear = Nothing
        sngTotShear = Nothing
        sngIncMoment = Nothing
        sngTotMoment = Nothing
        sngIncTorque = Nothing
        sngTotTorque = Nothing
        sngIncStress = Nothing
        sngTotStress = Nothing
        sngIncReactions = Nothing
        sngTotReactions = Nothing
        sngIncIntBrcF = Nothing
        sngTotIntBrcF = Nothing
        sngIncExtBrcF = Nothing
        sngTotExtBrcF = Nothing
        sngEigenVals = Nothing
        sngBuckledShape = Nothing

    End Sub

    ''' <summary>
    ''' Filters a typed character code for a decimal field. A digit, code 8 (backspace) or code 46
    ''' (period) is returned unchanged, and any other code gives 0; the caller decides what the 0
    ''' does.
    ''' </summary>
    Function InputReal(ByRef intNumber As Short) As Short

        If intNumber = 8 Or intNumber = 46 Then
            InputReal = intNumber
        Else
            ' The two tests are complements, so exactly one assigns the result. For example, 65
            ' ("A") gives 0 and 55 ("7") gives 55.
            If Chr(intNumber) < "0" Or Chr(intNumber) > "9" Then
                InputReal = 0
            End If
            If Chr(intNumber) >= "0" And Chr(intNumber) <= "9" Then
                InputReal = intNumber
            End If
        End If
    End Function

    ''' <summary>
    ''' Same filter for whole numbers: digits and code 8 pass, and the period, which InputReal
    ''' allows, gives 0 here.
    ''' </summary>
    Function InputInteger(ByRef intNumber As Short) As Short

        If intNumber = 8 Then
            InputInteger = intNumber
        Else
            If Chr(intNumber) < "0" Or Chr(intNumber) > "9" Then
                InputInteger = 0
            End If
            If Chr(intNumber) >= "0" And Chr(intNumber) <= "9" Then
                InputInteger = intNumber
            End If
        End If
    End Function
    ''' <summary>
    ''' Accepts only the digits 1 to 5 and code 8. "0", "6" to "9" and every other character give 0;
    ''' for example, 54 ("6") gives 0.
    ''' </summary>
    Function InputInteger5(ByRef intNumber As Short) As Short

        If intNumber = 8 Then
            InputInteger5 = intNumber
        Else
            If Chr(intNumber) < "1" Or Chr(intNumber) > "5" Then
                InputInteger5 = 0
            End If
            If Chr(intNumber) >= "1" And Chr(intNumber) <= "5" Then
                InputInteger5 = intNumber
            End If
        End If
    End Function
    ''' <summary>
    ''' KeyDown of a grid's editing box: an arrow key moves the grid's current cell by one, within
    ''' its data cells. Returns True when the cell moved, so the box can follow it as on EnterCell.
    ''' </summary>
    Function MoveGridCell(ByVal grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal KeyCode As System.Windows.Forms.Keys) As Boolean
        Dim intRow As Integer = grid.Row
        Dim intCol As Integer = grid.Col

        ' Any key other than the four arrows returns False before Row or Col is touched.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up
                intRow = intRow - 1
            Case System.Windows.Forms.Keys.Down
                intRow = intRow + 1
            Case System.Windows.Forms.Keys.Left
                intCol = intCol - 1
            Case System.Windows.Forms.Keys.Right
                intCol = intCol + 1
            Case Else
                Return False
        End Select

        ' FixedRows and FixedCols count the header rows and columns, so the cell never moves onto
        ' them or past the last row or column. For example, with one fixed row and Row at 1, Up
        ' gives row 0, which fails here; False is returned and the cell stays where it was.
        If intRow < grid.FixedRows Or intRow >= grid.Rows Or intCol < grid.FixedCols Or intCol >= grid.Cols Then
            Return False
        End If
        ' Both properties are assigned only after the bounds test, so a rejected key never leaves
        ' the grid with one coordinate changed.
        grid.Row = intRow
        grid.Col = intCol
        Return True
    End Function
    ''' <summary>
    ''' Passes every character code unchanged except 39 (the apostrophe), for which it returns 0.
    ''' </summary>
    Function InputCharacter(ByRef intNumber As Short) As Short

        If intNumber = 39 Then
            InputCharacter = 0
        Else
            InputCharacter = intNumber
        End If
    End Function

    ''' <summary>
    ''' Reads a keyword-driven project file. Each token is compared with the section names; a match
    ''' reads that section's values straight after it, and the next token is then taken as the next
    ''' keyword, until "end". Sections may come in any order or be missing, in which case their
    ''' fields keep their current values. A count of zero or less is stored, but its arrays are
    ''' neither resized nor read. File number 1 is used throughout.
    ''' </summary>
    Sub ReadInputFile(ByRef strNameOfFile As String)

        Dim intTemp As Short, strTemp As String
        Dim a, b As Short

        ' FileOpen runs before On Error, so a missing or locked file raises its error directly to
        ' the caller without reaching ReadFailed; in that case no file was opened.
        FileOpen(1, strNameOfFile, OpenMode.Input)
        ' A read that fails (no "end", a malformed value) closes file 1 before the error goes on to
        ' the caller, so the next project can still be opened.
        On Error GoTo ReadFailed

        ' First keyword. From here the stream must alternate between a keyword and that section's
        ' values.
        Input(1, strTemp)


        While strTemp <> "end"

            ' Input splits fields at commas and line ends. The comma-joined lines written by
            ' WriteInputFile therefore come back as separate values, and a quoted project name
            ' comes back whole without its quotes.
            If strTemp = "prname" Then Input(1, strPrname)

            If strTemp = "ngird" Then Input(1, intNgird)

            If strTemp = "rcurv" Then Input(1, sngRcurv)

            If strTemp = "lgbr" Then Input(1, dblLgbr)

            If strTemp = "offset" Then Input(1, sngOffset)

            ' Six values in fixed order: web depth, bottom flange width, top width, top flange
            ' width, deck width, deck thickness, as named in CheckEntry's messages.
            If strTemp = "secdim" Then
                Input(1, sngWebd)
                Input(1, sngBotfl)
                Input(1, sngTopl)
                Input(1, sngTfw)
                Input(1, sngDeckw)
                Input(1, sngDeckt)
            End If

            ' A thickness section gives a count followed by that many (length, thickness) pairs,
            ' one segment per pair along the bridge. CheckEntry later requires the lengths to add
            ' up to dblLgbr.
            If strTemp = "webthick" Then
                Input(1, intNofWebThk)
                If intNofWebThk > 0 Then
                    ReDim dblLenWebThk(intNofWebThk)
                    ReDim sngThkWebThk(intNofWebThk)
                    For a = 1 To intNofWebThk
                        Input(1, dblLenWebThk(a))
                        Input(1, sngThkWebThk(a))
                    Next
                End If
            End If

            If strTemp = "botfthick" Then
                Input(1, intNofBtfThk)
                If intNofBtfThk > 0 Then
                    ReDim dblLenBtfThk(intNofBtfThk)
                    ReDim sngThkBtfThk(intNofBtfThk)
                    For a = 1 To intNofBtfThk
                        Input(1, dblLenBtfThk(a))
                        Input(1, sngThkBtfThk(a))
                    Next
                End If
            End If

            If strTemp = "tfthick" Then
                Input(1, intNofTpfThk)
                If intNofTpfThk > 0 Then
                    ReDim dblLenTpfThk(intNofTpfThk)
                    ReDim sngThkTpfThk(intNofTpfThk)
                    For a = 1 To intNofTpfThk
                        Input(1, dblLenTpfThk(a))
                        Input(1, sngThkTpfThk(a))
                    Next
                End If
            End If

            ' Internal and external brace sections give a count, then (location, type, area) for
            ' each brace.
            If strTemp = "internal_brace" Then
                Input(1, intNofIntBrc)
                If intNofIntBrc > 0 Then
                    ReDim dblLocIntBrc(intNofIntBrc)
                    ReDim intTypeIntBrc(intNofIntBrc)
                    ReDim sngAreaIntBrc(intNofIntBrc)
                    For a = 1 To intNofIntBrc
                        Input(1, dblLocIntBrc(a))
                        Input(1, intTypeIntBrc(a))
                        Input(1, sngAreaIntBrc(a))
                    Next
                End If
            End If

            If strTemp = "external_brace" Then
                Input(1, intNofExtBrc)
                If intNofExtBrc > 0 Then
                    ReDim dblLocExtBrc(intNofExtBrc)
                    ReDim intTypeExtBrc(intNofExtBrc)
                    ReDim sngAreaExtBrc(intNofExtBrc)
                    For a = 1 To intNofExtBrc
                        Input(1, dblLocExtBrc(a))
                        Input(1, intTypeExtBrc(a))
                        Input(1, sngAreaExtBrc(a))
                    Next
                End If
            End If

            ' Unlike the other brace sections, top lateral entries put the type first: (type,
            ' location 1, location 2, area).
            If strTemp = "top_lateral" Then
                Input(1, intNofTplBrc)
                If intNofTplBrc > 0 Then
                    ReDim intTypeTplBrc(intNofTplBrc)
                    ReDim dblLoc1TplBrc(intNofTplBrc)
                    ReDim dblLoc2TplBrc(intNofTplBrc)
                    ReDim sngAreaTplBrc(intNofTplBrc)
                    For a = 1 To intNofTplBrc
                        Input(1, intTypeTplBrc(a))
                        Input(1, dblLoc1TplBrc(a))
                        Input(1, dblLoc2TplBrc(a))
                        Input(1, sngAreaTplBrc(a))
                    Next
                End If
            End If

            ' One (location, width, thickness) triple per web stiffener.
            If strTemp = "web_stiffener" Then
                Input(1, intNofWebStf)
                If intNofWebStf > 0 Then
                    ReDim dblLocWebStf(intNofWebStf)
                    ReDim sngWidthWebStf(intNofWebStf)
                    ReDim sngThWebStf(intNofWebStf)
                    For a = 1 To intNofWebStf
                        Input(1, dblLocWebStf(a))
                        Input(1, sngWidthWebStf(a))
                        Input(1, sngThWebStf(a))
                    Next
                End If
            End If

            ' One location per support.
            If strTemp = "support" Then
                Input(1, intNofSupport)
                If intNofSupport > 0 Then
                    ReDim dblLocSupport(intNofSupport)
                    For a = 1 To intNofSupport
                        Input(1, dblLocSupport(a))
                    Next
                End If
            End If

            ' One (length, spacing, number per flange) triple per stud segment.
            If strTemp = "studs" Then
                Input(1, intNofStdSpc)
                If intNofStdSpc > 0 Then
                    ReDim dblLenStdSpc(intNofStdSpc)
                    ReDim intSpcStdSpc(intNofStdSpc)
                    ReDim intNofStdFlg(intNofStdSpc)
                    For a = 1 To intNofStdSpc
                        Input(1, dblLenStdSpc(a))
                        Input(1, intSpcStdSpc(a))
                        Input(1, intNofStdFlg(a))
                    Next
                End If
            End If

            ' Gives the run count and deck segment count, then all segment lengths, then a
            ' run-major grid of (concrete modulus, stud stiffness, load), then the self-weight.
            ' For example, 2 runs and 3 segments give 3 lengths followed by 6 triples in the order
            ' (1,1), (1,2), (1,3), (2,1), (2,2), (2,3).
            If strTemp = "pour_seq" Then
                Input(1, intNofRuns)
                Input(1, intNofDeck)

                If intNofRuns > 0 And intNofDeck > 0 Then
                    ReDim dblLenofPour(intNofDeck)
                    ReDim sngConcMod(intNofRuns, intNofDeck)
                    ReDim sngStdStf(intNofRuns, intNofDeck)
                    ReDim sngPourLoad(intNofRuns, intNofDeck)


                    For a = 1 To intNofDeck
                        Input(1, dblLenofPour(a))
                    Next

                    For a = 1 To intNofRuns
                        For b = 1 To intNofDeck
                            Input(1, sngConcMod(a, b))
                            Input(1, sngStdStf(a, b))
                            Input(1, sngPourLoad(a, b))
                        Next
                    Next

                    ' The token after the grid is normally the self-weight. If it is "end"
                    ' instead, the loop exits here, so the Input at the bottom of the loop does
                    ' not read past the end. An empty token leaves intSelfWt unchanged. A
                    ' non-numeric token makes CInt fail, which goes to ReadFailed.
                    Input(1, strTemp)
                    If strTemp <> "end" And strTemp <> "" Then
                        intSelfWt = CInt(strTemp)
                    ElseIf Trim(strTemp) = "end" Then
                        Exit While
                    End If

                End If
            End If

            ' Next keyword. A token that matches no section is passed over this way, so any values
            ' that follow an unrecognised keyword are in turn read as keywords.
            Input(1, strTemp)

        End While
        ' Normal end: file 1 is closed and Exit Sub skips the handler.
        FileClose(1)
        Exit Sub

ReadFailed:
        ' The pending exception is captured before FileClose runs, and that same exception object
        ' is rethrown afterwards.
        Dim errRead As Exception = Err.GetException()
        FileClose(1)
        Throw errRead

    End Sub

    ''' <summary>
    ''' Writes the model as the keyword file that ReadInputFile parses. Each section has its keyword
    ''' on its own line, its values on the following lines and a blank line after it, and the file
    ''' ends with "end". Counts are written even when zero, so reading the file back sets the count
    ''' to zero rather than keeping an earlier one. File number 2 is used.
    ''' </summary>
    Sub WriteInputFile(ByRef strNameOfFile As String)

        Dim a, b As Short
        ' In output mode an existing file of the same name is replaced.
        FileOpen(2, strNameOfFile, OpenMode.Output)
        PrintLine(2, "prname")
        ' Quoted as in PrepareInput, so that Input reads back a name with a comma whole.
        PrintLine(2, ControlChars.Quote & strPrname & ControlChars.Quote)
        PrintLine(2)
        PrintLine(2, "ngird")
        PrintLine(2, intNgird)
        PrintLine(2)
        PrintLine(2, "rcurv")
        PrintLine(2, sngRcurv)
        PrintLine(2)
        PrintLine(2, "lgbr")
        PrintLine(2, dblLgbr)
        PrintLine(2)
        PrintLine(2, "offset")
        PrintLine(2, sngOffset)
        PrintLine(2)
        PrintLine(2, "secdim")
        ' Comma-joined on one line; ReadInputFile's six Input calls take the values back one at a
        ' time in this same order.
        PrintLine(2, sngWebd & "," & sngBotfl & "," & sngTopl & "," & sngTfw & "," & sngDeckw & "," & sngDeckt)
        PrintLine(2)
        PrintLine(2, "webthick")
        PrintLine(2, intNofWebThk)
        ' Items are written only for a positive count, matching the reader, which reads no items
        ' for a count of zero or less.
        If intNofWebThk > 0 Then
            For a = 1 To intNofWebThk
                PrintLine(2, dblLenWebThk(a) & "," & sngThkWebThk(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "botfthick")
        PrintLine(2, intNofBtfThk)
        If intNofBtfThk > 0 Then
            For a = 1 To intNofBtfThk
                PrintLine(2, dblLenBtfThk(a) & "," & sngThkBtfThk(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "tfthick")
        PrintLine(2, intNofTpfThk)
        If intNofTpfThk > 0 Then
            For a = 1 To intNofTpfThk
                PrintLine(2, dblLenTpfThk(a) & "," & sngThkTpfThk(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "internal_brace")
        PrintLine(2, intNofIntBrc)
        If intNofIntBrc > 0 Then
            For a = 1 To intNofIntBrc
                PrintLine(2, dblLocIntBrc(a) & "," & intTypeIntBrc(a) & "," & sngAreaIntBrc(a))

            Next
        End If
        PrintLine(2)
        PrintLine(2, "external_brace")
        PrintLine(2, intNofExtBrc)
        If intNofExtBrc > 0 Then
            For a = 1 To intNofExtBrc
                PrintLine(2, dblLocExtBrc(a) & "," & intTypeExtBrc(a) & "," & sngAreaExtBrc(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "top_lateral")
        PrintLine(2, intNofTplBrc)
        If intNofTplBrc > 0 Then
            For a = 1 To intNofTplBrc
                PrintLine(2, intTypeTplBrc(a) & "," & dblLoc1TplBrc(a) & "," & dblLoc2TplBrc(a) & "," & sngAreaTplBrc(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "web_stiffener")
        PrintLine(2, intNofWebStf)
        If intNofWebStf > 0 Then
            For a = 1 To intNofWebStf
                PrintLine(2, dblLocWebStf(a) & "," & sngWidthWebStf(a) & "," & sngThWebStf(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "support")
        PrintLine(2, intNofSupport)
        If intNofSupport > 0 Then
            For a = 1 To intNofSupport
                PrintLine(2, dblLocSupport(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "studs")
        PrintLine(2, intNofStdSpc)
        If intNofStdSpc > 0 Then
            For a = 1 To intNofStdSpc
                PrintLine(2, dblLenStdSpc(a) & "," & intSpcStdSpc(a) & "," & intNofStdFlg(a))
            Next
        End If
        PrintLine(2)
        PrintLine(2, "pour_seq")
        PrintLine(2, intNofRuns)
        PrintLine(2, intNofDeck)
        ' Pour data and self-weight are written under the same condition that ReadInputFile uses
        ' to read them, so the two stay in step. With zero runs, for example, the section is just
        ' "pour_seq", 0, the deck count and a blank line.
        If intNofRuns > 0 And intNofDeck > 0 Then
            For a = 1 To intNofDeck
                PrintLine(2, dblLenofPour(a))
            Next

            For a = 1 To intNofRuns
                For b = 1 To intNofDeck
                    PrintLine(2, sngConcMod(a, b) & "," & sngStdStf(a, b) & "," & sngPourLoad(a, b))
                Next
            Next


            PrintLine(2, intSelfWt)

        End If
        PrintLine(2)

        PrintLine(2, "end")

        FileClose(2)

    End Sub

    ''' <summary>
    ''' Checks the model one rule at a time in a fixed order. The first failure shows a message,
    ''' sets blnCorrectInput False and returns, so one call reports at most one problem, and later
    ''' rules can rely on earlier ones. For example, the length loops rely on their counts having
    ''' already been found positive. Only when every rule passes does it set intCsec, build the Out
    ''' brace lists and close the result forms.
    ''' </summary>
    Sub CheckEntry()

        Dim dblTempLen As Double
        Dim intAtmp, intBtmp As Short
        Dim strTemp As String

        ' For strings, = Nothing is also true for an empty string, so a blank name is rejected as
        ' well.
        If strPrname = Nothing Then
            MsgBox("Please enter Project Name", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If intNgird <> 1 And intNgird <> 2 Then
            MsgBox("Please choose the Number of Girders", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        ' Only a negative radius fails, such as the -1 that ClearData leaves; zero passes.
        If sngRcurv < 0 Then
            MsgBox("Please enter a positive or zero Radius of Curvature", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If dblLgbr <= 0 Then
            MsgBox("Please enter a nonzero Bridge Length", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        ' The offset is checked only for two girders; with one girder the width rules below do not
        ' use it.
        If intNgird = 2 And sngOffset <= 0 Then
            MsgBox("Please enter a nonzero Girder Offset", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngWebd <= 0 Then
            MsgBox("Please enter a nonzero Web Depth", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngBotfl <= 0 Then
            MsgBox("Please enter a nonzero Bottom Flange Width", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngTopl <= 0 Then
            MsgBox("Please enter a nonzero Top Width", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If
        If sngTfw <= 0 Then
            MsgBox("Please enter a nonzero Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngDeckw <= 0 Then
            MsgBox("Please enter a nonzero Deck Width", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngDeckt <= 0 Then
            MsgBox("Please enter a nonzero Deck Thickness", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If sngTopl < sngBotfl Then
            ' Yes accepts a top narrower than the bottom flange and continues; No stops the
            ' check.
            Dim response As MsgBoxResult = MsgBox("Should the Top Width be less than the Bottom Flange Width?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Invalid Input")
            If response = vbYes Then
            ElseIf response = vbNo Then
                MsgBox("Increase Top Width")
                blnCorrectInput = False
                Exit Sub
            End If
        End If

        ' Worked example with top width 8 and top flange width 1. One girder needs a deck width
        ' above 9. Two girders with offset 5 need a deck width above 2 × 5 + 8 + 1 = 19, and 2 × 5
        ' = 10 passes the offset rule because 10 > 9. An offset of 4 fails it, since 8 ≤ 9.
        If sngTopl <= sngTfw Then
            MsgBox("Top Width must be greater than the Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        Else
            If intNgird = 1 And sngDeckw <= (sngTopl + sngTfw) Then
                MsgBox("Deck Width must be greater than the Top Width plus the Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
            If intNgird = 2 And sngDeckw <= (2 * sngOffset + sngTopl + sngTfw) Then
                MsgBox("Deck Width must be greater than twice the Offset plus the Top Width plus the Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If

            If intNgird = 2 And (2 * sngOffset) <= (sngTopl + sngTfw) Then
                MsgBox("Offset must be greater than one-half the Top Width and Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        End If

        If intNofWebThk <= 0 Then
            MsgBox("Number of Web Properties must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        ' Each segment must be at least 2. PrepareInput floors segment boundaries to even feet,
        ' and this minimum keeps consecutive interior boundaries on different even values.
        For intAtmp = 1 To intNofWebThk
            If dblLenWebThk(intAtmp) < 2.0 Then
                MsgBox("Length of Web " & intAtmp & " must not be less than two feet", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        For intAtmp = 1 To intNofWebThk
            If sngThkWebThk(intAtmp) <= 0 Then
                MsgBox("Thickness of Web " & intAtmp & " must be positive", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        If intNofBtfThk <= 0 Then
            MsgBox("Number of Bottom Flange Properties must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        For intAtmp = 1 To intNofBtfThk
            If dblLenBtfThk(intAtmp) < 2.0 Then
                MsgBox("Length of Bottom Flange " & intAtmp & " must not be less than two feet", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        For intAtmp = 1 To intNofBtfThk
            If sngThkBtfThk(intAtmp) <= 0 Then
                MsgBox("Thickness of Bottom Flange " & intAtmp & " must be positive", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next


        If intNofTpfThk <= 0 Then
            MsgBox("Number of Top Flange Properties must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        For intAtmp = 1 To intNofTpfThk
            If dblLenTpfThk(intAtmp) < 2.0 Then
                MsgBox("Length of Top Flange " & intAtmp & " must not be less than two feet", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        For intAtmp = 1 To intNofTpfThk
            If sngThkTpfThk(intAtmp) <= 0 Then
                MsgBox("Thickness of Top Flange " & intAtmp & " must be positive", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next


        ' Each sum must match dblLgbr within 0.1 either way. With a length of 100, segments 40 and
        ' 60.05 (sum 100.05) pass, while 40 and 59.85 (sum 99.85) fail.
        dblTempLen = 0.0#
        For intAtmp = 1 To intNofWebThk
            dblTempLen += dblLenWebThk(intAtmp)
        Next
        If (dblTempLen < (dblLgbr - 0.1)) Or (dblTempLen > (dblLgbr + 0.1)) Then
            strTemp = "The sum of the Web lengths is not equal to the Bridge Length"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If


        dblTempLen = 0.0#
        For intAtmp = 1 To intNofBtfThk
            dblTempLen += dblLenBtfThk(intAtmp)
        Next
        If (dblTempLen < (dblLgbr - 0.1)) Or (dblTempLen > (dblLgbr + 0.1)) Then
            strTemp = "The sum of the Bottom Flange lengths is not equal to the Bridge Length"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        dblTempLen = 0.0#
        For intAtmp = 1 To intNofTpfThk
            dblTempLen += dblLenTpfThk(intAtmp)
        Next
        If (dblTempLen < (dblLgbr - 0.1)) Or (dblTempLen > (dblLgbr + 0.1)) Then
            strTemp = "The sum of the Top Flange lengths is not equal to the Bridge Length"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        ' Brace rules apply only when there are braces. A location may exceed the bridge length by
        ' at most 0.1, and internal and external types must be exactly 1.
        If intNofIntBrc > 0 Then
            For intAtmp = 1 To intNofIntBrc
                If dblLocIntBrc(intAtmp) > (dblLgbr + 0.1) Then
                    strTemp = "Location of Internal Brace " & intAtmp & " is greater than Bridge Length"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofIntBrc
                If intTypeIntBrc(intAtmp) <> 1 Then
                    strTemp = "Type of Internal Brace " & intAtmp & " is illegal"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofIntBrc
                If sngAreaIntBrc(intAtmp) <= 0 Then
                    strTemp = "Area of Internal Brace " & intAtmp & " should be positive"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

        End If

        If intNofExtBrc > 0 Then
            For intAtmp = 1 To intNofExtBrc
                If dblLocExtBrc(intAtmp) > (dblLgbr + 0.1) Then
                    strTemp = "Location of External Brace " & intAtmp & " is greater than Bridge Length"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofExtBrc
                If intTypeExtBrc(intAtmp) <> 1 Then
                    strTemp = "Type of External Brace " & intAtmp & " is illegal"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofExtBrc
                If sngAreaExtBrc(intAtmp) <= 0 Then
                    strTemp = "Area of External Brace " & intAtmp & " should be positive"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

        End If

        If intNofTplBrc > 0 Then
            For intAtmp = 1 To intNofTplBrc
                If dblLoc1TplBrc(intAtmp) > (dblLgbr + 0.1) Then
                    strTemp = "Location 1 of Top Lateral Brace " & intAtmp & " is greater than Bridge Length"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofTplBrc
                If dblLoc2TplBrc(intAtmp) > (dblLgbr + 0.1) Then
                    strTemp = "Location 2 of Top Lateral Brace " & intAtmp & " is greater than Bridge Length"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            ' Location 2 may equal location 1 but not come before it. Top lateral types may be 1
            ' or 2.
            For intAtmp = 1 To intNofTplBrc
                If dblLoc2TplBrc(intAtmp) < dblLoc1TplBrc(intAtmp) Then
                    strTemp = "Location 2 of Top Lateral Brace " & intAtmp & " is less than Location 1"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofTplBrc
                If intTypeTplBrc(intAtmp) <> 1 And intTypeTplBrc(intAtmp) <> 2 Then
                    strTemp = "Type of Top Lateral Brace " & intAtmp & " is illegal"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofTplBrc
                If sngAreaTplBrc(intAtmp) <= 0 Then
                    strTemp = "Area of Top Lateral Brace " & intAtmp & " should be positive"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

        End If

        If intNofWebStf > 0 Then
            For intAtmp = 1 To intNofWebStf
                If dblLocWebStf(intAtmp) > (dblLgbr + 0.1) Then
                    strTemp = "Location of Web Stiffener " & intAtmp & " is greater than Bridge Length"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofWebStf
                If sngWidthWebStf(intAtmp) <= 0 Then
                    strTemp = "Width of Web Stiffener " & intAtmp & " should be positive"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next

            For intAtmp = 1 To intNofWebStf
                If sngThWebStf(intAtmp) <= 0 Then
                    strTemp = "Thickness of Web Stiffener " & intAtmp & " should be positive"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next
        End If

        ' At least two supports are required. Each location is then tested against the length with
        ' the same 0.1 allowance.
        If intNofSupport < 2 Then
            strTemp = "Must have at least two supports"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If
        For intAtmp = 1 To intNofSupport
            If dblLocSupport(intAtmp) > (dblLgbr + 0.1) Then
                strTemp = "Location of Support " & intAtmp & " is greater than Bridge Length"
                MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        ' Duplicates are found by whole feet through Int, so 10.2 and 10.9 count as the same place
        ' while 10.9 and 11.0 do not. Starting the inner loop at intAtmp + 1 compares each pair
        ' once.
        For intAtmp = 1 To intNofSupport
            For intBtmp = intAtmp + 1 To intNofSupport
                If Int(dblLocSupport(intAtmp)) = Int(dblLocSupport(intBtmp)) Then
                    strTemp = "Location of Support " & intAtmp & " is same as location of Support " & intBtmp
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If
            Next
        Next

        ' The stud segments follow the same rules as the thickness segments (count above zero,
        ' each at least 2, sum within 0.1), and their spacing and studs per flange must also be
        ' positive.
        If intNofStdSpc <= 0 Then
            MsgBox("Number of Stud Properties must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        For intAtmp = 1 To intNofStdSpc
            If dblLenStdSpc(intAtmp) < 2.0 Then
                MsgBox("Length of Stud Property " & intAtmp & " must not be less than two feet", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        dblTempLen = 0.0#
        For intAtmp = 1 To intNofStdSpc
            dblTempLen += dblLenStdSpc(intAtmp)
        Next
        If (dblTempLen < (dblLgbr - 0.1)) Or (dblTempLen > (dblLgbr + 0.1)) Then
            strTemp = "The sum of the lengths of Stud Properties is not equal to the Bridge Length"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        For intAtmp = 1 To intNofStdSpc
            If intSpcStdSpc(intAtmp) <= 0 Then
                MsgBox("Spacing of Stud Property " & intAtmp & " must be a positive value  ", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        For intAtmp = 1 To intNofStdSpc
            If intNofStdFlg(intAtmp) <= 0 Then
                MsgBox("Number of studs per flange for Stud Property " & intAtmp & " must be a positive value  ", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        ' The run and deck counts are checked only here, after the studs. The deck segment lengths
        ' then follow the same minimum and sum rules.
        If intNofRuns <= 0 Then
            MsgBox("Number of Runs must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        If intNofDeck <= 0 Then
            MsgBox("Number of Deck Properties must be greater than zero", MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If

        For intAtmp = 1 To intNofDeck
            If dblLenofPour(intAtmp) < 2.0 Then
                MsgBox("Length of Deck Property " & intAtmp & " must not be less than two feet  ", MsgBoxStyle.Critical, "Invalid Input")
                blnCorrectInput = False
                Exit Sub
            End If
        Next

        dblTempLen = 0.0#
        For intAtmp = 1 To intNofDeck
            dblTempLen += dblLenofPour(intAtmp)
        Next
        If (dblTempLen < (dblLgbr - 0.1)) Or (dblTempLen > (dblLgbr + 0.1)) Then
            strTemp = "The sum of the Deck Lengths is not equal to the Bridge Length"
            MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
            blnCorrectInput = False
            Exit Sub
        End If


        For intAtmp = 1 To intNofRuns
            For intBtmp = 1 To intNofDeck

                ' Grid values may be zero but not negative. For a zero concrete modulus or stud
                ' stiffness, PrepareInput writes 1.0E-05 in its place.
                If sngConcMod(intAtmp, intBtmp) < 0.0 Then
                    strTemp = "The Concrete Modulus of Deck " & intBtmp & " in Analysis " & intAtmp & " cannot be negative"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If

                If sngStdStf(intAtmp, intBtmp) < 0.0 Then
                    strTemp = "The Stud Stiffness of Deck " & intBtmp & " in Analysis " & intAtmp & " cannot be negative"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If

                If sngPourLoad(intAtmp, intBtmp) < 0.0 Then
                    strTemp = "The Loading of Deck " & intBtmp & " in Analysis " & intAtmp & " cannot be negative"
                    MsgBox(strTemp, MsgBoxStyle.Critical, "Invalid Input")
                    blnCorrectInput = False
                    Exit Sub
                End If

            Next
        Next


        ' Everything from here runs only once every rule above has passed.
        blnCorrectInput = True
        intGirderNum = intNgird

        intOutNofRuns = intNofRuns
        dblOutLgbr = dblLgbr
        ' Uses the even floor of the length. For 101.7: Int gives 101, minus 101 Mod 2 gives 100,
        ' halved gives 50, plus 1 gives 51; a length of 100.0 also gives 51. PrepareInput writes
        ' the same even length as lgbr (100 × 12 = 1200), so intCsec counts one point per two
        ' feet, both ends included.
        intCsec = ((Int(dblOutLgbr) - (Int(dblOutLgbr) Mod 2)) / 2) + 1

        ' With two girders each top lateral brace is listed twice: entries 1 to n copy the input
        ' and n + 1 to 2n repeat it. For example, 3 input braces give 6 Out entries, the count
        ' that ReadTplForces expects in axf0987.txt.
        If intNgird = 1 Then
            intOutNofTplBrc = intNofTplBrc
        ElseIf intNgird = 2 Then
            intOutNofTplBrc = 2 * intNofTplBrc
        End If

        ' When the Out count is zero the Out arrays are not resized and keep what they held.
        If intOutNofTplBrc > 0 Then
            ReDim intOutTypeTplBrc(intOutNofTplBrc)
            ReDim dblOutLoc1TplBrc(intOutNofTplBrc)
            ReDim dblOutLoc2TplBrc(intOutNofTplBrc)
            ReDim sngOutAreaTplBrc(intOutNofTplBrc)
        End If

        If intOutNofTplBrc > 0 Then

            If intNgird = 1 Then
                For intAtmp = 1 To intNofTplBrc
                    intOutTypeTplBrc(intAtmp) = intTypeTplBrc(intAtmp)
                    dblOutLoc1TplBrc(intAtmp) = dblLoc1TplBrc(intAtmp)
                    dblOutLoc2TplBrc(intAtmp) = dblLoc2TplBrc(intAtmp)
                    sngOutAreaTplBrc(intAtmp) = sngAreaTplBrc(intAtmp)
                Next
            End If

            If intNgird = 2 Then
                For intAtmp = 1 To intNofTplBrc
                    intOutTypeTplBrc(intAtmp) = intTypeTplBrc(intAtmp)
                    dblOutLoc1TplBrc(intAtmp) = dblLoc1TplBrc(intAtmp)
                    dblOutLoc2TplBrc(intAtmp) = dblLoc2TplBrc(intAtmp)
                    sngOutAreaTplBrc(intAtmp) = sngAreaTplBrc(intAtmp)
                    intOutTypeTplBrc(intAtmp + intNofTplBrc) = intTypeTplBrc(intAtmp)
                    dblOutLoc1TplBrc(intAtmp + intNofTplBrc) = dblLoc1TplBrc(intAtmp)
                    dblOutLoc2TplBrc(intAtmp + intNofTplBrc) = dblLoc2TplBrc(intAtmp)
                    sngOutAreaTplBrc(intAtmp + intNofTplBrc) = sngAreaTplBrc(intAtmp)
                Next
            End If

        End If

        ' Internal braces are doubled the same way for two girders; ReadIntForces checks the
        ' header count in ibr0987.txt against this doubled count.
        If intNgird = 1 Then
            intOutNofIntBrc = intNofIntBrc
        ElseIf intNgird = 2 Then
            intOutNofIntBrc = 2 * intNofIntBrc
        End If

        If intOutNofIntBrc > 0 Then
            ReDim intOutTypeIntBrc(intOutNofIntBrc)
            ReDim dblOutLocIntBrc(intOutNofIntBrc)
            ReDim sngOutAreaIntBrc(intOutNofIntBrc)
        End If

        If intOutNofIntBrc > 0 Then
            If intNgird = 1 Then
                For intAtmp = 1 To intNofIntBrc
                    intOutTypeIntBrc(intAtmp) = intTypeIntBrc(intAtmp)
                    dblOutLocIntBrc(intAtmp) = dblLocIntBrc(intAtmp)
                    sngOutAreaIntBrc(intAtmp) = sngAreaIntBrc(intAtmp)
                Next
            End If
            If intNgird = 2 Then
                For intAtmp = 1 To intNofIntBrc
                    intOutTypeIntBrc(intAtmp) = intTypeIntBrc(intAtmp)
                    dblOutLocIntBrc(intAtmp) = dblLocIntBrc(intAtmp)
                    sngOutAreaIntBrc(intAtmp) = sngAreaIntBrc(intAtmp)
                    intOutTypeIntBrc(intAtmp + intNofIntBrc) = intTypeIntBrc(intAtmp)
                    dblOutLocIntBrc(intAtmp + intNofIntBrc) = dblLocIntBrc(intAtmp)
                    sngOutAreaIntBrc(intAtmp + intNofIntBrc) = sngAreaIntBrc(intAtmp)
                Next
            End If
        End If


        ' External braces appear in the results only for two girders, without doubling. With one
        ' girder the Out count is 0 whatever intNofExtBrc holds, so ReadExtForces then expects a
        ' count of 0.
        If intNgird = 1 Then
            intOutNofExtBrc = 0
        ElseIf intNgird = 2 Then
            intOutNofExtBrc = intNofExtBrc
        End If

        If intOutNofExtBrc > 0 Then
            ReDim intOutTypeExtBrc(intOutNofExtBrc)
            ReDim dblOutLocExtBrc(intOutNofExtBrc)
            ReDim sngOutAreaExtBrc(intOutNofExtBrc)
        End If



        If intOutNofExtBrc > 0 Then


            For intAtmp = 1 To intNofExtBrc
                intOutTypeExtBrc(intAtmp) = intTypeExtBrc(intAtmp)
                dblOutLocExtBrc(intAtmp) = dblLocExtBrc(intAtmp)
                sngOutAreaExtBrc(intAtmp) = sngAreaExtBrc(intAtmp)
            Next

        End If

        ' The result forms are closed only after the Out data has been rebuilt; a failed check
        ' returns earlier and leaves them open.
        frmCsecForces.DefInstance.Close()
        frmTopLateral.DefInstance.Close()
        frmDeflections.DefInstance.Close()
        frmStress.DefInstance.Close()
        frmInternalBrace.DefInstance.Close()
        frmExternalBrace.DefInstance.Close()

    End Sub

    ''' <summary>
    ''' Writes utinp.txt in the application's base directory in the same keyword layout as the
    ''' project file, with these changes: lengths and locations become whole inches on a two-foot
    ''' grid, the radius is multiplied by 12, zero moduli and stud stiffnesses become 1.0E-05, and a
    ''' buckle section is added. All conversions go into local arrays, so the model fields are not
    ''' changed. dblTempLen and intTempLen1 are resized and reused for each segmented section.
    ''' </summary>
    Sub PrepareInput()

        Dim a, intOddLength As Short
        Dim dblTempLen() As Double
        Dim intTempLen1(), intTempWeb(), intTempBtf(), intTempTpf() As Short
        Dim intTempIntBrc(), intTempExtBrc(), intTempTpl1(), intTempTpl2() As Short
        Dim intTempWebStf(), intTempSupport(), intTempStd(), intTempDeck() As Short
        Dim intLengthOfGird As Short
        Dim sngtmpMod(,) As Single
        Dim sngtmpStf(,) As Single
        Dim strNewPath As String
        Dim intCtmp As Short

        ' The girder length is floored to whole feet, then down to an even number, then converted
        ' to inches: 101.7 becomes 101, then 100, then 1200.
        intOddLength = CShort(Int(dblLgbr) Mod 2)
        intLengthOfGird = Int(dblLgbr) - intOddLength
        intLengthOfGird = intLengthOfGird * 12

        ' Segment conversion, repeated below for the bottom flange, top flange, studs and deck.
        ' Cumulative segment ends are built in feet, the last end is forced to the even girder
        ' length, each end is floored to an even foot, and each segment is the difference × 12.
        ' Example, girder 101.7 with webs 30.5 and 71.2: ends 0, 30.5, 101.7 become 0, 30.5, 100,
        ' then 0, 30, 100, giving 360 and 840, which add up to 1200.
        ReDim dblTempLen(intNofWebThk), intTempLen1(intNofWebThk), intTempWeb(intNofWebThk)
        dblTempLen(0) = 0.0
        For a = 1 To intNofWebThk
            dblTempLen(a) = dblTempLen(a - 1) + dblLenWebThk(a)
        Next
        ' Overwriting the last end makes the segments add up exactly to intLengthOfGird, whatever
        ' the input lengths sum to within CheckEntry's 0.1 allowance.
        dblTempLen(intNofWebThk) = intLengthOfGird / 12.0
        For a = 0 To intNofWebThk
            ' For non-negative values, Int(x) − Int(x) Mod 2 floors to an even number: 30.5 and
            ' 31.9 both give 30, and 32 gives 32.
            intTempLen1(a) = Int(dblTempLen(a)) - (Int(dblTempLen(a)) Mod 2)
        Next
        For a = 1 To intNofWebThk
            intTempWeb(a) = (intTempLen1(a) - intTempLen1(a - 1)) * 12
        Next

        ReDim dblTempLen(intNofBtfThk), intTempLen1(intNofBtfThk), intTempBtf(intNofBtfThk)
        dblTempLen(0) = 0.0
        For a = 1 To intNofBtfThk
            dblTempLen(a) = dblTempLen(a - 1) + dblLenBtfThk(a)
        Next
        dblTempLen(intNofBtfThk) = intLengthOfGird / 12.0
        For a = 0 To intNofBtfThk
            intTempLen1(a) = Int(dblTempLen(a)) - (Int(dblTempLen(a)) Mod 2)
        Next
        For a = 1 To intNofBtfThk
            intTempBtf(a) = (intTempLen1(a) - intTempLen1(a - 1)) * 12
        Next

        ReDim dblTempLen(intNofTpfThk), intTempLen1(intNofTpfThk), intTempTpf(intNofTpfThk)
        dblTempLen(0) = 0.0
        For a = 1 To intNofTpfThk
            dblTempLen(a) = dblTempLen(a - 1) + dblLenTpfThk(a)
        Next
        dblTempLen(intNofTpfThk) = intLengthOfGird / 12.0
        For a = 0 To intNofTpfThk
            intTempLen1(a) = Int(dblTempLen(a)) - (Int(dblTempLen(a)) Mod 2)
        Next
        For a = 1 To intNofTpfThk
            intTempTpf(a) = (intTempLen1(a) - intTempLen1(a - 1)) * 12
        Next


        ' This is for internal brace
        If intNofIntBrc > 0 Then
            ' Point locations (braces, stiffeners, supports) are floored only to whole feet, not
            ' to even feet, then multiplied by 12 and clamped at the girder end. On a 101.7
            ' girder, 101.5 gives 1212, clamped to 1200, while 37.8 gives 444.
            ReDim intTempIntBrc(intNofIntBrc)
            For a = 1 To intNofIntBrc
                intTempIntBrc(a) = Int(dblLocIntBrc(a)) * 12
                If intTempIntBrc(a) > intLengthOfGird Then intTempIntBrc(a) = intLengthOfGird
            Next
        End If


        ' This is for external brace
        If intNofExtBrc > 0 Then
            ReDim intTempExtBrc(intNofExtBrc)
            For a = 1 To intNofExtBrc
                intTempExtBrc(a) = Int(dblLocExtBrc(a)) * 12
                If intTempExtBrc(a) > intLengthOfGird Then intTempExtBrc(a) = intLengthOfGird
            Next
        End If


        ' This is for top lateral brace
        If intNofTplBrc > 0 Then
            ReDim intTempTpl1(intNofTplBrc)
            For a = 1 To intNofTplBrc
                ' Each end of a top lateral brace is converted and clamped on its own, so two ends
                ' beyond the girder end both become intLengthOfGird.
                intTempTpl1(a) = Int(dblLoc1TplBrc(a)) * 12
                If intTempTpl1(a) > intLengthOfGird Then intTempTpl1(a) = intLengthOfGird
            Next

            ReDim intTempTpl2(intNofTplBrc)
            For a = 1 To intNofTplBrc
                intTempTpl2(a) = Int(dblLoc2TplBrc(a)) * 12
                If intTempTpl2(a) > intLengthOfGird Then intTempTpl2(a) = intLengthOfGird
            Next
        End If

        ' This for web stiffeners
        If intNofWebStf > 0 Then
            ReDim intTempWebStf(intNofWebStf)
            For a = 1 To intNofWebStf
                intTempWebStf(a) = Int(dblLocWebStf(a)) * 12
                If intTempWebStf(a) > intLengthOfGird Then intTempWebStf(a) = intLengthOfGird
            Next
        End If

        ' This is for support
        If intNofSupport > 0 Then
            ReDim intTempSupport(intNofSupport)
            For a = 1 To intNofSupport
                intTempSupport(a) = Int(dblLocSupport(a)) * 12
                If intTempSupport(a) > intLengthOfGird Then intTempSupport(a) = intLengthOfGird
            Next
        End If


        ReDim dblTempLen(intNofStdSpc), intTempLen1(intNofStdSpc), intTempStd(intNofStdSpc)
        dblTempLen(0) = 0.0
        For a = 1 To intNofStdSpc
            dblTempLen(a) = dblTempLen(a - 1) + dblLenStdSpc(a)
        Next
        dblTempLen(intNofStdSpc) = intLengthOfGird / 12.0
        For a = 0 To intNofStdSpc
            intTempLen1(a) = Int(dblTempLen(a)) - (Int(dblTempLen(a)) Mod 2)
        Next
        For a = 1 To intNofStdSpc
            intTempStd(a) = (intTempLen1(a) - intTempLen1(a - 1)) * 12
        Next


        ReDim dblTempLen(intNofDeck), intTempLen1(intNofDeck), intTempDeck(intNofDeck)
        dblTempLen(0) = 0.0
        For a = 1 To intNofDeck
            dblTempLen(a) = dblTempLen(a - 1) + dblLenofPour(a)
        Next
        dblTempLen(intNofDeck) = intLengthOfGird / 12.0
        For a = 0 To intNofDeck
            intTempLen1(a) = Int(dblTempLen(a)) - (Int(dblTempLen(a)) Mod 2)
        Next
        For a = 1 To intNofDeck
            intTempDeck(a) = (intTempLen1(a) - intTempLen1(a - 1)) * 12
        Next

        If intNofRuns > 0 And intNofDeck > 0 Then

            ' sngtmpMod and sngtmpStf are copies, so the 1.0E-05 replacement reaches only
            ' utinp.txt; sngConcMod and sngStdStf keep their zeros. Comparing a Single with
            ' Nothing tests for 0. Loads are written as stored, zeros included.
            ReDim sngtmpMod(intNofRuns, intNofDeck)
            For a = 1 To intNofRuns
                For intCtmp = 1 To intNofDeck
                    sngtmpMod(a, intCtmp) = sngConcMod(a, intCtmp)
                    If sngtmpMod(a, intCtmp) = Nothing Then
                        sngtmpMod(a, intCtmp) = 1.0E-05
                    End If
                Next
            Next
        End If

        If intNofRuns > 0 And intNofDeck > 0 Then
            ReDim sngtmpStf(intNofRuns, intNofDeck)
            For a = 1 To intNofRuns
                For intCtmp = 1 To intNofDeck
                    sngtmpStf(a, intCtmp) = sngStdStf(a, intCtmp)
                    If sngtmpStf(a, intCtmp) = Nothing Then
                        sngtmpStf(a, intCtmp) = 1.0E-05
                    End If
                Next
            Next
        End If

        ' The result readers below open their files from this same BaseDirectory.
        strNewPath = System.AppDomain.CurrentDomain.BaseDirectory

        ' File number 3. In output mode an earlier utinp.txt is replaced.
        FileOpen(3, strNewPath & "utinp.txt", OpenMode.Output)

        PrintLine(3, "prname")
        PrintLine(3, ControlChars.Quote & strPrname & ControlChars.Quote)
        PrintLine(3)
        PrintLine(3, "ngird")
        PrintLine(3, intNgird)
        PrintLine(3)
        PrintLine(3, "rcurv")
        ' Only the radius and the lengths and locations are scaled by 12. Offset, section
        ' dimensions, thicknesses, areas and widths are written as entered.
        PrintLine(3, sngRcurv * 12)

        PrintLine(3)
        PrintLine(3, "lgbr")
        ' The whole-inch even length replaces dblLgbr.
        PrintLine(3, intLengthOfGird)
        PrintLine(3)
        PrintLine(3, "offset")
        PrintLine(3, sngOffset)
        PrintLine(3)
        PrintLine(3, "secdim")
        ' Values here are separated by " , " with a leading space, unlike the bare commas of the
        ' project file.
        PrintLine(3, " " & sngWebd & " , " & sngBotfl & " , " & sngTopl & " , " & sngTfw & " , " & sngDeckw & " , " & sngDeckt)
        PrintLine(3)
        PrintLine(3, "webthick")
        PrintLine(3, intNofWebThk)
        If intNofWebThk > 0 Then
            For a = 1 To intNofWebThk
                PrintLine(3, " " & intTempWeb(a) & " , " & sngThkWebThk(a))
            Next
        End If
        PrintLine(3)
        PrintLine(3, "botfthick")
        PrintLine(3, intNofBtfThk)
        If intNofBtfThk > 0 Then
            For a = 1 To intNofBtfThk
                PrintLine(3, " " & intTempBtf(a) & " , " & sngThkBtfThk(a))
            Next
        End If

        PrintLine(3)
        PrintLine(3, "tfthick")
        PrintLine(3, intNofTpfThk)
        If intNofTpfThk > 0 Then
            For a = 1 To intNofTpfThk
                PrintLine(3, " " & intTempTpf(a) & " , " & sngThkTpfThk(a))
            Next
        End If

        PrintLine(3)
        PrintLine(3, "internal_brace")
        ' Counts, types and areas are the input ones, not the doubled Out lists; doubling exists
        ' only on the result side.
        PrintLine(3, intNofIntBrc)
        If intNofIntBrc > 0 Then
            For a = 1 To intNofIntBrc
                PrintLine(3, " " & intTempIntBrc(a) & " , " & intTypeIntBrc(a) & " , " & sngAreaIntBrc(a))

            Next
        End If

        PrintLine(3)
        PrintLine(3, "external_brace")
        PrintLine(3, intNofExtBrc)
        If intNofExtBrc > 0 Then
            For a = 1 To intNofExtBrc
                PrintLine(3, " " & intTempExtBrc(a) & " , " & intTypeExtBrc(a) & " , " & sngAreaExtBrc(a))

            Next
        End If


        PrintLine(3)
        PrintLine(3, "top_lateral")
        PrintLine(3, intNofTplBrc)
        If intNofTplBrc > 0 Then
            For a = 1 To intNofTplBrc
                PrintLine(3, " " & intTypeTplBrc(a) & " , " & intTempTpl1(a) & " , " & intTempTpl2(a) & " , " & sngAreaTplBrc(a))
            Next
        End If

        PrintLine(3)
        PrintLine(3, "web_stiffener")
        PrintLine(3, intNofWebStf)
        If intNofWebStf > 0 Then
            For a = 1 To intNofWebStf
                PrintLine(3, " " & intTempWebStf(a) & " , " & sngWidthWebStf(a) & " , " & sngThWebStf(a))
            Next
        End If


        PrintLine(3)
        PrintLine(3, "support")
        PrintLine(3, intNofSupport)
        If intNofSupport > 0 Then
            For a = 1 To intNofSupport
                ' One support location per line, in whole inches.
                PrintLine(3, intTempSupport(a))
            Next
        End If

        PrintLine(3)
        PrintLine(3, "studs")
        PrintLine(3, intNofStdSpc)
        If intNofStdSpc > 0 Then
            For a = 1 To intNofStdSpc
                PrintLine(3, " " & intTempStd(a) & " , " & intSpcStdSpc(a) & " , " & intNofStdFlg(a))
            Next
        End If

        PrintLine(3)
        PrintLine(3, "pour_seq")
        PrintLine(3, intNofRuns)
        PrintLine(3, intNofDeck)
        If intNofRuns > 0 And intNofDeck > 0 Then
            For a = 1 To intNofDeck
                ' Deck lengths come from intTempDeck in inches. The run-major grid follows, using
                ' the adjusted moduli and stiffnesses.
                PrintLine(3, intTempDeck(a))
            Next

            For a = 1 To intNofRuns
                For intCtmp = 1 To intNofDeck
                    PrintLine(3, " " & sngtmpMod(a, intCtmp) & " , " & sngtmpStf(a, intCtmp) & " , " & sngPourLoad(a, intCtmp))
                Next
            Next


            PrintLine(3, intSelfWt)
        End If

        PrintLine(3)
        ' The first value is 1 when blnBuckle is set and 0 otherwise; the second is always 1.
        ' intNofEigvecs follows on its own line.
        PrintLine(3, "buckle")
        If blnBuckle = True Then
            PrintLine(3, " 1, 1 ")
        Else
            PrintLine(3, " 0, 1 ")
        End If

        PrintLine(3, intNofEigvecs)
        PrintLine(3)

        PrintLine(3, "end")

        FileClose(3)

    End Sub

    ''' <summary>
    ''' Reads def0987.txt. Each run block has a "run" token, the run number (which must equal a), a
    ''' count (which must equal intCsec), then intCsec pairs of a discarded index and a value. Any
    ''' header mismatch closes the file and returns at once. The remaining runs then stay zero and
    ''' sngTotDeflect stays all zero, since both arrays were just resized.
    ''' </summary>
    Sub ReadDeflections()

        Dim a, b, c As Short, StrA As String

        ReDim sngIncDeflect(intOutNofRuns, intCsec)
        ReDim sngTotDeflect(intOutNofRuns, intCsec)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(11, strNewPath & "def0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(11, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(11)
                Exit Sub
            End If
            Input(11, c)
            If c <> a Then
                FileClose(11)
                Exit Sub
            End If
            Input(11, b)
            If b <> intCsec Then
                FileClose(11)
                Exit Sub
            End If
            ' The index in each pair is read into b and not used; values are stored by position c.
            For c = 1 To intCsec
                Input(11, b)
                Input(11, sngIncDeflect(a, c))
            Next
        Next

        ' Row 0 is never written and is zero from ReDim, so run 1's total equals its increment.
        ' Increments 0.5, 0.3 and 0.2 give totals 0.5, 0.8 and 1.0. With blnBuckle set, each run
        ' stands alone and its total is its own value.
        For a = 1 To intOutNofRuns
            For b = 1 To intCsec
                If blnBuckle = False Then
                    sngTotDeflect(a, b) = sngTotDeflect(a - 1, b) + sngIncDeflect(a, b)
                ElseIf blnBuckle = True Then
                    sngTotDeflect(a, b) = sngIncDeflect(a, b)
                End If

            Next
        Next

        FileClose(11)

    End Sub

    ''' <summary>
    ''' Same block layout and header checks as ReadDeflections, for rot0987.txt on file number 21.
    ''' Here the file is closed before the totals are built.
    ''' </summary>
    Sub ReadRotations()

        Dim a, b, c As Short, StrA As String

        ReDim sngIncRotation(intOutNofRuns, intCsec)
        ReDim sngTotRotation(intOutNofRuns, intCsec)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(21, strNewPath & "rot0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(21, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(21)
                Exit Sub
            End If
            Input(21, c)

            If c <> a Then
                FileClose(21)
                Exit Sub
            End If

            Input(21, b)

            If b <> intCsec Then
                FileClose(21)
                Exit Sub
            End If

            For c = 1 To intCsec
                Input(21, b)

                Input(21, sngIncRotation(a, c))

            Next
        Next
        FileClose(21)

        ' Running sum over runs from the zero row 0, or a plain copy when blnBuckle is set.
        For a = 1 To intOutNofRuns
            For b = 1 To intCsec
                If blnBuckle = False Then
                    sngTotRotation(a, b) = sngTotRotation(a - 1, b) + sngIncRotation(a, b)
                ElseIf blnBuckle = True Then
                    sngTotRotation(a, b) = sngIncRotation(a, b)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Reads sec0987.txt on file number 13 with the same run headers. Each cross-section entry is a
    ''' discarded index followed by shear, moment and torque.
    ''' </summary>
    Sub ReadCsecForces()

        Dim a, b, c As Short, StrA As String

        ReDim sngIncShear(intOutNofRuns, intCsec)
        ReDim sngIncMoment(intOutNofRuns, intCsec)
        ReDim sngIncTorque(intOutNofRuns, intCsec)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(13, strNewPath & "sec0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(13, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(13)
                Exit Sub
            End If
            Input(13, c)

            If c <> a Then
                FileClose(13)
                Exit Sub
            End If

            Input(13, b)

            If b <> intCsec Then
                FileClose(13)
                Exit Sub
            End If

            For c = 1 To intCsec
                Input(13, b)

                Input(13, sngIncShear(a, c))
                Input(13, sngIncMoment(a, c))
                Input(13, sngIncTorque(a, c))
            Next
        Next

        ' The Tot arrays are resized only after every run has been read. A header mismatch
        ' therefore returns with the Inc arrays already reset but the Tot arrays as the previous
        ' call left them.
        ReDim sngTotShear(intOutNofRuns, intCsec)
        ReDim sngTotMoment(intOutNofRuns, intCsec)
        ReDim sngTotTorque(intOutNofRuns, intCsec)
        For a = 1 To intOutNofRuns
            For b = 1 To intCsec
                If blnBuckle = False Then
                    sngTotShear(a, b) = sngTotShear(a - 1, b) + sngIncShear(a, b)
                    sngTotMoment(a, b) = sngTotMoment(a - 1, b) + sngIncMoment(a, b)
                    sngTotTorque(a, b) = sngTotTorque(a - 1, b) + sngIncTorque(a, b)
                ElseIf blnBuckle = True Then
                    sngTotShear(a, b) = sngIncShear(a, b)
                    sngTotMoment(a, b) = sngIncMoment(a, b)
                    sngTotTorque(a, b) = sngIncTorque(a, b)
                End If
            Next
        Next

        FileClose(13)

    End Sub

    ''' <summary>
    ''' Reads str0987.txt on file number 14. The count in each run header must equal intCsec − 1,
    ''' one fewer than the cross sections. Each entry then holds four groups, each a discarded label
    ''' and 13 values: columns 1–13 and 14–26 under first index 1, then the same under first index
    ''' 2.
    ''' </summary>
    Sub ReadStress1()

        Dim a, b, c As Short, StrA As String

        ReDim sngIncStress(2, intOutNofRuns, intCsec - 1, 26)
        ReDim sngTotStress(2, intOutNofRuns, intCsec - 1, 26)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(14, strNewPath & "str0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(14, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(14)
                Exit Sub
            End If
            Input(14, c)

            If c <> a Then
                FileClose(14)
                Exit Sub
            End If

            Input(14, b)

            If b <> intCsec - 1 Then
                FileClose(14)
                Exit Sub
            End If

            For b = 1 To intCsec - 1
                ' The label is read into c, which the For statement then overwrites, so the label
                ' is discarded.
                Input(14, c)
                For c = 1 To 13
                    Input(14, sngIncStress(1, a, b, c))
                Next
                Input(14, c)
                For c = 14 To 26
                    Input(14, sngIncStress(1, a, b, c))
                Next
                Input(14, c)
                For c = 1 To 13
                    Input(14, sngIncStress(2, a, b, c))
                Next
                Input(14, c)
                For c = 14 To 26
                    Input(14, sngIncStress(2, a, b, c))
                Next

            Next
        Next
        ' Totals for both first indices and all 26 columns, building from the zero row 0 unless
        ' blnBuckle is set.
        For a = 1 To intOutNofRuns
            For b = 1 To intCsec - 1
                For c = 1 To 26
                    If blnBuckle = False Then
                        sngTotStress(1, a, b, c) = sngTotStress(1, a - 1, b, c) + sngIncStress(1, a, b, c)
                        sngTotStress(2, a, b, c) = sngTotStress(2, a - 1, b, c) + sngIncStress(2, a, b, c)
                    ElseIf blnBuckle = True Then
                        sngTotStress(1, a, b, c) = sngIncStress(1, a, b, c)
                        sngTotStress(2, a, b, c) = sngIncStress(2, a, b, c)

                    End If

                Next
            Next
        Next

        FileClose(14)

    End Sub

    ''' <summary>
    ''' Reads the same file and headers as ReadStress1, but each entry has eight groups of 13:
    ''' columns 1–52 under first index 1, then columns 1–52 under first index 2. The stress arrays
    ''' are resized to 52 columns, replacing any 26-column sizing.
    ''' </summary>
    Sub ReadStress2()

        Dim a, b, c As Short, StrA As String

        ReDim sngIncStress(2, intOutNofRuns, intCsec - 1, 52)
        ReDim sngTotStress(2, intOutNofRuns, intCsec - 1, 52)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(15, strNewPath & "str0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(15, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(15)
                Exit Sub
            End If
            Input(15, c)

            If c <> a Then
                FileClose(15)
                Exit Sub
            End If

            Input(15, b)
            If b <> intCsec - 1 Then
                FileClose(15)
                Exit Sub
            End If


            For b = 1 To intCsec - 1
                Input(15, c)
                For c = 1 To 13
                    Input(15, sngIncStress(1, a, b, c))
                Next
                Input(15, c)
                For c = 14 To 26
                    Input(15, sngIncStress(1, a, b, c))
                Next
                Input(15, c)
                For c = 27 To 39
                    Input(15, sngIncStress(1, a, b, c))
                Next
                Input(15, c)
                For c = 40 To 52
                    Input(15, sngIncStress(1, a, b, c))
                Next
                Input(15, c)
                For c = 1 To 13
                    Input(15, sngIncStress(2, a, b, c))
                Next
                Input(15, c)
                For c = 14 To 26
                    Input(15, sngIncStress(2, a, b, c))
                Next
                Input(15, c)
                For c = 27 To 39
                    Input(15, sngIncStress(2, a, b, c))
                Next
                Input(15, c)
                For c = 40 To 52
                    Input(15, sngIncStress(2, a, b, c))
                Next

            Next
        Next
        For a = 1 To intOutNofRuns
            For b = 1 To intCsec - 1
                For c = 1 To 52
                    If blnBuckle = False Then
                        sngTotStress(1, a, b, c) = sngTotStress(1, a - 1, b, c) + sngIncStress(1, a, b, c)
                        sngTotStress(2, a, b, c) = sngTotStress(2, a - 1, b, c) + sngIncStress(2, a, b, c)
                    ElseIf blnBuckle = True Then
                        sngTotStress(1, a, b, c) = sngIncStress(1, a, b, c)
                        sngTotStress(2, a, b, c) = sngIncStress(2, a, b, c)

                    End If
                Next
            Next
        Next

        FileClose(15)

    End Sub

    Sub ReadReactions()

        Dim a, b, c As Short, StrA As String
        ' The third dimension is intNgird, so each support carries one value per girder.
        ReDim sngIncReactions(intOutNofRuns, intNofSupport, intNgird)
        ReDim sngTotReactions(intOutNofRuns, intNofSupport, intNgird)
        Dim intD As Short
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory

        FileOpen(6, strNewPath & "rxn0987.txt", OpenMode.Input)


        ' Each header is the single token "run N": Input keeps the inner space and Trim removes
        ' outer ones. There is no count field, and the number of supports is taken from
        ' intNofSupport. Each support then gives a label string, an integer and intNgird values;
        ' with two girders and 3 supports, for example, each run has 3 such entries after "run 1".
        For a = 1 To intOutNofRuns
            Input(6, StrA)
            If Trim(StrA) <> "run " & a Then
                FileClose(6)
                Exit Sub
            End If
            For b = 1 To intNofSupport
                Input(6, StrA)
                Input(6, intD)
                For c = 1 To intNgird
                    Input(6, sngIncReactions(a, b, c))
                Next
            Next
        Next
        FileClose(6)


        ' Totals build over runs from the zero row 0, or copy each run when blnBuckle is set; the
        ' file is already closed.
        For a = 1 To intOutNofRuns
            For b = 1 To intNofSupport
                For c = 1 To intNgird
                    If blnBuckle = False Then
                        sngTotReactions(a, b, c) = sngTotReactions(a - 1, b, c) + sngIncReactions(a, b, c)
                    ElseIf blnBuckle = True Then
                        sngTotReactions(a, b, c) = sngIncReactions(a, b, c)
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads ibr0987.txt on file number 18. The count in each run header must equal
    ''' intOutNofIntBrc, which is doubled for two girders. Each brace then gives a discarded index
    ''' and four force values.
    ''' </summary>
    Sub ReadIntForces()

        Dim a, b, c, intShort As Short, StrA As String
        ReDim sngIncIntBrcF(intOutNofRuns, intOutNofIntBrc, 4)
        ReDim sngTotIntBrcF(intOutNofRuns, intOutNofIntBrc, 4)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        ' Open File
        FileOpen(18, strNewPath & "ibr0987.txt", OpenMode.Input)

        ' Read file

        For a = 1 To intOutNofRuns
            Input(18, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(18)
                Exit Sub
            End If
            Input(18, intShort)
            If intShort <> a Then
                FileClose(18)
                Exit Sub
            End If
            Input(18, intShort)


            If intShort <> intOutNofIntBrc Then
                FileClose(18)
                Exit Sub
            End If


            For c = 1 To intOutNofIntBrc
                Input(18, intShort)

                Input(18, sngIncIntBrcF(a, c, 1))
                Input(18, sngIncIntBrcF(a, c, 2))
                Input(18, sngIncIntBrcF(a, c, 3))
                Input(18, sngIncIntBrcF(a, c, 4))

            Next
        Next

        ' Do the calculations

        ' This is for incremental forces
        ' At runs
        For a = 1 To intOutNofRuns
            ' At Internal braces
            For b = 1 To intOutNofIntBrc
                ' At Force 1 - 4
                For c = 1 To 4
                    ' Running sum per brace and force over runs, or a copy when blnBuckle is set.
                    If blnBuckle = False Then
                        sngTotIntBrcF(a, b, c) = sngTotIntBrcF(a - 1, b, c) + sngIncIntBrcF(a, b, c)
                    ElseIf blnBuckle = True Then
                        sngTotIntBrcF(a, b, c) = sngIncIntBrcF(a, b, c)
                    End If
                Next
            Next
        Next

        FileClose(18)
    End Sub

    ''' <summary>
    ''' Reads ebr0987.txt on file number 19 with five force values per brace. The header count must
    ''' equal intOutNofExtBrc, which is 0 for one girder; the file then lists no braces and only the
    ''' headers are checked.
    ''' </summary>
    Sub ReadExtForces()

        Dim a, b, c, intShort As Short, StrA As String
        ReDim sngIncExtBrcF(intOutNofRuns, intOutNofExtBrc, 5)
        ReDim sngTotExtBrcF(intOutNofRuns, intOutNofExtBrc, 5)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        ' Open File
        FileOpen(19, strNewPath & "ebr0987.txt", OpenMode.Input)

        ' Read file

        For a = 1 To intOutNofRuns
            Input(19, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(19)
                Exit Sub
            End If
            Input(19, intShort)
            If intShort <> a Then
                FileClose(19)
                Exit Sub
            End If
            Input(19, intShort)


            If intShort <> intOutNofExtBrc Then
                FileClose(19)
                Exit Sub
            End If


            For c = 1 To intOutNofExtBrc
                Input(19, intShort)
                Input(19, sngIncExtBrcF(a, c, 1))
                Input(19, sngIncExtBrcF(a, c, 2))
                Input(19, sngIncExtBrcF(a, c, 3))
                Input(19, sngIncExtBrcF(a, c, 4))
                Input(19, sngIncExtBrcF(a, c, 5))
            Next
        Next

        ' Do the calculations

        ' This is for incremental forces
        ' At Runs
        For a = 1 To intOutNofExtBrc
            ' The loops run brace outer and run inner, unlike the other readers. Totals still come
            ' out right because, for each brace, runs are visited in rising order, so row b − 1 is
            ' complete before row b uses it.
            For b = 1 To intOutNofRuns
                ' At force 1-5 of external brace
                For c = 1 To 5
                    If blnBuckle = False Then
                        sngTotExtBrcF(b, a, c) = sngTotExtBrcF(b - 1, a, c) + sngIncExtBrcF(b, a, c)
                    ElseIf blnBuckle = True Then
                        sngTotExtBrcF(b, a, c) = sngIncExtBrcF(b, a, c)
                    End If
                Next
            Next
        Next

        FileClose(19)
    End Sub

    ''' <summary>
    ''' Reads axf0987.txt on file number 12. The header count must equal intOutNofTplBrc, which is
    ''' doubled for two girders. Each brace then gives a discarded index and one force value.
    ''' </summary>
    Sub ReadTplForces()

        Dim a, b, c, intShort As Short, StrA As String

        ReDim sngIncTplFor(intOutNofRuns, intOutNofTplBrc)
        ReDim sngTotTplFor(intOutNofRuns, intOutNofTplBrc)
        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        FileOpen(12, strNewPath & "axf0987.txt", OpenMode.Input)


        For a = 1 To intOutNofRuns
            Input(12, StrA)
            If Trim(StrA) <> "run" Then
                FileClose(12)
                Exit Sub
            End If
            Input(12, b)
            If b <> a Then
                FileClose(12)
                Exit Sub
            End If

            Input(12, c)
            If c <> intOutNofTplBrc Then
                FileClose(12)
                Exit Sub
            End If

            For c = 1 To intOutNofTplBrc
                Input(12, intShort)
                Input(12, sngIncTplFor(a, c))
            Next
        Next
        For a = 1 To intOutNofRuns
            For c = 1 To intOutNofTplBrc
                ' Running sum per brace over runs, starting from the zero row 0, or a copy when
                ' blnBuckle is set.
                If blnBuckle = False Then
                    sngTotTplFor(a, c) = sngTotTplFor(a - 1, c) + sngIncTplFor(a, c)
                ElseIf blnBuckle = True Then
                    sngTotTplFor(a, c) = sngIncTplFor(a, c)
                End If
            Next

        Next

        FileClose(12)

    End Sub

    ''' <summary>
    ''' For each run: "run N", then, for each mode, one value into sngEigenVals followed, for each
    ''' cross section, by a discarded integer and 33 points of 2 values. Only the run number is
    ''' checked, so the file must match intNofEigvecs and intCsec exactly.
    ''' </summary>
    Sub ReadBuckledShape1()

        Dim a, b, c, d, e, f As Short
        Dim StrA As String
        ReDim sngEigenVals(intOutNofRuns, intNofEigvecs) : ReDim sngBuckledShape(intOutNofRuns, intNofEigvecs, intCsec, 33, 2)



        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        ' Read Buckled Shape
        FileOpen(20, strNewPath & "csc0987.txt", OpenMode.Input)
        For a = 1 To intOutNofRuns
            Input(20, StrA)
            ' A header mismatch closes the file and returns, leaving the remaining runs'
            ' eigenvalues and shapes zero.
            If Trim(StrA) <> "run " & a Then
                FileClose(20)
                Exit Sub
            End If
            For c = 1 To intNofEigvecs
                Input(20, sngEigenVals(a, c))
                ' Per run the file must supply intNofEigvecs × (1 + intCsec × (1 + 66)) numbers; 3
                ' eigenvectors and 51 cross sections make 10254.
                For d = 1 To intCsec
                    Input(20, b)
                    For e = 1 To 33
                        For f = 1 To 2
                            Input(20, sngBuckledShape(a, c, d, e, f))
                        Next
                    Next
                Next
            Next
        Next

        FileClose(20)

    End Sub

    ''' <summary>
    ''' Same layout as ReadBuckledShape1 but with 66 points of 2 values per cross section instead of
    ''' 33. For 3 eigenvectors and 51 cross sections each run needs 3 × (1 + 51 × (1 + 132)) = 20352
    ''' numbers. Only the "run N" header is checked, and both arrays are resized on every call.
    ''' </summary>
    Sub ReadBuckledShape2()

        Dim a, b, c, d, e, f As Short
        Dim StrA As String
        ReDim sngEigenVals(intOutNofRuns, intNofEigvecs) : ReDim sngBuckledShape(intOutNofRuns, intNofEigvecs, intCsec, 66, 2)


        Dim strNewPath As String = System.AppDomain.CurrentDomain.BaseDirectory
        ' Read Buckled Shape
        FileOpen(20, strNewPath & "csc0987.txt", OpenMode.Input)
        For a = 1 To intOutNofRuns
            Input(20, StrA)
            If Trim(StrA) <> "run " & a Then
                FileClose(20)
                Exit Sub
            End If
            For c = 1 To intNofEigvecs
                Input(20, sngEigenVals(a, c))
                For d = 1 To intCsec
                    Input(20, b)
                    ' 2 * 33 = 66 matches the fourth dimension in the ReDim above, so the loop
                    ' fills points 1 to 66.
                    For e = 1 To 2 * 33
                        For f = 1 To 2
                            Input(20, sngBuckledShape(a, c, d, e, f))
                        Next
                    Next
                Next
            Next
        Next

        FileClose(20)

    End Sub



End Module

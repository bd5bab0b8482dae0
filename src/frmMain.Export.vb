Option Strict Off
Option Explicit On
Imports Microsoft.Office.Interop
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Menu controls"
	''' <summary>
	''' Exports the form's loaded results to a new Excel workbook. The user picks a file first, and
	''' a cancelled dialog ends the sub at once. The sub then starts Excel and fills one sheet per
	''' result group. Before each sheet it calls the Read routine paired with that sheet, then
	''' copies form-level arrays. Next it works out per-run extremes for a summary sheet, saves, and
	''' leaves Excel open for the user. Run, section, support and brace counts all come from
	''' form-level fields that must already describe the loaded results.
	''' </summary>
	Public Sub mnuExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExport.Click
        Dim intOffSet As Short
        ' Three-dimensional buffers for the brace part of the summary. The names without a suffix
        ' are filled from top lateral brace forces, the B set from internal brace forces and the E
        ' set from external brace forces. Each set gets its size from ReDim only when its brace
        ' type has output data.
        Dim sngTempArrayTension, sngTempArrayComp, sngTempArrayUStress, sngTempArrayCStress As Single(,,)
        Dim sngTempArrayTensionB, sngTempArrayCompB, sngTempArrayUStressB, sngTempArrayCStressB As Single(,,)
        Dim sngTempArrayTensionE, sngTempArrayCompE, sngTempArrayUStressE, sngTempArrayCStressE As Single(,,)
        ' Extremes of positive normal, negative normal and shear stress for the summary. They are
        ' sized by ReDim inside whichever stress branch the girder count selects.
        Dim sngTempArrayPosNStr, sngTempArrayNegNStr, sngTempArrayShrStr As Single(,,)
        ' Typed references into the Excel object model. The Imports of Microsoft.Office.Interop
        ' lets the code below name enumerations such as Excel.XlHAlign directly.
        Dim xlsbook As Microsoft.Office.Interop.Excel.Workbook
        Dim xlsapp As Microsoft.Office.Interop.Excel.Application
        ' One variable per possible sheet. The five data sheets and the summary are always
        ' assigned. The three brace sheet variables are assigned only when their brace count is
        ' above zero.
        Dim xlssheet1, xlssheet2, xlssheet3, xlssheet4, xlssheet5, _
        xlssheet6, xlssheet7, xlssheet8, xlssheet9 As Microsoft.Office.Interop.Excel.Worksheet
        ' Index of the last sheet used so far. The optional brace sheets and the summary take
        ' consecutive positions from it, whichever brace types exist.
        Dim intSheetNumB As Short
        Dim strXlsFile As String
        ' Counters reused throughout. In most loops i runs over analysis runs, j over
        ' cross-sections, supports or braces, and k over section points or force components.
        Dim i, j, k As Short
        Dim intNofSheets As Short
        ' Two-dimensional buffers reused by every data sheet. Each ReDim below throws away the
        ' previous sheet's contents and gives a fresh zero-filled array, so any element the loops
        ' never set is written to the sheet as 0.
        Dim sngTempArrayL(,), sngTempArrayU(,) As Single

        ' Any failure from here on, including COM errors from Excel, goes to the handler. That
        ' path shows a message and leaves the sub without saving, closing or showing the Excel
        ' instance started below.
        On Error GoTo handler

        ' The dialog only collects the target path. The workbook itself is written much later by
        ' SaveAs, after all sheets are filled.
        Dim dlgbox As New SaveFileDialog()

        With dlgbox
            ' The dialog opens in the application's own folder. RestoreDirectory puts the process
            ' working directory back after the dialog closes, so picking another folder does not
            ' change later relative paths.
            .InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
            .Title = "Save Results File As"
            ' The chosen name is passed to SaveAs as typed, with no extension checks here.
            .Filter = "Microsoft Excel Workbook|*.xls"
            .FilterIndex = 2
            .RestoreDirectory = True
            ' The suggested name is the project name held in strPrname followed by the word
            ' Results. The user may replace it.
            .FileName = strPrname & " Results"

            ' Only OK continues. Any other result returns before Excel is started, so a cancelled
            ' export leaves no Excel process behind.
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The full chosen path is kept for SaveAs at the end. No file is touched until
                ' then.
                strXlsFile = .FileName
            Else : Exit Sub
            End If

        End With

        ' Five data sheets (deflections, rotations, forces, stresses, reactions) plus the summary
        ' make six. Each brace type present adds one. With internal and top lateral braces but no
        ' external ones, the count is 8.
        intNofSheets = 6
        ' These three tests must use the same counts that guard the brace sheets further down. If
        ' one of them added a sheet that no block fills, or skipped one that a block fills,
        ' Worksheets(intSheetNumB) would point at the wrong sheet or past the last one.
        If intNofIntBrc > 0 Then
            intNofSheets = intNofSheets + 1
        End If
        If intNofExtBrc > 0 Then
            intNofSheets = intNofSheets + 1
        End If
        If intNofTplBrc > 0 Then
            intNofSheets = intNofSheets + 1
        End If

        ' CreateObject starts a new Excel instance through its registered ProgID and returns a
        ' late-bound object. Option Strict Off allows that object to be assigned to the typed
        ' variable. The instance stays hidden until Visible is set near the end.
        xlsapp = CreateObject("Excel.Application")
        ' This must be set before Workbooks.Add. The new workbook then has exactly the sheets that
        ' the Worksheets(n) calls below index, and no blank ones are left over.
        xlsapp.SheetsInNewWorkbook = intNofSheets
        ' Workbooks.Add creates the workbook whose sheet count was fixed on the line above.
        xlsbook = xlsapp.Workbooks.Add

        ' 1. Deflections
        xlssheet1 = xlsbook.Worksheets(1)
        ' Renames the tab. Excel requires sheet names within a workbook to be unique, and the
        ' fixed names used here are all different.
        xlssheet1.Name = "Deflections"
        ' Called before any cell is filled, because the loop below copies sngIncDeflect straight
        ' after it.
        Call ReadDeflections()
        ' The whole sheet is centred first and A1 is then set back to left. The title therefore
        ' reads from the left edge while all data stays centred.
        xlssheet1.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        With xlssheet1
            .Cells(1, 1).Value = "Deflections (inches)"
            .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

            '1.1 Deflections
            ReDim sngTempArrayL(intCsec - 1, intNofRuns)
            ' Column 0 carries the location, 2*(j-1) ft, and runs fill columns 1..intNofRuns. With
            ' intCsec = 3 the locations are 0, 2 and 4.
            For j = 1 To intCsec
                sngTempArrayL(j - 1, 0) = 2 * (j - 1)
            Next

            ' Run i is labelled in row 2, column i + 1. That is where buffer column i lands once
            ' the block is written starting at column A.
            For i = 1 To intNofRuns
                .Cells(2, i + 1).Value = "Run " & i
                For j = 1 To intCsec
                    ' The source is indexed by run, then section, and the buffer is transposed so
                    ' each row is a cross-section and each column a run. With two runs and three
                    ' sections the block is 3 rows by 3 columns, with locations 0, 2 and 4 in
                    ' column A.
                    sngTempArrayL(j - 1, i) = sngIncDeflect(i, j)
                Next
            Next
            ' The Resize size must equal the array bounds: intCsec rows by intNofRuns + 1 columns.
            ' Data starts in row 4 because rows 1..3 hold the title, the run labels and the
            ' location header.
            .Range("A4").Resize(intCsec, intNofRuns + 1).Value = sngTempArrayL

            ' The label goes in A3, the row between the run labels and the data, above the
            ' location column.
            .Cells(3, 1).Value = "Location (ft)"
        End With

        ' 2.Rotations
        xlssheet2 = xlsbook.Worksheets(2)
        xlssheet2.Name = "Rotations"
        ' Loads the rotation results before sngIncRotation is copied below.
        Call ReadRotations()
        xlssheet2.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        With xlssheet2
            .Cells(1, 1).Value = "Rotations (radians)"
            .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

            '2.1 Rotations
            ReDim sngTempArrayL(intCsec - 1, intNofRuns)
            ' Same layout as the deflection sheet: locations every 2 ft in column A, one column
            ' per run, data from row 4.
            For j = 1 To intCsec
                sngTempArrayL(j - 1, 0) = 2 * (j - 1)
            Next

            For i = 1 To intNofRuns
                .Cells(2, i + 1).Value = "Run " & i
                For j = 1 To intCsec
                    sngTempArrayL(j - 1, i) = sngIncRotation(i, j)
                Next
            Next
            ' Assigning a two-dimensional array to Range.Value writes the whole block in one call
            ' instead of one call per cell. The Resize size again matches the buffer: intCsec rows
            ' by intNofRuns + 1 columns.
            .Range("A4").Resize(intCsec, intNofRuns + 1).Value = sngTempArrayL
            .Cells(3, 1).Value = "Location (ft)"
        End With

        ' 3.Forces
        xlssheet3 = xlsbook.Worksheets(3)
        xlssheet3.Name = "Forces"
        ' Loads shear, moment and torque before the three source arrays are copied.
        Call ReadCsecForces()
        xlssheet3.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        With xlssheet3
            .Cells(1, 1).Value = "Cross-section Forces"
            .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
            ' A3 holds the location caption and row 3 from column B holds the three quantity
            ' captions of each run, so data again starts in row 4.
            .Cells(3, 1).Value = "Location (ft)"

            '3.1 Forces and moments
            ReDim sngTempArrayL(intCsec - 1, intNofRuns * 3)

            For j = 1 To intCsec
                sngTempArrayL(j - 1, 0) = 2 * (j - 1)
            Next
            ' Each run takes three adjacent columns for shear, moment and torque. Run i uses sheet
            ' columns 3i-1..3i+1 (run 1 is B..D), with its label over the middle column.
            For i = 1 To intNofRuns
                .Cells(2, 3 * i).Value = "Run " & i
                ' For run 1 the captions fall in B, C and D, and the run label above sits over C.
                .Cells(3, 3 * i - 1).Value = "Shear (kips)"
                .Cells(3, 3 * i).Value = "Moment (kip-ft)"
                .Cells(3, 3 * i + 1).Value = "Torque (kip-ft)"
                For j = 1 To intCsec
                    ' Array column 3i-2 maps to sheet column 3i-1 because array column 0 is sheet
                    ' column A.
                    sngTempArrayL(j - 1, 3 * i - 2) = sngIncShear(i, j)
                    sngTempArrayL(j - 1, 3 * i - 1) = sngIncMoment(i, j)
                    sngTempArrayL(j - 1, 3 * i - 0) = sngIncTorque(i, j)
                Next
            Next
            ' The written width, intNofRuns * 3 + 1, equals the buffer's column count.
            .Range("A4").Resize(intCsec, intNofRuns * 3 + 1).Value = sngTempArrayL
        End With

        ' 4.Stress
        xlssheet4 = xlsbook.Worksheets(4)
        ' The name is set before the girder test, so the sheet is named even when neither branch
        ' below runs.
        xlssheet4.Name = "Stresses"

        ' The layout depends on the girder count in intNgird. Only 1 and 2 have a layout here; any
        ' other value leaves this sheet with just its name.
        If intNgird = 1 Then
            ' Loads the one-girder stresses before sngIncStress is copied below.
            Call ReadStress1()
            xlssheet4.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            ' Row 0 holds the section-point numbers 1..26 and rows 1..intCsec-1 hold normal
            ' stresses. The block is therefore intCsec rows tall, one more than the shear block.
            ReDim sngTempArrayL(intCsec, 26 * intNofRuns)
            ' The shear buffer has intCsec - 1 rows, one per stress location. It has no
            ' section-point row, because the point numbers are written only once, above the
            ' normal-stress block.
            ReDim sngTempArrayU(intCsec - 1, 26 * intNofRuns)
            ' Column 0 is the midpoint location 2*j - 1 ft. Element (0,0) stays 0 and is
            ' overwritten later by the "Location (ft)" label.
            For j = 1 To intCsec - 1
                sngTempArrayL(j, 0) = 2 * j - 1
                sngTempArrayU(j - 1, 0) = 2 * j - 1
            Next
            For i = 1 To intNofRuns
                ' Each run takes 26 columns starting at column 26*(i-1)+2, and the run label sits
                ' near the middle of that span. For run 2 that is columns 28..53, labelled at
                ' column 40.
                xlssheet4.Cells(1, 26 * (i - 1) + 14).Value = "Run " & i
                ' Row 2 holds the section-point caption at the first column of each run. It also
                ' holds the normal-stress caption over the same middle column as the run label.
                xlssheet4.Cells(2, 26 * (i - 1) + 2).Value = "Section Point"
                xlssheet4.Cells(2, 26 * (i - 1) + 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                xlssheet4.Cells(2, 26 * (i - 1) + 14).Value = "Normal Stresses (ksi)"
                ' The shear header goes in the row right after the normal-stress block. With
                ' intCsec = 5, the normal data fills rows 3..7 and this label lands on row 8.
                xlssheet4.Cells(3 + intCsec, 26 * (i - 1) + 14).Value = "Shear Stresses (ksi)"
                For k = 1 To 26
                    ' Row 0 of the normal buffer gets the section-point numbers 1 to 26 for every
                    ' run. They appear in sheet row 3, directly above the normal stresses.
                    sngTempArrayL(0, 26 * (i - 1) + k) = k
                    For j = 1 To intCsec - 1
                        ' First index 1 of sngIncStress goes to the normal buffer at row j, one
                        ' row below the section-point row. First index 2 goes to the shear buffer
                        ' at row j - 1.
                        sngTempArrayL(j, 26 * (i - 1) + k) = sngIncStress(1, i, j, k)
                        sngTempArrayU(j - 1, 26 * (i - 1) + k) = sngIncStress(2, i, j, k)
                    Next
                Next
            Next
            ' The normal block starts at A3 and is intCsec rows tall: section points on row 3,
            ' then intCsec - 1 rows of stresses.
            xlssheet4.Range("A3").Resize(intCsec, 26 * intNofRuns + 1).Value = sngTempArrayL
            ' "+" binds tighter than "&", so this is "A" & (4 + intCsec). With intCsec = 5 the
            ' shear block starts at A9, just below its header.
            xlssheet4.Range("A" & 4 + intCsec).Resize(intCsec - 1, 26 * intNofRuns + 1).Value = sngTempArrayU
            ' This must come after the array write, because it replaces the 0 that the array put
            ' in A3.
            xlssheet4.Cells(3, 1).Value = "Location (ft)"
        ElseIf intNgird = 2 Then
            ' Loads the two-girder stresses before the 52-point copy below.
            Call ReadStress2()
            xlssheet4.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            ' Two girders double the section points to 52, so each run takes 52 columns and the
            ' run label stays at offset 14 within them.
            ReDim sngTempArrayL(intCsec, 52 * intNofRuns)
            ReDim sngTempArrayU(intCsec - 1, 52 * intNofRuns)
            For j = 1 To intCsec - 1
                sngTempArrayL(j, 0) = 2 * j - 1
                sngTempArrayU(j - 1, 0) = 2 * j - 1
            Next
            For i = 1 To intNofRuns
                ' Headers follow the one-girder pattern with a stride of 52. Run 2 is labelled at
                ' column 66, and its section-point caption sits at column 54.
                xlssheet4.Cells(1, 52 * (i - 1) + 14).Value = "Run " & i
                xlssheet4.Cells(2, 52 * (i - 1) + 2).Value = "Section Point"
                xlssheet4.Cells(2, 52 * (i - 1) + 2).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                xlssheet4.Cells(2, 52 * (i - 1) + 14).Value = "Normal Stresses (ksi)"
                xlssheet4.Cells(3 + intCsec, 52 * (i - 1) + 14).Value = "Shear Stresses (ksi)"
                For k = 1 To 52
                    sngTempArrayL(0, 52 * (i - 1) + k) = k
                    For j = 1 To intCsec - 1
                        ' Same copy as the one-girder case with k running to 52. Run i fills
                        ' buffer columns 52*(i-1)+1 to 52*i, and row 0 numbers those columns 1 to
                        ' 52.
                        sngTempArrayL(j, 52 * (i - 1) + k) = sngIncStress(1, i, j, k)
                        sngTempArrayU(j - 1, 52 * (i - 1) + k) = sngIncStress(2, i, j, k)
                    Next
                Next
            Next
            xlssheet4.Range("A3").Resize(intCsec, 52 * intNofRuns + 1).Value = sngTempArrayL
            ' As in the one-girder case, the shear block starts at row 4 + intCsec, directly below
            ' the shear caption in row 3 + intCsec.
            xlssheet4.Range("A" & 4 + intCsec).Resize(intCsec - 1, 52 * intNofRuns + 1).Value = sngTempArrayU
            xlssheet4.Cells(3, 1).Value = "Location (ft)"
        End If

        ' 5. Reactions
        xlssheet5 = xlsbook.Worksheets(5)
        xlssheet5.Name = "Support Reactions"
        ' Loads the support reactions before sngIncReactions and dblLocSupport are read below.
        Call ReadReactions()
        xlssheet5.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        With xlssheet5
            .Cells(1, 1).Value = "Support Reactions (kips)"
            .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

            '5.1 Reactions
            If intNgird = 1 Then
                ' For two girders each support has an outer and an inner reaction, so each run
                ' needs two columns.
                ReDim sngTempArrayL(intNofSupport - 1, intNofRuns)
            ElseIf intNgird = 2 Then
                ' Two columns per run plus the location column. With 3 runs the buffer has 7
                ' columns.
                ReDim sngTempArrayL(intNofSupport - 1, 2 * intNofRuns)
            End If
            ' Column 0 holds the support positions from dblLocSupport in both layouts.
            For j = 1 To intNofSupport
                ' The location column is the support position itself, not the 2 ft grid.
                sngTempArrayL(j - 1, 0) = dblLocSupport(j)
            Next
            For i = 1 To intNofRuns
                If intNgird = 1 Then
                    ' For one girder the location caption is in row 2, beside the run labels, and
                    ' data starts in row 3. The same caption is written again on each pass of the
                    ' run loop.
                    .Cells(2, 1).Value = "Location (ft)"
                    .Cells(2, i + 1).Value = "Run " & i
                    For j = 1 To intNofSupport
                        ' Only third index 1 of sngIncReactions is read for one girder.
                        sngTempArrayL(j - 1, i) = sngIncReactions(i, j, 1)
                    Next
                ElseIf intNgird = 2 Then
                    ' Two-girder layout: the header moves to row 3 because row 2 holds run labels
                    ' and row 3 holds Outer/Inner. Run i uses columns 2i (outer) and 2i+1 (inner).
                    .Cells(3, 1).Value = "Location (ft)"
                    .Cells(2, 2 * i).Value = "Run " & i
                    For j = 1 To intNofSupport
                        ' The Outer and Inner captions are written on every support pass, always
                        ' into the same two cells of row 3 for run i. Sheet columns 2i and 2i + 1
                        ' hold buffer columns 2i - 1 and 2i, because buffer column 0 is column A.
                        .Cells(3, 2 * i).Value = "Outer"
                        .Cells(3, 2 * i + 1).Value = "Inner"
                        ' Third index 1 is written under the Outer caption and third index 2 under
                        ' the Inner caption.
                        sngTempArrayL(j - 1, 2 * i - 1) = sngIncReactions(i, j, 1)
                        sngTempArrayL(j - 1, 2 * i) = sngIncReactions(i, j, 2)
                    Next
                End If
            Next
            If intNgird = 1 Then
                ' One-girder block: intNofSupport rows by intNofRuns + 1 columns, starting at A3.
                .Range("A3").Resize(intNofSupport, intNofRuns + 1).Value = sngTempArrayL
            ElseIf intNgird = 2 Then
                ' Data starts one row lower than for one girder because of the Outer/Inner row.
                .Range("A4").Resize(intNofSupport, 2 * intNofRuns + 1).Value = sngTempArrayL
            End If
        End With

        ' 6. Int. Braces
        intSheetNumB = 5
        ' The sheet exists only when intNofIntBrc is above zero. This is the same test used when
        ' counting sheets.
        If intNofIntBrc > 0 Then
            intSheetNumB = intSheetNumB + 1
            ' intSheetNumB starts at 5, the reactions sheet, and is raised only for brace types
            ' that exist. The brace sheets therefore stay packed in order: internal, external, top
            ' lateral.
            xlssheet6 = xlsbook.Worksheets(intSheetNumB)
            xlssheet6.Name = "Internal Braces"
            ' Loads internal brace forces, locations and counts before they are copied below.
            Call ReadIntForces()
            xlssheet6.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            With xlssheet6
                .Cells(1, 1).Value = "Internal Brace Forces (kips)"
                .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                '6.1 Forces

                ReDim sngTempArrayL(intOutNofIntBrc, 4 * intOutNofRuns)
                ' Row 0 is reserved for component numbers, so brace j goes in row j and the block
                ' is intOutNofIntBrc + 1 rows written from A3.
                For j = 1 To intOutNofIntBrc
                    ' The buffer is sized by intOutNofIntBrc and intOutNofRuns. intNofIntBrc only
                    ' decided whether the sheet exists. Brace locations come from dblOutLocIntBrc.
                    sngTempArrayL(j, 0) = dblOutLocIntBrc(j)
                Next
                ' Each run takes 4 columns, one per force component. Run i starts at column
                ' 4*(i-1)+2: run 2 starts at column 6.
                For i = 1 To intOutNofRuns
                    ' Each run label sits over the first of its four columns.
                    .Cells(2, 4 * (i - 1) + 2).Value = "Run " & i
                    For k = 1 To 4
                        ' Row 0 gets the component numbers 1 to 4, repeated for each run. They
                        ' appear in sheet row 3 as column captions.
                        sngTempArrayL(0, 4 * (i - 1) + k) = k
                        For j = 1 To intOutNofIntBrc
                            sngTempArrayL(j, 4 * (i - 1) + k) = sngIncIntBrcF(i, j, k)
                        Next
                    Next
                Next
                ' The block is intOutNofIntBrc + 1 rows tall to include the component row. It is
                ' four columns per run wide, plus the location column.
                .Range("A3").Resize(intOutNofIntBrc + 1, 4 * intOutNofRuns + 1).Value = sngTempArrayL
                ' This comes after the array write so the label replaces the 0 in A3.
                .Cells(3, 1).Value = "Location (ft)"
            End With

        End If

        ' 7. Ext. Braces
        If intNofExtBrc > 0 Then
            ' Moves past the internal sheet if one was placed, so this sheet takes position 6 or
            ' 7.
            intSheetNumB = intSheetNumB + 1
            xlssheet7 = xlsbook.Worksheets(intSheetNumB)
            xlssheet7.Name = "External Braces"
            ' Loads external brace forces and locations before the copy below.
            Call ReadExtForces()
            xlssheet7.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            With xlssheet7
                .Cells(1, 1).Value = "External Brace Forces (kips)"
                .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft

                '7.1 Forces

                ReDim sngTempArrayL(intOutNofExtBrc, 5 * intOutNofRuns)
                ' Locations from dblOutLocExtBrc go in rows 1 onward, leaving row 0 for the
                ' component numbers 1 to 5.
                For j = 1 To intOutNofExtBrc
                    sngTempArrayL(j, 0) = dblOutLocExtBrc(j)
                Next
                ' External braces have 5 components, so each run takes 5 columns. Run i starts at
                ' column 5*(i-1)+2.
                For i = 1 To intOutNofRuns
                    ' With five columns per run, run 2 is labelled at column 7.
                    .Cells(2, 5 * (i - 1) + 2).Value = "Run " & i
                    For k = 1 To 5
                        sngTempArrayL(0, 5 * (i - 1) + k) = k
                        For j = 1 To intOutNofExtBrc
                            sngTempArrayL(j, 5 * (i - 1) + k) = sngIncExtBrcF(i, j, k)
                        Next
                    Next
                Next
                ' This block is also one row taller than the brace count, with component numbers
                ' in row 3 that the next line partly overwrites in A3.
                .Range("A3").Resize(intOutNofExtBrc + 1, 5 * intOutNofRuns + 1).Value = sngTempArrayL
                .Cells(3, 1).Value = "Location (ft)"
            End With
        End If

        ' 8. Top Lateral Braces
        If intNofTplBrc > 0 Then
            ' Takes position 6, 7 or 8, depending on how many brace sheets came before it.
            intSheetNumB = intSheetNumB + 1
            xlssheet8 = xlsbook.Worksheets(intSheetNumB)
            xlssheet8.Name = "Top Lateral Braces"
            ' Loads the top lateral brace data before either layout below copies it.
            Call ReadTplForces()
            xlssheet8.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
            With xlssheet8
                .Cells(1, 1).Value = "Top Lateral Brace Forces (kips)"
                .Cells(1, 1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
                ' The two layouts differ in whether the brace list is split into outer and inner
                ' halves. A girder count other than 1 or 2 leaves only the title and the Start and
                ' End captions on this sheet.
                If intNgird = 1 Then
                    '8.1 Forces
                    ReDim sngTempArrayL(intOutNofTplBrc - 1, intOutNofRuns + 1)
                    ' The first two columns hold each brace's start and end location, so run i
                    ' goes in array column i + 1, which is sheet column i + 2.
                    For j = 1 To intOutNofTplBrc
                        ' Each brace has a start and an end location, taken from two separate
                        ' arrays.
                        sngTempArrayL(j - 1, 0) = dblOutLoc1TplBrc(j)
                        sngTempArrayL(j - 1, 1) = dblOutLoc2TplBrc(j)
                    Next
                    For i = 1 To intOutNofRuns
                        ' 1 + i + 1 is i + 2, so run 1 is labelled in column C, after the Start
                        ' and End columns.
                        .Cells(2, 1 + i + 1).Value = "Run " & i

                        For j = 1 To intOutNofTplBrc
                            sngTempArrayL(j - 1, i + 1) = sngIncTplFor(i, j)
                        Next
                    Next
                    ' The written width, intOutNofRuns + 2, covers the two location columns plus
                    ' one column per run.
                    .Range("A4").Resize(intOutNofTplBrc, intOutNofRuns + 2).Value = sngTempArrayL
                ElseIf intNgird = 2 Then
                    '8.1 Forces
                    ReDim sngTempArrayL(intOutNofTplBrc / 2 - 1, 2 * intOutNofRuns + 1)
                    ' With two girders the brace list is split in half: the first half are outer
                    ' braces and the second half inner braces. Both halves share the locations of
                    ' the first half.
                    For j = 1 To intOutNofTplBrc / 2
                        ' Only the first half of the braces supplies the two location columns.
                        ' With 8 braces, braces 1 to 4 give the locations of the 4 rows.
                        sngTempArrayL(j - 1, 0) = dblOutLoc1TplBrc(j)
                        sngTempArrayL(j - 1, 1) = dblOutLoc2TplBrc(j)
                    Next
                    For i = 1 To intOutNofRuns

                        ' On the sheet, run i occupies columns 2i + 1 and 2i + 2, because buffer
                        ' column 0 is column A. Run 1 is labelled over C, with Outer in C and
                        ' Inner in D.
                        .Cells(2, 2 * i + 1).Value = "Run " & i
                        .Cells(3, 2 * i + 1).Value = "Outer"
                        .Cells(3, 2 * i + 2).Value = "Inner"

                        For j = 1 To intOutNofTplBrc
                            ' Each brace row holds an outer and an inner force. Run i uses column
                            ' 2i for outer and 2i + 1 for inner.
                            If j <= intOutNofTplBrc / 2 Then
                                sngTempArrayL(j - 1, 2 * i) = sngIncTplFor(i, j)
                            ElseIf j > intOutNofTplBrc / 2 Then
                                ' Inner braces map back onto the outer rows. With 8 braces, brace
                                ' 5 goes in row 0 and brace 8 in row 3.
                                sngTempArrayL(j - intOutNofTplBrc / 2 - 1, 2 * i + 1) = sngIncTplFor(i, j)
                            End If
                        Next
                    Next
                    ' Half as many rows as braces, and two columns per run after the two location
                    ' columns.
                    .Range("A4").Resize(intOutNofTplBrc / 2, 2 * intOutNofRuns + 2).Value = sngTempArrayL
                End If
                ' Both branches write data from A4, below these headers.
                .Cells(3, 1).Value = "Start (ft)"
                ' Written after either branch. The data block starts at A4, so these row 3
                ' captions are not overwritten.
                .Cells(3, 2).Value = "End (ft)"
            End With
        End If

        ' 9. Analysis Summary
        xlssheet9 = xlsbook.Worksheets(intSheetNumB + 1)
        ' The summary always takes the sheet after the last brace sheet. With internal and top
        ' lateral braces only, internal is 6, top lateral is 7 and the summary is 8, which matches
        ' intNofSheets.
        xlssheet9.Name = "Analysis Summary"
        ' The summary is centred except column A, which holds the quantity names and stays
        ' left-aligned.
        xlssheet9.Cells.HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        xlssheet9.Columns(1).HorizontalAlignment = Excel.XlHAlign.xlHAlignLeft
        ' Layout is (run, 1 = value / 2 = location, 1 = incremental / 2 = total). Index 0 in each
        ' dimension is never used.
        Dim sngTempArrayUpDeflect(intOutNofRuns, 2, 2), sngTempArrayDownDeflect(intOutNofRuns, 2, 2) As Single

        ' Deflection
        'Incremental
        For i = 1 To intNofRuns
            ' Each scan below replaces a stored extreme only when it beats it, so every slot
            ' starts at zero.
            For j = 1 To 2
                For k = 1 To 2
                    sngTempArrayUpDeflect(i, j, k) = 0
                    sngTempArrayDownDeflect(i, j, k) = 0
                Next
            Next
        Next
        ' Maxima start at zero. If no value beats zero, the summary reports 0 at location 0 ft,
        ' for example an upward deflection when every deflection is downward.
        For i = 1 To intOutNofRuns
            For j = 1 To intCsec
                ' A strict greater-than keeps the first section that reached the maximum. If 0.3
                ' in occurs at sections 2 and 5, the location recorded is 2 ft.
                If sngIncDeflect(i, j) > sngTempArrayUpDeflect(i, 1, 1) Then
                    sngTempArrayUpDeflect(i, 1, 1) = sngIncDeflect(i, j)
                    ' Cross-section j lies at 2*(j-1) ft, the same spacing used for the Location
                    ' column on the data sheets. j = 6 gives 10 ft.
                    sngTempArrayUpDeflect(i, 2, 1) = (j - 1) * 2
                End If
                ' Downward means the most negative value. Because it starts at zero, only values
                ' below zero are ever recorded.
                If sngIncDeflect(i, j) < sngTempArrayDownDeflect(i, 1, 1) Then
                    sngTempArrayDownDeflect(i, 1, 1) = sngIncDeflect(i, j)
                    sngTempArrayDownDeflect(i, 2, 1) = (j - 1) * 2
                End If
            Next
        Next
        'Total
        For i = 1 To intOutNofRuns
            For j = 1 To intCsec
                ' Same scan over the total deflections, stored in third index 2 beside the
                ' incremental results in index 1.
                If sngTotDeflect(i, j) > sngTempArrayUpDeflect(i, 1, 2) Then
                    sngTempArrayUpDeflect(i, 1, 2) = sngTotDeflect(i, j)
                    sngTempArrayUpDeflect(i, 2, 2) = (j - 1) * 2
                End If
                If sngTotDeflect(i, j) < sngTempArrayDownDeflect(i, 1, 2) Then
                    sngTempArrayDownDeflect(i, 1, 2) = sngTotDeflect(i, j)
                    sngTempArrayDownDeflect(i, 2, 2) = (j - 1) * 2
                End If
            Next
        Next

        ' Rotation
        'Incremental
        Dim sngTempArrayRotation(intOutNofRuns, 2, 2) As Single
        For i = 1 To intNofRuns
            For j = 1 To 2
                For k = 1 To 2
                    sngTempArrayRotation(i, j, k) = 0
                Next
            Next
        Next
        For i = 1 To intOutNofRuns
            For j = 1 To intCsec
                ' Rotation, shear and torque are ranked by absolute value, so the summary shows a
                ' magnitude with no sign. Moment is kept signed and split into positive and
                ' negative extremes.
                If Math.Abs(sngIncRotation(i, j)) > sngTempArrayRotation(i, 1, 1) Then
                    ' The stored value is the absolute value, so a rotation of -0.004 rad beats
                    ' 0.003 rad and is reported as 0.004.
                    sngTempArrayRotation(i, 1, 1) = Math.Abs(sngIncRotation(i, j))
                    sngTempArrayRotation(i, 2, 1) = (j - 1) * 2
                End If
            Next
        Next
        'Total
        For i = 1 To intOutNofRuns
            For j = 1 To intCsec
                ' Total rotations follow the same magnitude rule and go in third index 2.
                If Math.Abs(sngTotRotation(i, j)) > sngTempArrayRotation(i, 1, 2) Then
                    sngTempArrayRotation(i, 1, 2) = Math.Abs(sngTotRotation(i, j))
                    sngTempArrayRotation(i, 2, 2) = (j - 1) * 2
                End If
            Next
        Next

        ' Forces
        'Incremental
        Dim sngTempArrayShear(intOutNofRuns, 2, 2), sngTempArrayPMom(intOutNofRuns, 2, 2), sngTempArrayNMom(intOutNofRuns, 2, 2), sngTempArrayTorque(intOutNofRuns, 2, 2) As Single
        For i = 1 To intNofRuns
            For j = 1 To 2
                For k = 1 To 2
                    sngTempArrayShear(i, j, k) = 0
                    sngTempArrayPMom(i, j, k) = 0
                    sngTempArrayNMom(i, j, k) = 0
                    sngTempArrayTorque(i, j, k) = 0
                Next
            Next
        Next
        For i = 1 To intOutNofRuns
            For j = 1 To intCsec
                ' Unlike the deflection and rotation scans, a single loop here tracks incremental
                ' and total extremes together for shear, moment and torque.
                If Math.Abs(sngIncShear(i, j)) > sngTempArrayShear(i, 1, 1) Then
                    sngTempArrayShear(i, 1, 1) = Math.Abs(sngIncShear(i, j))
                    sngTempArrayShear(i, 2, 1) = (j - 1) * 2
                End If
                ' Positive and negative moments are separate extremes. A run whose moments are all
                ' negative leaves the positive moment at 0 with location 0 ft.
                If sngIncMoment(i, j) > sngTempArrayPMom(i, 1, 1) Then
                    sngTempArrayPMom(i, 1, 1) = sngIncMoment(i, j)
                    sngTempArrayPMom(i, 2, 1) = (j - 1) * 2
                End If
                If sngIncMoment(i, j) < sngTempArrayNMom(i, 1, 1) Then
                    sngTempArrayNMom(i, 1, 1) = sngIncMoment(i, j)
                    sngTempArrayNMom(i, 2, 1) = (j - 1) * 2
                End If
                If Math.Abs(sngIncTorque(i, j)) > sngTempArrayTorque(i, 1, 1) Then
                    sngTempArrayTorque(i, 1, 1) = Math.Abs(sngIncTorque(i, j))
                    sngTempArrayTorque(i, 2, 1) = (j - 1) * 2
                End If

                ' Total extremes use third index 2, in the same loop as the incremental ones
                ' above.
                If Math.Abs(sngTotShear(i, j)) > sngTempArrayShear(i, 1, 2) Then
                    sngTempArrayShear(i, 1, 2) = Math.Abs(sngTotShear(i, j))
                    sngTempArrayShear(i, 2, 2) = (j - 1) * 2
                End If
                If sngTotMoment(i, j) > sngTempArrayPMom(i, 1, 2) Then
                    sngTempArrayPMom(i, 1, 2) = sngTotMoment(i, j)
                    sngTempArrayPMom(i, 2, 2) = (j - 1) * 2
                End If
                If sngTotMoment(i, j) < sngTempArrayNMom(i, 1, 2) Then
                    sngTempArrayNMom(i, 1, 2) = sngTotMoment(i, j)
                    sngTempArrayNMom(i, 2, 2) = (j - 1) * 2
                End If
                If Math.Abs(sngTotTorque(i, j)) > sngTempArrayTorque(i, 1, 2) Then
                    sngTempArrayTorque(i, 1, 2) = Math.Abs(sngTotTorque(i, j))
                    sngTempArrayTorque(i, 2, 2) = (j - 1) * 2
                End If

            Next
        Next

        ' Stress
        If intGirderNum = 1 Then
            'Incremental
            ReDim sngTempArrayPosNStr(intOutNofRuns, 2, 2)
            ' This branch tests intGirderNum, while the stress sheet tested intNgird. The three
            ' stress buffers are dimensioned only inside the branch that runs.
            ReDim sngTempArrayNegNStr(intOutNofRuns, 2, 2)
            ReDim sngTempArrayShrStr(intOutNofRuns, 2, 2)
            For i = 1 To intNofRuns
                For j = 1 To 2
                    For k = 1 To 2
                        sngTempArrayPosNStr(i, j, k) = 0
                        sngTempArrayNegNStr(i, j, k) = 0
                        sngTempArrayShrStr(i, j, k) = 0
                    Next
                Next
            Next
            For i = 1 To intOutNofRuns
                ' Stresses exist only between cross-sections, so there are intCsec - 1 of them.
                ' Stress j is reported at its midpoint, 2*j - 1 ft: j = 3 gives 5 ft.
                For j = 1 To intCsec - 1
                    ' k covers 26 section points, the same count used per run on the Stresses
                    ' sheet for one girder.
                    For k = 1 To 26
                        ' The extremes are taken over all section points k. The location records
                        ' only the longitudinal position, not which point governed.
                        If sngIncStress(1, i, j, k) > sngTempArrayPosNStr(i, 1, 1) Then
                            sngTempArrayPosNStr(i, 1, 1) = sngIncStress(1, i, j, k)
                            sngTempArrayPosNStr(i, 2, 1) = j * 2 - 1
                        End If
                        If sngIncStress(1, i, j, k) < sngTempArrayNegNStr(i, 1, 1) Then
                            sngTempArrayNegNStr(i, 1, 1) = sngIncStress(1, i, j, k)
                            sngTempArrayNegNStr(i, 2, 1) = j * 2 - 1
                        End If
                        ' Index 1 of the first dimension holds normal stresses and index 2 holds
                        ' shear stresses. Shear is ranked by magnitude only.
                        If Math.Abs(sngIncStress(2, i, j, k)) > sngTempArrayShrStr(i, 1, 1) Then
                            sngTempArrayShrStr(i, 1, 1) = Math.Abs(sngIncStress(2, i, j, k))
                            sngTempArrayShrStr(i, 2, 1) = j * 2 - 1
                        End If


                    Next
                Next
            Next
            'Total

            For i = 1 To intOutNofRuns
                For j = 1 To intCsec - 1
                    For k = 1 To 26
                        ' Totals are scanned separately from the incremental stresses, over the
                        ' same 26 points and midpoint locations.
                        If sngTotStress(1, i, j, k) > sngTempArrayPosNStr(i, 1, 2) Then
                            sngTempArrayPosNStr(i, 1, 2) = sngTotStress(1, i, j, k)
                            sngTempArrayPosNStr(i, 2, 2) = j * 2 - 1
                        End If
                        If sngTotStress(1, i, j, k) < sngTempArrayNegNStr(i, 1, 2) Then
                            sngTempArrayNegNStr(i, 1, 2) = sngTotStress(1, i, j, k)
                            sngTempArrayNegNStr(i, 2, 2) = j * 2 - 1
                        End If
                        If Math.Abs(sngTotStress(2, i, j, k)) > sngTempArrayShrStr(i, 1, 2) Then
                            sngTempArrayShrStr(i, 1, 2) = Math.Abs(sngTotStress(2, i, j, k))
                            sngTempArrayShrStr(i, 2, 2) = j * 2 - 1
                        End If

                    Next
                Next
            Next

        ElseIf intGirderNum = 2 Then
            'Incremental
            ReDim sngTempArrayPosNStr(intOutNofRuns, 2, 2)
            ReDim sngTempArrayNegNStr(intOutNofRuns, 2, 2)
            ReDim sngTempArrayShrStr(intOutNofRuns, 2, 2)
            For i = 1 To intNofRuns
                For j = 1 To 2
                    For k = 1 To 2
                        sngTempArrayPosNStr(i, j, k) = 0
                        sngTempArrayNegNStr(i, j, k) = 0
                        sngTempArrayShrStr(i, j, k) = 0
                    Next
                Next
            Next
            ' Two-girder stresses follow the same rules: positive and negative normal extremes
            ' keep their sign, and shear is ranked by magnitude.
            For i = 1 To intOutNofRuns
                For j = 1 To intCsec - 1
                    ' Two girders give 52 section points per cross-section, twice the 26 used for
                    ' one girder.
                    For k = 1 To 52
                        If sngIncStress(1, i, j, k) > sngTempArrayPosNStr(i, 1, 1) Then
                            sngTempArrayPosNStr(i, 1, 1) = sngIncStress(1, i, j, k)
                            sngTempArrayPosNStr(i, 2, 1) = j * 2 - 1
                        End If
                        If sngIncStress(1, i, j, k) < sngTempArrayNegNStr(i, 1, 1) Then
                            sngTempArrayNegNStr(i, 1, 1) = sngIncStress(1, i, j, k)
                            sngTempArrayNegNStr(i, 2, 1) = j * 2 - 1
                        End If
                        If Math.Abs(sngIncStress(2, i, j, k)) > sngTempArrayShrStr(i, 1, 1) Then
                            sngTempArrayShrStr(i, 1, 1) = Math.Abs(sngIncStress(2, i, j, k))
                            sngTempArrayShrStr(i, 2, 1) = j * 2 - 1
                        End If


                    Next
                Next
            Next
            'Total

            For i = 1 To intOutNofRuns
                For j = 1 To intCsec - 1
                    ' Totals for two girders cover all 52 points, storing midpoint locations such
                    ' as 1, 3 or 5 ft.
                    For k = 1 To 52
                        If sngTotStress(1, i, j, k) > sngTempArrayPosNStr(i, 1, 2) Then
                            sngTempArrayPosNStr(i, 1, 2) = sngTotStress(1, i, j, k)
                            sngTempArrayPosNStr(i, 2, 2) = j * 2 - 1
                        End If
                        If sngTotStress(1, i, j, k) < sngTempArrayNegNStr(i, 1, 2) Then
                            sngTempArrayNegNStr(i, 1, 2) = sngTotStress(1, i, j, k)
                            sngTempArrayNegNStr(i, 2, 2) = j * 2 - 1
                        End If
                        If Math.Abs(sngTotStress(2, i, j, k)) > sngTempArrayShrStr(i, 1, 2) Then
                            sngTempArrayShrStr(i, 1, 2) = Math.Abs(sngTotStress(2, i, j, k))
                            sngTempArrayShrStr(i, 2, 2) = j * 2 - 1
                        End If

                    Next
                Next
            Next

        End If

        ' Only one of the two summary layouts is written, chosen by whether the run was a buckling
        ' analysis.
        If blnBuckle = False Then

            ' Top Lateral Braces
            If intOutNofTplBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTension(intOutNofRuns, 2, 2)
                ' The buffers are created only when top lateral output exists. The summary reads
                ' them only under the same test.
                ReDim sngTempArrayComp(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStress(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStress(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTension(i, j, k) = 0
                            sngTempArrayComp(i, j, k) = 0
                            sngTempArrayUStress(i, j, k) = 0
                            sngTempArrayCStress(i, j, k) = 0
                        Next
                    Next
                Next
                ' Each top lateral brace has one force per run, so there is no component loop
                ' here, unlike the internal and external braces.
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofTplBrc
                        ' Tension is the largest positive force and compression the most negative
                        ' force, each tagged with its brace number.
                        If sngIncTplFor(i, j) > sngTempArrayTension(i, 1, 1) Then
                            sngTempArrayTension(i, 1, 1) = sngIncTplFor(i, j)
                            ' For braces the location column holds the brace number j, not a
                            ' distance. That is why the summary writes a "Brace #" header over
                            ' those columns.
                            sngTempArrayTension(i, 2, 1) = j

                        End If
                        If sngIncTplFor(i, j) < sngTempArrayComp(i, 1, 1) Then
                            sngTempArrayComp(i, 1, 1) = sngIncTplFor(i, j)
                            sngTempArrayComp(i, 2, 1) = j

                        End If
                        ' Axial stress is the brace force divided by that brace's area. A force of
                        ' 12 kips on a 4 sq in brace gives 3 ksi.
                        If sngIncTplFor(i, j) / sngOutAreaTplBrc(j) > sngTempArrayUStress(i, 1, 1) Then
                            sngTempArrayUStress(i, 1, 1) = sngIncTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayUStress(i, 2, 1) = j

                        End If
                        ' The compression stress keeps its sign, so the most negative stress wins.
                        ' A -20 kip force on a 5 sq in brace gives -4 ksi.
                        If sngIncTplFor(i, j) / sngOutAreaTplBrc(j) < sngTempArrayCStress(i, 1, 1) Then
                            sngTempArrayCStress(i, 1, 1) = sngIncTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayCStress(i, 2, 1) = j

                        End If

                    Next
                Next


                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofTplBrc
                        If sngTotTplFor(i, j) > sngTempArrayTension(i, 1, 2) Then
                            sngTempArrayTension(i, 1, 2) = sngTotTplFor(i, j)
                            sngTempArrayTension(i, 2, 2) = j

                        End If
                        If sngTotTplFor(i, j) < sngTempArrayComp(i, 1, 2) Then
                            sngTempArrayComp(i, 1, 2) = sngTotTplFor(i, j)
                            sngTempArrayComp(i, 2, 2) = j

                        End If
                        ' Total stresses use the same per-brace area as the incremental ones.
                        If sngTotTplFor(i, j) / sngOutAreaTplBrc(j) > sngTempArrayUStress(i, 1, 2) Then
                            sngTempArrayUStress(i, 1, 2) = sngTotTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayUStress(i, 2, 2) = j

                        End If
                        If sngTotTplFor(i, j) / sngOutAreaTplBrc(j) < sngTempArrayCStress(i, 1, 2) Then
                            sngTempArrayCStress(i, 1, 2) = sngTotTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayCStress(i, 2, 2) = j

                        End If
                    Next
                Next
            End If
            'Internal Braces
            If intOutNofIntBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTensionB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCompB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStressB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStressB(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTensionB(i, j, k) = 0
                            sngTempArrayCompB(i, j, k) = 0
                            sngTempArrayUStressB(i, j, k) = 0
                            sngTempArrayCStressB(i, j, k) = 0
                        Next
                    Next
                Next
                ' Each internal brace has 4 force components and each external brace has 5. The
                ' extremes cover every component, but only the brace number is recorded.
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofIntBrc
                        For k = 1 To 4
                            ' For a 4 sq in brace with components 6 and -10 kips, tension is 6,
                            ' compression -10, and the stresses are 1.5 and -2.5 ksi, all tagged
                            ' with that brace's number.
                            If sngIncIntBrcF(i, j, k) > sngTempArrayTensionB(i, 1, 1) Then
                                sngTempArrayTensionB(i, 1, 1) = sngIncIntBrcF(i, j, k)
                                sngTempArrayTensionB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) < sngTempArrayCompB(i, 1, 1) Then
                                sngTempArrayCompB(i, 1, 1) = sngIncIntBrcF(i, j, k)
                                sngTempArrayCompB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j) > sngTempArrayUStressB(i, 1, 1) Then
                                sngTempArrayUStressB(i, 1, 1) = sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayUStressB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j) < sngTempArrayCStressB(i, 1, 1) Then
                                sngTempArrayCStressB(i, 1, 1) = sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayCStressB(i, 2, 1) = j

                            End If
                        Next
                    Next
                Next
                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofIntBrc
                        For k = 1 To 4
                            ' Total forces of internal braces go in third index 2 under the same
                            ' rules.
                            If sngTotIntBrcF(i, j, k) > sngTempArrayTensionB(i, 1, 2) Then
                                sngTempArrayTensionB(i, 1, 2) = sngTotIntBrcF(i, j, k)
                                sngTempArrayTensionB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) < sngTempArrayCompB(i, 1, 2) Then
                                sngTempArrayCompB(i, 1, 2) = sngTotIntBrcF(i, j, k)
                                sngTempArrayCompB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j) > sngTempArrayUStressB(i, 1, 2) Then
                                sngTempArrayUStressB(i, 1, 2) = sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayUStressB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j) < sngTempArrayCStressB(i, 1, 2) Then
                                sngTempArrayCStressB(i, 1, 2) = sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayCStressB(i, 2, 2) = j

                            End If
                        Next
                    Next
                Next
            End If
            'External Braces
            If intOutNofExtBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTensionE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCompE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStressE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStressE(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTensionE(i, j, k) = 0
                            sngTempArrayCompE(i, j, k) = 0
                            sngTempArrayUStressE(i, j, k) = 0
                            sngTempArrayCStressE(i, j, k) = 0
                        Next
                    Next
                Next
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofExtBrc
                        ' k runs over the five components of each external brace.
                        For k = 1 To 5
                            If sngIncExtBrcF(i, j, k) > sngTempArrayTensionE(i, 1, 1) Then
                                sngTempArrayTensionE(i, 1, 1) = sngIncExtBrcF(i, j, k)
                                sngTempArrayTensionE(i, 2, 1) = j

                            End If
                            If sngIncExtBrcF(i, j, k) < sngTempArrayCompE(i, 1, 1) Then
                                sngTempArrayCompE(i, 1, 1) = sngIncExtBrcF(i, j, k)
                                sngTempArrayCompE(i, 2, 1) = j

                            End If
                            ' The area sngOutAreaExtBrc(j) is shared by all five components of
                            ' brace j.
                            If sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j) > sngTempArrayUStressE(i, 1, 1) Then
                                sngTempArrayUStressE(i, 1, 1) = sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayUStressE(i, 2, 1) = j

                            End If
                            If sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j) < sngTempArrayCStressE(i, 1, 1) Then
                                sngTempArrayCStressE(i, 1, 1) = sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayCStressE(i, 2, 1) = j

                            End If
                        Next
                    Next
                Next
                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofExtBrc
                        For k = 1 To 5
                            ' Total forces of external braces go in third index 2.
                            If sngTotExtBrcF(i, j, k) > sngTempArrayTensionE(i, 1, 2) Then
                                sngTempArrayTensionE(i, 1, 2) = sngTotExtBrcF(i, j, k)
                                sngTempArrayTensionE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) < sngTempArrayCompE(i, 1, 2) Then
                                sngTempArrayCompE(i, 1, 2) = sngTotExtBrcF(i, j, k)
                                sngTempArrayCompE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j) > sngTempArrayUStressE(i, 1, 2) Then
                                sngTempArrayUStressE(i, 1, 2) = sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayUStressE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j) < sngTempArrayCStressE(i, 1, 2) Then
                                sngTempArrayCStressE(i, 1, 2) = sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayCStressE(i, 2, 2) = j

                            End If
                        Next
                    Next
                Next
            End If


            ' Summary
            With xlssheet9
                ' Label rows for the non-buckling summary. Rows 7, 10 and 19 are left blank as
                ' spacers between groups.
                .Cells(1, 1).Value = "Summary of Maximum Quantities"
                .Cells(2, 1).Value = "Quantity"
                .Cells(3, 1).Value = "Incremental Upward Deflection (in)"
                .Cells(4, 1).Value = "Incremental Downward Deflection (in)"
                .Cells(5, 1).Value = "Total Upward Deflection (in)"
                .Cells(6, 1).Value = "Total Downward Deflection (in)"
                .Cells(8, 1).Value = "Incremental Rotation (rad)"
                .Cells(9, 1).Value = "Total Rotation (rad)"
                ' Rows 11 to 14 hold incremental forces and rows 15 to 18 the totals, each in the
                ' order shear, positive moment, negative moment, torque.
                .Cells(11, 1).Value = "Incremental Shear (kips)"
                .Cells(12, 1).Value = "Incremental Positive Moment (kip-ft)"
                .Cells(13, 1).Value = "Incremental Negative Moment (kip-ft)"
                .Cells(14, 1).Value = "Incremental Torque (kip-ft)"
                .Cells(15, 1).Value = "Total Shear (kips)"
                .Cells(16, 1).Value = "Total Positive Moment (kip-ft)"
                .Cells(17, 1).Value = "Total Negative Moment (kip-ft)"
                .Cells(18, 1).Value = "Total Torque (kip-ft)"
                ' Stress rows 20 to 22 are incremental and 23 to 25 total. Their locations are
                ' stress midpoints such as 1, 3 or 5 ft.
                .Cells(20, 1).Value = "Incremental Positive Normal Stress (ksi)"
                .Cells(21, 1).Value = "Incremental Negative Normal Stress (ksi)"
                .Cells(22, 1).Value = "Incremental Shear Stress (ksi)"
                .Cells(23, 1).Value = "Total Positive Normal Stress (ksi)"
                .Cells(24, 1).Value = "Total Negative Normal Stress (ksi)"
                .Cells(25, 1).Value = "Total Shear Stress (ksi)"

                ' The top lateral labels take rows 27 to 34, and row 35 is left blank before the
                ' internal block at 36. Their order, forces then stresses, each incremental then
                ' total, must match the value rows written in the run loop.
                If intOutNofTplBrc > 0 Then
                    .Cells(27, 1).Value = "Incremental Positive Top Lateral Axial Force (kips)"
                    .Cells(28, 1).Value = "Incremental Negative Top Lateral Axial Force (kips)"
                    .Cells(29, 1).Value = "Total Positive Top Lateral Axial Force (kips)"
                    .Cells(30, 1).Value = "Total Negative Top Lateral Axial Force (kips)"
                    .Cells(31, 1).Value = "Incremental Positive Top Lateral Axial Stress (ksi)"
                    .Cells(32, 1).Value = "Incremental Negative Top Lateral Axial Stress (ksi)"
                    .Cells(33, 1).Value = "Total Positive Top Lateral Axial Stress (ksi)"
                    .Cells(34, 1).Value = "Total Negative Top Lateral Axial Stress (ksi)"
                End If
                If intOutNofIntBrc > 0 Then
                    If intOutNofTplBrc = 0 Then
                        ' In the incremental summary each brace block is 8 rows plus a blank row.
                        ' When there are no top lateral braces, the internal block moves up 9
                        ' rows, from row 36 to row 27.
                        intOffSet = 9
                    Else
                        intOffSet = 0
                    End If
                    ' With top lateral braces present, the internal block is rows 36 to 43;
                    ' without them it is rows 27 to 34.
                    .Cells(36 - intOffSet, 1).Value = "Incremental Positive Internal Brace Axial Force (kips)"
                    .Cells(37 - intOffSet, 1).Value = "Incremental Negative Internal Brace Axial Force (kips)"
                    .Cells(38 - intOffSet, 1).Value = "Total Positive Internal Brace Axial Force (kips)"
                    .Cells(39 - intOffSet, 1).Value = "Total Negative Internal Brace Axial Force (kips)"
                    .Cells(40 - intOffSet, 1).Value = "Incremental Positive Internal Brace Axial Stress (ksi)"
                    .Cells(41 - intOffSet, 1).Value = "Incremental Negative Internal Brace Axial Stress (ksi)"
                    .Cells(42 - intOffSet, 1).Value = "Total Positive Internal Brace Axial Stress (ksi)"
                    .Cells(43 - intOffSet, 1).Value = "Total Negative Internal Brace Axial Stress (ksi)"
                End If
                If intOutNofExtBrc > 0 Then
                    If intOutNofIntBrc = 0 Then
                        ' This adds to whatever offset the internal block set. With top lateral
                        ' braces present and no internal braces, the external block starts at 45 -
                        ' 9 = 36.
                        intOffSet = intOffSet + 9
                    End If
                    ' With all three brace types present, the external block is rows 45 to 52.
                    ' With no top lateral and no internal braces the offset is only 9, so it
                    ' starts at row 36 and rows 27 to 35 stay empty.
                    .Cells(45 - intOffSet, 1).Value = "Incremental Positive External Brace Axial Force (kips)"
                    .Cells(46 - intOffSet, 1).Value = "Incremental Negative External Brace Axial Force (kips)"
                    .Cells(47 - intOffSet, 1).Value = "Total Positive External Brace Axial Force (kips)"
                    .Cells(48 - intOffSet, 1).Value = "Total Negative External Brace Axial Force (kips)"
                    .Cells(49 - intOffSet, 1).Value = "Incremental Positive External Brace Axial Stress (ksi)"
                    .Cells(50 - intOffSet, 1).Value = "Incremental Negative External Brace Axial Stress (ksi)"
                    .Cells(51 - intOffSet, 1).Value = "Total Positive External Brace Axial Stress (ksi)"
                    .Cells(52 - intOffSet, 1).Value = "Total Negative External Brace Axial Stress (ksi)"
                End If
                'Analysis 1 - 10
                For i = 1 To intOutNofRuns
                    ' The offset is rebuilt for every run from the same brace counts, so the value
                    ' rows line up with the label rows written above.
                    intOffSet = 0
                    ' Run i uses column 3i-1 for the value and 3i for its location, leaving 3i+1
                    ' blank as a spacer: run 1 is B/C and run 2 is E/F.
                    .Cells(1, 3 * i - 1).Value = "Analysis " & i
                    ' Row 2 names the value and location columns of each run. Column 3i + 1 is
                    ' never written, which gives the blank spacer.
                    .Cells(2, 3 * i - 1).Value = "Value"
                    .Cells(2, 3 * i - 0).Value = "Location (ft)"
                    ' Second index 1 is the value and 2 the location. Third index 1 is incremental
                    ' and 2 total. Rows 3 and 4 are incremental up and down, and rows 5 and 6 are
                    ' the totals.
                    .Cells(3, 3 * i - 1).Value = CStr(sngTempArrayUpDeflect(i, 1, 1))
                    .Cells(3, 3 * i - 0).Value = CStr(sngTempArrayUpDeflect(i, 2, 1))
                    .Cells(4, 3 * i - 1).Value = CStr(sngTempArrayDownDeflect(i, 1, 1))
                    .Cells(4, 3 * i - 0).Value = CStr(sngTempArrayDownDeflect(i, 2, 1))
                    .Cells(5, 3 * i - 1).Value = CStr(sngTempArrayUpDeflect(i, 1, 2))
                    .Cells(5, 3 * i - 0).Value = CStr(sngTempArrayUpDeflect(i, 2, 2))
                    .Cells(6, 3 * i - 1).Value = CStr(sngTempArrayDownDeflect(i, 1, 2))
                    .Cells(6, 3 * i - 0).Value = CStr(sngTempArrayDownDeflect(i, 2, 2))
                    ' Rotation has one magnitude per kind, so rows 8 and 9 hold incremental and
                    ' total.
                    .Cells(8, 3 * i - 1).Value = CStr(sngTempArrayRotation(i, 1, 1))
                    .Cells(8, 3 * i - 0).Value = CStr(sngTempArrayRotation(i, 2, 1))
                    .Cells(9, 3 * i - 1).Value = CStr(sngTempArrayRotation(i, 1, 2))
                    .Cells(9, 3 * i - 0).Value = CStr(sngTempArrayRotation(i, 2, 2))
                    ' Force values use the same row order as their labels, incremental in rows 11
                    ' to 14.
                    .Cells(11, 3 * i - 1).Value = CStr(sngTempArrayShear(i, 1, 1))
                    .Cells(11, 3 * i - 0).Value = CStr(sngTempArrayShear(i, 2, 1))
                    .Cells(12, 3 * i - 1).Value = CStr(sngTempArrayPMom(i, 1, 1))
                    .Cells(12, 3 * i - 0).Value = CStr(sngTempArrayPMom(i, 2, 1))
                    .Cells(13, 3 * i - 1).Value = CStr(sngTempArrayNMom(i, 1, 1))
                    .Cells(13, 3 * i - 0).Value = CStr(sngTempArrayNMom(i, 2, 1))
                    .Cells(14, 3 * i - 1).Value = CStr(sngTempArrayTorque(i, 1, 1))
                    .Cells(14, 3 * i - 0).Value = CStr(sngTempArrayTorque(i, 2, 1))
                    .Cells(15, 3 * i - 1).Value = CStr(sngTempArrayShear(i, 1, 2))
                    .Cells(15, 3 * i - 0).Value = CStr(sngTempArrayShear(i, 2, 2))
                    .Cells(16, 3 * i - 1).Value = CStr(sngTempArrayPMom(i, 1, 2))
                    .Cells(16, 3 * i - 0).Value = CStr(sngTempArrayPMom(i, 2, 2))
                    .Cells(17, 3 * i - 1).Value = CStr(sngTempArrayNMom(i, 1, 2))
                    .Cells(17, 3 * i - 0).Value = CStr(sngTempArrayNMom(i, 2, 2))
                    .Cells(18, 3 * i - 1).Value = CStr(sngTempArrayTorque(i, 1, 2))
                    .Cells(18, 3 * i - 0).Value = CStr(sngTempArrayTorque(i, 2, 2))

                    ' Stress values use the same row order as their labels; the location column
                    ' holds the midpoint in feet.
                    .Cells(20, 3 * i - 1).Value = CStr(sngTempArrayPosNStr(i, 1, 1))
                    .Cells(20, 3 * i - 0).Value = CStr(sngTempArrayPosNStr(i, 2, 1))
                    .Cells(21, 3 * i - 1).Value = CStr(sngTempArrayNegNStr(i, 1, 1))
                    .Cells(21, 3 * i - 0).Value = CStr(sngTempArrayNegNStr(i, 2, 1))
                    .Cells(22, 3 * i - 1).Value = CStr(sngTempArrayShrStr(i, 1, 1))
                    .Cells(22, 3 * i - 0).Value = CStr(sngTempArrayShrStr(i, 2, 1))
                    .Cells(23, 3 * i - 1).Value = CStr(sngTempArrayPosNStr(i, 1, 2))
                    .Cells(23, 3 * i - 0).Value = CStr(sngTempArrayPosNStr(i, 2, 2))
                    .Cells(24, 3 * i - 1).Value = CStr(sngTempArrayNegNStr(i, 1, 2))
                    .Cells(24, 3 * i - 0).Value = CStr(sngTempArrayNegNStr(i, 2, 2))
                    .Cells(25, 3 * i - 1).Value = CStr(sngTempArrayShrStr(i, 1, 2))
                    .Cells(25, 3 * i - 0).Value = CStr(sngTempArrayShrStr(i, 2, 2))

                    ' Row 26 sits between the stress block and the brace blocks. It relabels the
                    ' location column for the brace rows, which hold brace numbers.
                    If intOutNofTplBrc > 0 Or intOutNofIntBrc > 0 Or intOutNofExtBrc > 0 Then
                        ' Written once per run in column 3i when any brace type has data, above
                        ' the brace-number columns.
                        .Cells(26, 3 * i).Value = "Brace #"
                    End If

                    If intOutNofTplBrc > 0 Then
                        ' Value order is incremental force (27, 28), total force (29, 30),
                        ' incremental stress (31, 32) and total stress (33, 34), matching the
                        ' labels.
                        .Cells(27, 3 * i - 1).Value = CStr(sngTempArrayTension(i, 1, 1))
                        .Cells(27, 3 * i - 0).Value = CStr(sngTempArrayTension(i, 2, 1))
                        .Cells(28, 3 * i - 1).Value = CStr(sngTempArrayComp(i, 1, 1))
                        .Cells(28, 3 * i - 0).Value = CStr(sngTempArrayComp(i, 2, 1))

                        .Cells(29, 3 * i - 1).Value = CStr(sngTempArrayTension(i, 1, 2))
                        .Cells(29, 3 * i - 0).Value = CStr(sngTempArrayTension(i, 2, 2))
                        .Cells(30, 3 * i - 1).Value = CStr(sngTempArrayComp(i, 1, 2))
                        .Cells(30, 3 * i - 0).Value = CStr(sngTempArrayComp(i, 2, 2))

                        .Cells(31, 3 * i - 1).Value = CStr(sngTempArrayUStress(i, 1, 1))
                        .Cells(31, 3 * i - 0).Value = CStr(sngTempArrayUStress(i, 2, 1))
                        .Cells(32, 3 * i - 1).Value = CStr(sngTempArrayCStress(i, 1, 1))
                        .Cells(32, 3 * i - 0).Value = CStr(sngTempArrayCStress(i, 2, 1))

                        .Cells(33, 3 * i - 1).Value = CStr(sngTempArrayUStress(i, 1, 2))
                        .Cells(33, 3 * i - 0).Value = CStr(sngTempArrayUStress(i, 2, 2))
                        .Cells(34, 3 * i - 1).Value = CStr(sngTempArrayCStress(i, 1, 2))
                        .Cells(34, 3 * i - 0).Value = CStr(sngTempArrayCStress(i, 2, 2))

                    End If

                    If intOutNofIntBrc > 0 Then
                        ' This must match the label offset at the top of the summary. Otherwise
                        ' values land beside the wrong quantity names.
                        If intOutNofTplBrc = 0 Then
                            intOffSet = 9
                        Else
                            intOffSet = 0
                        End If
                        ' Internal brace values fill the same eight rows as their labels, from row
                        ' 36 or row 27.
                        .Cells(36 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionB(i, 1, 1))
                        .Cells(36 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionB(i, 2, 1))
                        .Cells(37 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompB(i, 1, 1))
                        .Cells(37 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompB(i, 2, 1))

                        .Cells(38 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionB(i, 1, 2))
                        .Cells(38 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionB(i, 2, 2))
                        .Cells(39 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompB(i, 1, 2))
                        .Cells(39 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompB(i, 2, 2))

                        .Cells(40 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressB(i, 1, 1))
                        .Cells(40 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressB(i, 2, 1))
                        .Cells(41 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressB(i, 1, 1))
                        .Cells(41 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressB(i, 2, 1))

                        .Cells(42 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressB(i, 1, 2))
                        .Cells(42 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressB(i, 2, 2))
                        .Cells(43 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressB(i, 1, 2))
                        .Cells(43 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressB(i, 2, 2))
                    End If

                    If intOutNofExtBrc > 0 Then
                        If intOutNofIntBrc = 0 Then
                            ' The offset is 0 here unless the internal block set it. With no
                            ' internal braces it becomes 9, matching the label rows written
                            ' earlier.
                            intOffSet = intOffSet + 9
                        End If
                        ' External values fill rows 45 to 52 less the offset, matching the labels.
                        .Cells(45 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionE(i, 1, 1))
                        .Cells(45 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionE(i, 2, 1))
                        .Cells(46 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompE(i, 1, 1))
                        .Cells(46 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompE(i, 2, 1))

                        .Cells(47 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionE(i, 1, 2))
                        .Cells(47 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionE(i, 2, 2))
                        .Cells(48 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompE(i, 1, 2))
                        .Cells(48 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompE(i, 2, 2))

                        .Cells(49 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressE(i, 1, 1))
                        .Cells(49 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressE(i, 2, 1))
                        .Cells(50 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressE(i, 1, 1))
                        .Cells(50 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressE(i, 2, 1))

                        .Cells(51 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressE(i, 1, 2))
                        .Cells(51 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressE(i, 2, 2))
                        .Cells(52 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressE(i, 1, 2))
                        .Cells(52 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressE(i, 2, 2))
                    End If
                Next

            End With


        End If
        ' The buckling branch computes the same extremes but writes only the Total (index 2)
        ' values. The rows are renumbered into a shorter layout that ends with eigenvalues.
        If blnBuckle = True Then
            ' Top Lateral Braces
            If intOutNofTplBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTension(intOutNofRuns, 2, 2)
                ReDim sngTempArrayComp(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStress(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStress(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTension(i, j, k) = 0
                            sngTempArrayComp(i, j, k) = 0
                            sngTempArrayUStress(i, j, k) = 0
                            sngTempArrayCStress(i, j, k) = 0
                        Next
                    Next
                Next
                ' The buckling branch repeats the top lateral scan exactly, including the
                ' incremental extremes that its summary does not write.
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofTplBrc
                        If sngIncTplFor(i, j) > sngTempArrayTension(i, 1, 1) Then
                            sngTempArrayTension(i, 1, 1) = sngIncTplFor(i, j)
                            sngTempArrayTension(i, 2, 1) = j

                        End If
                        If sngIncTplFor(i, j) < sngTempArrayComp(i, 1, 1) Then
                            sngTempArrayComp(i, 1, 1) = sngIncTplFor(i, j)
                            sngTempArrayComp(i, 2, 1) = j

                        End If
                        If sngIncTplFor(i, j) / sngOutAreaTplBrc(j) > sngTempArrayUStress(i, 1, 1) Then
                            sngTempArrayUStress(i, 1, 1) = sngIncTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayUStress(i, 2, 1) = j

                        End If
                        If sngIncTplFor(i, j) / sngOutAreaTplBrc(j) < sngTempArrayCStress(i, 1, 1) Then
                            sngTempArrayCStress(i, 1, 1) = sngIncTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayCStress(i, 2, 1) = j

                        End If

                    Next
                Next

                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofTplBrc
                        If sngTotTplFor(i, j) > sngTempArrayTension(i, 1, 2) Then
                            sngTempArrayTension(i, 1, 2) = sngTotTplFor(i, j)
                            sngTempArrayTension(i, 2, 2) = j

                        End If
                        If sngTotTplFor(i, j) < sngTempArrayComp(i, 1, 2) Then
                            sngTempArrayComp(i, 1, 2) = sngTotTplFor(i, j)
                            sngTempArrayComp(i, 2, 2) = j

                        End If
                        If sngTotTplFor(i, j) / sngOutAreaTplBrc(j) > sngTempArrayUStress(i, 1, 2) Then
                            sngTempArrayUStress(i, 1, 2) = sngTotTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayUStress(i, 2, 2) = j

                        End If
                        If sngTotTplFor(i, j) / sngOutAreaTplBrc(j) < sngTempArrayCStress(i, 1, 2) Then
                            sngTempArrayCStress(i, 1, 2) = sngTotTplFor(i, j) / sngOutAreaTplBrc(j)
                            sngTempArrayCStress(i, 2, 2) = j

                        End If

                    Next
                Next
            End If
            'Internal Braces
            If intOutNofIntBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTensionB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCompB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStressB(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStressB(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTensionB(i, j, k) = 0
                            sngTempArrayCompB(i, j, k) = 0
                            sngTempArrayUStressB(i, j, k) = 0
                            sngTempArrayCStressB(i, j, k) = 0
                        Next
                    Next
                Next
                ' Internal brace scan, the same as in the non-buckling branch.
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofIntBrc
                        For k = 1 To 4
                            If sngIncIntBrcF(i, j, k) > sngTempArrayTensionB(i, 1, 1) Then
                                sngTempArrayTensionB(i, 1, 1) = sngIncIntBrcF(i, j, k)
                                sngTempArrayTensionB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) < sngTempArrayCompB(i, 1, 1) Then
                                sngTempArrayCompB(i, 1, 1) = sngIncIntBrcF(i, j, k)
                                sngTempArrayCompB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j) > sngTempArrayUStressB(i, 1, 1) Then
                                sngTempArrayUStressB(i, 1, 1) = sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayUStressB(i, 2, 1) = j

                            End If
                            If sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j) < sngTempArrayCStressB(i, 1, 1) Then
                                sngTempArrayCStressB(i, 1, 1) = sngIncIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayCStressB(i, 2, 1) = j

                            End If
                        Next
                    Next
                Next

                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofIntBrc
                        For k = 1 To 4
                            If sngTotIntBrcF(i, j, k) > sngTempArrayTensionB(i, 1, 2) Then
                                sngTempArrayTensionB(i, 1, 2) = sngTotIntBrcF(i, j, k)
                                sngTempArrayTensionB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) < sngTempArrayCompB(i, 1, 2) Then
                                sngTempArrayCompB(i, 1, 2) = sngTotIntBrcF(i, j, k)
                                sngTempArrayCompB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j) > sngTempArrayUStressB(i, 1, 2) Then
                                sngTempArrayUStressB(i, 1, 2) = sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayUStressB(i, 2, 2) = j

                            End If
                            If sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j) < sngTempArrayCStressB(i, 1, 2) Then
                                sngTempArrayCStressB(i, 1, 2) = sngTotIntBrcF(i, j, k) / sngOutAreaIntBrc(j)
                                sngTempArrayCStressB(i, 2, 2) = j

                            End If
                        Next
                    Next
                Next
            End If
            'External Braces
            If intOutNofExtBrc > 0 Then
                'Incremental
                ReDim sngTempArrayTensionE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCompE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayUStressE(intOutNofRuns, 2, 2)
                ReDim sngTempArrayCStressE(intOutNofRuns, 2, 2)
                For i = 1 To intNofRuns
                    For j = 1 To 2
                        For k = 1 To 2
                            sngTempArrayTensionE(i, j, k) = 0
                            sngTempArrayCompE(i, j, k) = 0
                            sngTempArrayUStressE(i, j, k) = 0
                            sngTempArrayCStressE(i, j, k) = 0
                        Next
                    Next
                Next
                ' External brace scan, the same as in the non-buckling branch.
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofExtBrc
                        For k = 1 To 5
                            If sngIncExtBrcF(i, j, k) > sngTempArrayTensionE(i, 1, 1) Then
                                sngTempArrayTensionE(i, 1, 1) = sngIncExtBrcF(i, j, k)
                                sngTempArrayTensionE(i, 2, 1) = j

                            End If
                            If sngIncExtBrcF(i, j, k) < sngTempArrayCompE(i, 1, 1) Then
                                sngTempArrayCompE(i, 1, 1) = sngIncExtBrcF(i, j, k)
                                sngTempArrayCompE(i, 2, 1) = j

                            End If
                            If sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j) > sngTempArrayUStressE(i, 1, 1) Then
                                sngTempArrayUStressE(i, 1, 1) = sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayUStressE(i, 2, 1) = j

                            End If
                            If sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j) < sngTempArrayCStressE(i, 1, 1) Then
                                sngTempArrayCStressE(i, 1, 1) = sngIncExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayCStressE(i, 2, 1) = j

                            End If
                        Next
                    Next
                Next

                'Total
                For i = 1 To intOutNofRuns
                    For j = 1 To intOutNofExtBrc
                        For k = 1 To 5
                            If sngTotExtBrcF(i, j, k) > sngTempArrayTensionE(i, 1, 2) Then
                                sngTempArrayTensionE(i, 1, 2) = sngTotExtBrcF(i, j, k)
                                sngTempArrayTensionE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) < sngTempArrayCompE(i, 1, 2) Then
                                sngTempArrayCompE(i, 1, 2) = sngTotExtBrcF(i, j, k)
                                sngTempArrayCompE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j) > sngTempArrayUStressE(i, 1, 2) Then
                                sngTempArrayUStressE(i, 1, 2) = sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayUStressE(i, 2, 2) = j

                            End If
                            If sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j) < sngTempArrayCStressE(i, 1, 2) Then
                                sngTempArrayCStressE(i, 1, 2) = sngTotExtBrcF(i, j, k) / sngOutAreaExtBrc(j)
                                sngTempArrayCStressE(i, 2, 2) = j

                            End If
                        Next
                    Next
                Next
            End If

            ' The buckled-shape read is chosen by girder count, like the stress reads.
            If intNgird = 1 Then
                ' The buckled-shape read is made only for buckling runs, after the extremes are
                ' found and before the summary is written.
                Call ReadBuckledShape1()
            ElseIf intNgird = 2 Then
                Call ReadBuckledShape2()
            End If
            With xlssheet9
                ' Labels for the shorter buckling layout: rows 3 and 4 deflection, 6 rotation, 8
                ' to 11 forces, 13 to 15 stresses. Rows 5, 7 and 12 are blank, and row 16 is used
                ' only for the Brace # caption.
                .Cells(1, 1).Value = "Maximum Quantities Prior to Buckling"
                .Cells(2, 1).Value = "Quantity"
                .Cells(3, 1).Value = "Upward Deflection (in)"
                .Cells(4, 1).Value = "Downward Deflection (in)"
                .Cells(6, 1).Value = "Rotation (rad)"
                .Cells(8, 1).Value = "Shear (kips)"
                .Cells(9, 1).Value = "Positive Moment (kip-ft)"
                .Cells(10, 1).Value = "Negative Moment (kip-ft)"
                .Cells(11, 1).Value = "Torque (kip-ft)"
                .Cells(13, 1).Value = "Positive Normal Stress (ksi)"
                .Cells(14, 1).Value = "Negative Normal Stress (ksi)"
                .Cells(15, 1).Value = "Shear Stress (ksi)"

                If intOutNofTplBrc > 0 Then
                    ' Top lateral rows 17 to 20: force, then stress, positive before negative.
                    .Cells(17, 1).Value = "Positive Top Lateral Axial Force (kips)"
                    .Cells(18, 1).Value = "Negative Top Lateral Axial Force (kips)"
                    .Cells(19, 1).Value = "Positive Top Lateral Axial Stress (ksi)"
                    .Cells(20, 1).Value = "Negative Top Lateral Axial Stress (ksi)"
                End If
                If intOutNofIntBrc > 0 Then
                    If intOutNofTplBrc = 0 Then
                        ' The buckling summary shows only totals, so each brace block is 4 rows
                        ' plus a blank row, and a missing block shifts the later rows by 5 instead
                        ' of 9.
                        intOffSet = 5
                    Else
                        intOffSet = 0
                    End If
                    ' With top lateral braces present, the internal block is rows 22 to 25;
                    ' without them it moves up to rows 17 to 20.
                    .Cells(22 - intOffSet, 1).Value = "Positive Internal Brace Axial Force (kips)"
                    .Cells(23 - intOffSet, 1).Value = "Negative Internal Brace Axial Force (kips)"
                    .Cells(24 - intOffSet, 1).Value = "Positive Internal Brace Axial Stress (ksi)"
                    .Cells(25 - intOffSet, 1).Value = "Negative Internal Brace Axial Stress (ksi)"
                End If
                If intOutNofExtBrc > 0 Then
                    If intOutNofIntBrc = 0 Then
                        intOffSet = intOffSet + 5
                    End If
                    ' With all brace types present, the external block is rows 27 to 30. With top
                    ' lateral but no internal braces the offset is 5, so it starts at row 22.
                    .Cells(27 - intOffSet, 1).Value = "Positive External Brace Axial Force (kips)"
                    .Cells(28 - intOffSet, 1).Value = "Negative External Brace Axial Force (kips)"
                    .Cells(29 - intOffSet, 1).Value = "Positive External Brace Axial Stress (ksi)"
                    .Cells(30 - intOffSet, 1).Value = "Negative External Brace Axial Stress (ksi)"
                End If

                ' The eigenvalue rows follow the last brace block. Without external braces they
                ' move up another 5 rows.
                If intOutNofExtBrc = 0 Then
                    intOffSet = intOffSet + 5
                End If
                ' With all three brace types present the offset stays 0 and the first eigenvalue
                ' is on row 32. With no braces at all the offset is 5, and the first eigenvalue
                ' lands on row 27.
                .Cells(32 - intOffSet, 1).Value = "First Eigenvalue"
                ' At most five eigenvalue rows are written, however large intNofEigvecs is.
                If intNofEigvecs > 1 Then
                    .Cells(33 - intOffSet, 1).Value = "Second Eigenvalue"
                End If
                If intNofEigvecs > 2 Then
                    .Cells(34 - intOffSet, 1).Value = "Third Eigenvalue"
                End If

                If intNofEigvecs > 3 Then
                    .Cells(35 - intOffSet, 1).Value = "Fourth Eigenvalue"
                End If
                If intNofEigvecs > 4 Then
                    .Cells(36 - intOffSet, 1).Value = "Fifth Eigenvalue"
                End If

                'Analysis 1 - 10
                For i = 1 To intOutNofRuns
                    ' Reset so that each run works out the same offsets as the label section
                    ' above.
                    intOffSet = 0
                    .Cells(1, 3 * i - 1).Value = "Analysis " & i
                    .Cells(2, 3 * i - 1).Value = "Value"
                    .Cells(2, 3 * i - 0).Value = "Location (ft)"
                    ' These are total values from the arrays filled before the branch split. The
                    ' incremental maxima are not shown for a buckling run.
                    .Cells(3, 3 * i - 1).Value = CStr(sngTempArrayUpDeflect(i, 1, 2))
                    .Cells(3, 3 * i - 0).Value = CStr(sngTempArrayUpDeflect(i, 2, 2))
                    .Cells(4, 3 * i - 1).Value = CStr(sngTempArrayDownDeflect(i, 1, 2))
                    .Cells(4, 3 * i - 0).Value = CStr(sngTempArrayDownDeflect(i, 2, 2))
                    .Cells(6, 3 * i - 1).Value = CStr(sngTempArrayRotation(i, 1, 2))
                    .Cells(6, 3 * i - 0).Value = CStr(sngTempArrayRotation(i, 2, 2))
                    ' Force totals go in rows 8 to 11: shear, positive moment, negative moment,
                    ' torque.
                    .Cells(8, 3 * i - 1).Value = CStr(sngTempArrayShear(i, 1, 2))
                    .Cells(8, 3 * i - 0).Value = CStr(sngTempArrayShear(i, 2, 2))
                    .Cells(9, 3 * i - 1).Value = CStr(sngTempArrayPMom(i, 1, 2))
                    .Cells(9, 3 * i - 0).Value = CStr(sngTempArrayPMom(i, 2, 2))
                    .Cells(10, 3 * i - 1).Value = CStr(sngTempArrayNMom(i, 1, 2))
                    .Cells(10, 3 * i - 0).Value = CStr(sngTempArrayNMom(i, 2, 2))
                    .Cells(11, 3 * i - 1).Value = CStr(sngTempArrayTorque(i, 1, 2))
                    .Cells(11, 3 * i - 0).Value = CStr(sngTempArrayTorque(i, 2, 2))

                    ' Stress totals go in rows 13 to 15, with midpoint locations in column 3i.
                    .Cells(13, 3 * i - 1).Value = CStr(sngTempArrayPosNStr(i, 1, 2))
                    .Cells(13, 3 * i - 0).Value = CStr(sngTempArrayPosNStr(i, 2, 2))
                    .Cells(14, 3 * i - 1).Value = CStr(sngTempArrayNegNStr(i, 1, 2))
                    .Cells(14, 3 * i - 0).Value = CStr(sngTempArrayNegNStr(i, 2, 2))
                    .Cells(15, 3 * i - 1).Value = CStr(sngTempArrayShrStr(i, 1, 2))
                    .Cells(15, 3 * i - 0).Value = CStr(sngTempArrayShrStr(i, 2, 2))
                    If intOutNofTplBrc > 0 Or intOutNofIntBrc > 0 Or intOutNofExtBrc > 0 Then
                        ' Brace # goes in row 16, the blank row between the stresses and the first
                        ' brace block.
                        .Cells(16, 3 * i - 0).Value = "Brace #"
                    End If

                    If intOutNofTplBrc > 0 Then

                        ' Only the total extremes, third index 2, are written for top lateral
                        ' braces.
                        .Cells(17, 3 * i - 1).Value = CStr(sngTempArrayTension(i, 1, 2))
                        .Cells(17, 3 * i - 0).Value = CStr(sngTempArrayTension(i, 2, 2))
                        .Cells(18, 3 * i - 1).Value = CStr(sngTempArrayComp(i, 1, 2))
                        .Cells(18, 3 * i - 0).Value = CStr(sngTempArrayComp(i, 2, 2))

                        .Cells(19, 3 * i - 1).Value = CStr(sngTempArrayUStress(i, 1, 2))
                        .Cells(19, 3 * i - 0).Value = CStr(sngTempArrayUStress(i, 2, 2))
                        .Cells(20, 3 * i - 1).Value = CStr(sngTempArrayCStress(i, 1, 2))
                        .Cells(20, 3 * i - 0).Value = CStr(sngTempArrayCStress(i, 2, 2))

                    End If

                    If intOutNofIntBrc > 0 Then
                        If intOutNofTplBrc = 0 Then
                            intOffSet = 5
                        Else
                            intOffSet = 0
                        End If
                        ' Internal brace totals go in rows 22 to 25 less the offset, matching the
                        ' labels.
                        .Cells(22 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionB(i, 1, 2))
                        .Cells(22 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionB(i, 2, 2))
                        .Cells(23 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompB(i, 1, 2))
                        .Cells(23 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompB(i, 2, 2))

                        .Cells(24 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressB(i, 1, 2))
                        .Cells(24 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressB(i, 2, 2))
                        .Cells(25 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressB(i, 1, 2))
                        .Cells(25 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressB(i, 2, 2))
                    End If

                    If intOutNofExtBrc > 0 Then
                        If intOutNofIntBrc = 0 Then
                            intOffSet = intOffSet + 5
                        End If
                        ' External brace totals go in rows 27 to 30 less the offset.
                        .Cells(27 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayTensionE(i, 1, 2))
                        .Cells(27 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayTensionE(i, 2, 2))
                        .Cells(28 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCompE(i, 1, 2))
                        .Cells(28 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCompE(i, 2, 2))

                        .Cells(29 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayUStressE(i, 1, 2))
                        .Cells(29 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayUStressE(i, 2, 2))
                        .Cells(30 - intOffSet, 3 * i - 1).Value = CStr(sngTempArrayCStressE(i, 1, 2))
                        .Cells(30 - intOffSet, 3 * i - 0).Value = CStr(sngTempArrayCStressE(i, 2, 2))
                    End If

                    ' Same shift as the eigenvalue labels, so each value sits next to its label.
                    If intOutNofExtBrc = 0 Then
                        intOffSet = intOffSet + 5
                    End If
                    ' Eigenvalues go only in the value column 3i-1. The location column stays
                    ' empty for these rows.
                    .Cells(32 - intOffSet, 3 * i - 1).Value = CStr(sngEigenVals(i, 1))
                    If intNofEigvecs > 1 Then
                        .Cells(33 - intOffSet, 3 * i - 1).Value = CStr(sngEigenVals(i, 2))
                    End If
                    If intNofEigvecs > 2 Then
                        .Cells(34 - intOffSet, 3 * i - 1).Value = CStr(sngEigenVals(i, 3))
                    End If
                    If intNofEigvecs > 3 Then
                        .Cells(35 - intOffSet, 3 * i - 1).Value = CStr(sngEigenVals(i, 4))
                    End If
                    If intNofEigvecs > 4 Then
                        .Cells(36 - intOffSet, 3 * i - 1).Value = CStr(sngEigenVals(i, 5))
                    End If
                Next
            End With
        End If

        ' With alerts off, SaveAs replaces an existing file of that name without asking. Alerts
        ' are turned back on right after.
        xlsapp.Application.DisplayAlerts = False
        ' Only the path is passed, so the file format is left to the default SaveAs behaviour of
        ' the running Excel.
        xlsbook.SaveAs(strXlsFile)
        xlsapp.Application.DisplayAlerts = True
        ' The instance is handed to the user and stays open after this sub ends. The workbook is
        ' not closed here.
        xlsapp.Visible = True
        ' With UserControl set, Excel does not quit when this code's references to it are
        ' released, so the user keeps the open workbook.
        xlsapp.UserControl = True

        ' Clears the local references. Assigning Nothing to the Short intNofSheets sets it to 0.
        sngTempArrayL = Nothing
        sngTempArrayU = Nothing
        intNofSheets = Nothing
        strXlsFile = Nothing
        dlgbox = Nothing
' Both paths end here: normal completion falls through to this label, and the handler resumes
' here.
exitHandler:
        Exit Sub

' Reached from any runtime error after On Error GoTo handler, including COM errors raised by
' Excel.
handler:

        ' Excel automation errors usually come back as 1004. Both branches currently show the same
        ' message.
        Select Case Err.Number
            Case 1004
                ' The message shows the error number and its description.
                MsgBox("Error " & Err.Number & vbCrLf & Err.Description)
            Case Else
                MsgBox("Error " & Err.Number & vbCrLf & Err.Description)
        End Select
        ' Resume clears the error and continues at exitHandler, so the sub ends without raising
        ' the error further.
        Resume exitHandler


    End Sub


#End Region

End Class

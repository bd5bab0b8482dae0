' Validates and exports the bracing data typed into four grids: internal braces, external braces,
' top lateral braces and web stiffeners. Saving runs three passes over every grid in turn (blank
' cells, then non-numeric cells, then zero areas, widths or thicknesses) and stops at the first
' failure. Only when every grid passes does it copy the row counts and cell values into the
' form-level arrays, then close with OK. The other handlers fill a whole grid column from a text
' box or a fixed 1/2 pattern, open the viewer dialogs, and keep the overlay edit boxes in step
' with the selected grid cell. The row counts intIbrcFrm, intEbrcFrm, intTbrcFrm and intWbstFrm
' bound every loop here, and grid rows 1 to n hold the data.
Option Strict Off
Option Explicit On

Partial Friend Class frmBracing
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' All checks for all four grids finish before any array is touched, so a rejected save leaves
	''' the previously exported counts and arrays exactly as they were. The exported arrays are
	''' indexed from 1, matching the grid rows, and index 0 is left unused.
	''' </summary>
	Private Sub cmdSaveData02_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveData02.Click
        Dim strMessage As String
        ' Loop index over grid rows, always starting at 1, so row 0 of each grid is never read or
        ' written here.
        Dim a As Short

        ' Checking input data
        For a = 1 To intIbrcFrm
            ' Internal braces
            If IntBrcGrid.get_TextMatrix(a, 1) = vbNullString Then
                ' The number in the message is the grid row itself, so an empty cell in row 3
                ' reports "Internal Brace 3".
                strMessage = "Missing location entry for Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                ' Only one message appears per click. Each column is checked down all rows before
                ' the next column, so a blank location in row 5 is reported before a blank type in
                ' row 1.
                Exit Sub
            End If
        Next

        ' Column 2 holds the brace type, and column 3 holds the area.
        For a = 1 To intIbrcFrm
            If IntBrcGrid.get_TextMatrix(a, 2) = vbNullString Then
                strMessage = "Missing type entry for Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intIbrcFrm
            If IntBrcGrid.get_TextMatrix(a, 3) = vbNullString Then
                strMessage = "Missing area entry for Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        ' External braces use the same column layout as internal braces: location, type, area.
        For a = 1 To intEbrcFrm
            ' External braces
            If ExtBrcGrid.get_TextMatrix(a, 1) = vbNullString Then
                strMessage = "Missing location entry for External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intEbrcFrm
            If ExtBrcGrid.get_TextMatrix(a, 2) = vbNullString Then
                strMessage = "Missing type entry for External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intEbrcFrm
            If ExtBrcGrid.get_TextMatrix(a, 3) = vbNullString Then
                strMessage = "Missing area entry for External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        ' Top lateral braces have four columns: start location, end location, type and area.
        For a = 1 To intTbrcFrm
            ' Top Lateral braces
            If TplBrcGrid.get_TextMatrix(a, 1) = vbNullString Then
                strMessage = "Missing start location for Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            If TplBrcGrid.get_TextMatrix(a, 2) = vbNullString Then
                strMessage = "Missing end location for Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            If TplBrcGrid.get_TextMatrix(a, 3) = vbNullString Then
                strMessage = "Missing type entry for Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            If TplBrcGrid.get_TextMatrix(a, 4) = vbNullString Then
                strMessage = "Missing area entry for Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        ' Web stiffeners have three columns: location, width and thickness. They have no type.
        For a = 1 To intWbstFrm
            ' Web Stiffeners
            If WebStfGrid.get_TextMatrix(a, 1) = vbNullString Then
                strMessage = "Missing location entry for Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            If WebStfGrid.get_TextMatrix(a, 2) = vbNullString Then
                strMessage = "Missing width entry for Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            If WebStfGrid.get_TextMatrix(a, 3) = vbNullString Then
                strMessage = "Missing thickness entry for Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Missing Input")
                Exit Sub
            End If
        Next

        ' Checking numeric input
        For a = 1 To intIbrcFrm
            ' This numeric pass runs only after no cell is blank. Locations get no range check and
            ' are later stored as Double.
            If Not IsNumeric(Me.IntBrcGrid.get_TextMatrix(a, 1)) Then
                strMessage = "Please enter a real number for the location of Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intIbrcFrm
            ' OrElse skips CDbl when the text is not numeric, so this test cannot throw. The limit
            ' protects the CShort at export: "32767.4" passes and is stored as 32767, while
            ' "32767.6" and "-32768" are refused because their absolute value exceeds 32767.
            If Not IsNumeric(Me.IntBrcGrid.get_TextMatrix(a, 2)) OrElse Math.Abs(CDbl(Me.IntBrcGrid.get_TextMatrix(a, 2))) > Short.MaxValue Then
                strMessage = "Please enter a real number for the type of Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intIbrcFrm
            ' Areas only need to be numeric here. The zero check comes in the third pass.
            If Not IsNumeric(Me.IntBrcGrid.get_TextMatrix(a, 3)) Then
                strMessage = "Please enter a real number for the area of Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next


        For a = 1 To intEbrcFrm
            If Not IsNumeric(Me.ExtBrcGrid.get_TextMatrix(a, 1)) Then
                strMessage = "Please enter a real number for the location of External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intEbrcFrm
            ' Same short-circuit and Short range guard as the internal brace type, applied to
            ' column 2 of the external grid.
            If Not IsNumeric(Me.ExtBrcGrid.get_TextMatrix(a, 2)) OrElse Math.Abs(CDbl(Me.ExtBrcGrid.get_TextMatrix(a, 2))) > Short.MaxValue Then
                strMessage = "Please enter a real number for the type of External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intEbrcFrm
            If Not IsNumeric(Me.ExtBrcGrid.get_TextMatrix(a, 3)) Then
                strMessage = "Please enter a real number for the area of External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next


        For a = 1 To intTbrcFrm
            If Not IsNumeric(Me.TplBrcGrid.get_TextMatrix(a, 1)) Then
                strMessage = "Please enter a real number for the start location of Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            If Not IsNumeric(Me.TplBrcGrid.get_TextMatrix(a, 2)) Then
                strMessage = "Please enter a real number for the end location of Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            ' For top lateral braces the type sits in column 3, so the Short range guard is
            ' applied there.
            If Not IsNumeric(Me.TplBrcGrid.get_TextMatrix(a, 3)) OrElse Math.Abs(CDbl(Me.TplBrcGrid.get_TextMatrix(a, 3))) > Short.MaxValue Then
                strMessage = "Please enter a real number for the type of Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            If Not IsNumeric(Me.TplBrcGrid.get_TextMatrix(a, 4)) Then
                strMessage = "Please enter a real number for the area of Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            ' Web stiffener values get no range limit. Width and thickness are later converted to
            ' Single.
            If Not IsNumeric(Me.WebStfGrid.get_TextMatrix(a, 1)) Then
                strMessage = "Please enter a real number for the location of Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            If Not IsNumeric(Me.WebStfGrid.get_TextMatrix(a, 2)) Then
                strMessage = "Please enter a real number for the width of Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next


        For a = 1 To intWbstFrm
            If Not IsNumeric(Me.WebStfGrid.get_TextMatrix(a, 3)) Then
                strMessage = "Please enter a real number for the thickness of Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        ' Checking nonzero input
        For a = 1 To intIbrcFrm
            ' CSng cannot fail here because the numeric pass has already run. Only an exact Single
            ' zero is refused, so negative areas pass, and a value too small for Single such as
            ' "1E-50" converts to 0 and is refused.
            If CSng(Me.IntBrcGrid.get_TextMatrix(a, 3)) = 0 Then
                strMessage = "Please enter a nonzero area for Internal Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intEbrcFrm
            If CSng(Me.ExtBrcGrid.get_TextMatrix(a, 3)) = 0 Then
                strMessage = "Please enter a nonzero area for External Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intTbrcFrm
            ' For top lateral braces the area is column 4, not 3.
            If CSng(Me.TplBrcGrid.get_TextMatrix(a, 4)) = 0 Then
                strMessage = "Please enter a nonzero area for Top Lateral Brace " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            ' Width and thickness must both be nonzero. Location has no such check for any grid.
            If CSng(Me.WebStfGrid.get_TextMatrix(a, 2)) = 0 Then
                strMessage = "Please enter a nonzero width for Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        For a = 1 To intWbstFrm
            If CSng(Me.WebStfGrid.get_TextMatrix(a, 3)) = 0 Then
                strMessage = "Please enter a nonzero thickness for Web Stiffener " & CStr(a)
                MsgBox(strMessage, MsgBoxStyle.Critical, "Invalid Input")
                Exit Sub
            End If
        Next

        ' Exporting data
        intNofIntBrc = intIbrcFrm
        ' The count is copied even when it is 0. In that case the arrays are not reallocated and
        ' keep their old contents, so readers must rely on the count rather than the array length.
        If intNofIntBrc > 0 Then
            ' ReDim without Preserve discards earlier values. An upper bound of n gives n+1
            ' elements, with slots 1 to n filled below.
            ReDim dblLocIntBrc(intNofIntBrc)
            ReDim intTypeIntBrc(intNofIntBrc)
            ReDim sngAreaIntBrc(intNofIntBrc)
            For a = 1 To intNofIntBrc
                dblLocIntBrc(a) = CDbl(Me.IntBrcGrid.get_TextMatrix(a, 1))
                ' IsNumeric accepts fractions, so CShort rounds half to even here ("1.5" and "2.5"
                ' both become 2). Types beyond 32767 either way were refused by the checks above.
                intTypeIntBrc(a) = CShort(Me.IntBrcGrid.get_TextMatrix(a, 2))
                sngAreaIntBrc(a) = CSng(Me.IntBrcGrid.get_TextMatrix(a, 3))
            Next
        End If

        ' Same export pattern for external braces: count first, then arrays sized to the count and
        ' filled from rows 1 to n.
        intNofExtBrc = intEbrcFrm
        If intNofExtBrc > 0 Then
            ReDim dblLocExtBrc(intNofExtBrc)
            ReDim intTypeExtBrc(intNofExtBrc)
            ReDim sngAreaExtBrc(intNofExtBrc)
            For a = 1 To intNofExtBrc
                dblLocExtBrc(a) = CDbl(Me.ExtBrcGrid.get_TextMatrix(a, 1))
                intTypeExtBrc(a) = CShort(Me.ExtBrcGrid.get_TextMatrix(a, 2))
                sngAreaExtBrc(a) = CSng(Me.ExtBrcGrid.get_TextMatrix(a, 3))
            Next
        End If

        intNofTplBrc = intTbrcFrm
        If intNofTplBrc > 0 Then
            ' Top lateral braces export two location arrays, one each for the start and end
            ' columns.
            ReDim dblLoc1TplBrc(intNofTplBrc)
            ReDim dblLoc2TplBrc(intNofTplBrc)
            ReDim intTypeTplBrc(intNofTplBrc)
            ReDim sngAreaTplBrc(intNofTplBrc)
            For a = 1 To intNofTplBrc
                dblLoc1TplBrc(a) = CDbl(Me.TplBrcGrid.get_TextMatrix(a, 1))
                dblLoc2TplBrc(a) = CDbl(Me.TplBrcGrid.get_TextMatrix(a, 2))
                intTypeTplBrc(a) = CShort(Me.TplBrcGrid.get_TextMatrix(a, 3))
                sngAreaTplBrc(a) = CSng(Me.TplBrcGrid.get_TextMatrix(a, 4))
            Next
        End If

        ' Web stiffeners export location as Double and width and thickness as Single.
        intNofWebStf = intWbstFrm
        If intNofWebStf > 0 Then
            ReDim dblLocWebStf(intNofWebStf)
            ReDim sngWidthWebStf(intNofWebStf)
            ReDim sngThWebStf(intNofWebStf)
            For a = 1 To intNofWebStf
                dblLocWebStf(a) = CDbl(Me.WebStfGrid.get_TextMatrix(a, 1))
                sngWidthWebStf(a) = CSng(Me.WebStfGrid.get_TextMatrix(a, 2))
                sngThWebStf(a) = CSng(Me.WebStfGrid.get_TextMatrix(a, 3))
            Next
        End If
        ' Setting OK before closing lets the code that showed this dialog tell a completed save
        ' apart from the Cancel path.
        DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
        DefInstance.Close()
    End Sub
	
	Private Sub cmdCancel02_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel02.Click
		
		' Closes without writing the counts or arrays, so grid edits made since the last save are
		' not exported.
		DefInstance.Close()
		
	End Sub
	
	Private Sub cmdShowExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowExtBrc.Click
		
		' ShowDialog blocks until the viewer closes, and the following Dispose then releases that
		' instance.
		frmShowExtBrc.DefInstance.ShowDialog()
        frmShowExtBrc.DefInstance.Dispose()

	End Sub
	
	Private Sub cmdShowIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowIntBrc.Click
		
        frmShowIntBrc.DefInstance.ShowDialog()
        frmShowIntBrc.DefInstance.Dispose()
    End Sub
	
	Private Sub cmdShowTplBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowTplBrc.Click
		
        frmShowTplBrc.DefInstance.ShowDialog()
        frmShowTplBrc.DefInstance.Dispose()
    End Sub

    Private Sub cmdTypeIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTypeIntBrc.Click
        ' An empty box is ignored silently and the grid keeps its current types.
        If txtTypeIntBrc.Text = vbNullString Then
            Exit Sub
        End If
        ' Text that is not a number, or too large for a type, is refused with a message and the
        ' grid is left unchanged.
        If Not IsNumeric(txtTypeIntBrc.Text) OrElse Math.Abs(CDbl(txtTypeIntBrc.Text)) > Short.MaxValue Then
            MsgBox("Please enter a whole number for the type of the Internal Braces", MsgBoxStyle.Critical, "Invalid Input")
            Exit Sub
        End If

        ' Every internal brace row receives the same type in column 2, replacing whatever was
        ' there.
        For a As Short = 1 To intIbrcFrm
            ' The box text is converted once per row. The CStr(CShort(...)) round trip normalises
            ' entries, so "2.0" is written as "2".
            Me.IntBrcGrid.set_TextMatrix(a, 2, CStr(CShort(txtTypeIntBrc.Text)))
        Next
        ' Hides the overlay edit box, which the EnterCell handler loaded with the cell's previous
        ' text.
        txtText1.Visible = False
        ' Clearing the box means a second click without new input exits at the empty check instead
        ' of rewriting the column.
        txtTypeIntBrc.Text = vbNullString
    End Sub

    Private Sub cmdTypeExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTypeExtBrc.Click
        If txtTypeExtBrc.Text = vbNullString Then
            Exit Sub
        End If
        ' Same checks as the internal brace fill, including the Short range guard that the save
        ' pass applies to external brace types.
        If Not IsNumeric(txtTypeExtBrc.Text) OrElse Math.Abs(CDbl(txtTypeExtBrc.Text)) > Short.MaxValue Then
            MsgBox("Please enter a whole number for the type of the External Braces", MsgBoxStyle.Critical, "Invalid Input")
            Exit Sub
        End If

        For a As Short = 1 To intEbrcFrm
            ' The CStr(CShort(...)) round trip stores the rounded whole number, so "3.0" is
            ' written as "3".
            Me.ExtBrcGrid.set_TextMatrix(a, 2, CStr(CShort(txtTypeExtBrc.Text)))
        Next
        txtText2.Visible = False
        txtTypeExtBrc.Text = vbNullString
    End Sub

    ''' <summary>
    ''' Writes the literal "1" into the type column of every top lateral row. No input box is
    ''' involved, so no check is needed.
    ''' </summary>
    Private Sub cmdAllType1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllType1.Click
        Dim a As Short

        For a = 1 To intTbrcFrm
            Me.TplBrcGrid.set_TextMatrix(a, 3, "1")
        Next
        Me.txtText3.Visible = False
    End Sub

    Private Sub cmdAllType2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllType2.Click
        Dim a As Short

        For a = 1 To intTbrcFrm
            Me.TplBrcGrid.set_TextMatrix(a, 3, "2")
        Next
        Me.txtText3.Visible = False
    End Sub

    ''' <summary>
    ''' The type alternates starting at 1, so five rows get 1, 2, 1, 2, 1.
    ''' </summary>
    Private Sub cmdAlter1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlter1.Click
        Dim a As Short
        Dim intChk As Short

        intChk = 1
        For a = 1 To intTbrcFrm
            Me.TplBrcGrid.set_TextMatrix(a, 3, CStr(intChk))
            ' Toggles between exactly the two values 1 and 2 after each row is written.
            If intChk = 1 Then
                intChk = 2
            Else
                intChk = 1
            End If
        Next
        Me.txtText3.Visible = False
    End Sub

    ''' <summary>
    ''' The mirror of the alternating fill starting at 1: five rows get 2, 1, 2, 1, 2.
    ''' </summary>
    Private Sub cmdAlter2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAlter2.Click
        Dim a As Short
        Dim intChk As Short

        intChk = 2
        For a = 1 To intTbrcFrm
            Me.TplBrcGrid.set_TextMatrix(a, 3, CStr(intChk))
            If intChk = 2 Then
                intChk = 1
            Else
                intChk = 2
            End If
        Next
        Me.txtText3.Visible = False
    End Sub

	Private Sub cmdWidthWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWidthWebStf.Click
        If txtWidthWebStf.Text = vbNullString Then
            Exit Sub
        End If
        ' Only numeric form is checked here. A width of 0 is accepted into the grid and refused
        ' later by the save pass.
        If Not IsNumeric(txtWidthWebStf.Text) Then
            MsgBox("Please enter a real number for the width of the Web Stiffeners", MsgBoxStyle.Critical, "Invalid Input")
            Exit Sub
        End If

        For a As Short = 1 To intWbstFrm
            ' CStr(CSng(...)) normalises the width before writing, so "5.50" is stored as "5.5".
            Me.WebStfGrid.set_TextMatrix(a, 2, CStr(CSng(txtWidthWebStf.Text)))
        Next
        txtText4.Visible = False
        txtWidthWebStf.Text = vbNullString
	End Sub
	
	Private Sub cmdThWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdThWebStf.Click
        If txtThWebStf.Text = vbNullString Then
            Exit Sub
        End If
        ' Thickness gets the same numeric-only check as width, and zero is refused only at save.
        If Not IsNumeric(txtThWebStf.Text) Then
            MsgBox("Please enter a real number for the thickness of the Web Stiffeners", MsgBoxStyle.Critical, "Invalid Input")
            Exit Sub
        End If

        ' Overwrites column 3 of every stiffener row with the normalised Single, so "0.250"
        ' becomes "0.25".
        For a As Short = 1 To intWbstFrm
            Me.WebStfGrid.set_TextMatrix(a, 3, CStr(CSng(txtThWebStf.Text)))
        Next
        txtText4.Visible = False
        txtThWebStf.Text = vbNullString
	End Sub

    ''' <summary>
    ''' Copies the selected cell's text into the overlay box and moves the box over that cell, so
    ''' the box always shows the current cell.
    ''' </summary>
    Private Sub IntBrcGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IntBrcGrid.EnterCell
        txtText1.Text = Me.IntBrcGrid.Text
        PositionTextBox1()
    End Sub

    ''' <summary>
    ''' Same overlay behaviour for the external brace grid, using txtText2 and its own positioning
    ''' routine.
    ''' </summary>
    Private Sub ExtBrcGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExtBrcGrid.EnterCell
        txtText2.Text = Me.ExtBrcGrid.Text
        PositionTextBox2()
    End Sub
    Private Sub txtText1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtText1.KeyDown
        ' When MoveGridCell reports that the selection moved, the EnterCell handler is called
        ' directly to reload and reposition the box for the new cell. When it returns False,
        ' nothing changes.
        If MoveGridCell(IntBrcGrid, eventArgs.KeyCode) Then
            IntBrcGrid_EnterCell(IntBrcGrid, New System.EventArgs())
        End If
    End Sub

    Private Sub txtText2_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtText2.KeyDown
        ' Same key handling for the external grid, so arrow-style navigation keeps txtText2
        ' aligned with the selected cell.
        If MoveGridCell(ExtBrcGrid, eventArgs.KeyCode) Then
            ExtBrcGrid_EnterCell(ExtBrcGrid, New System.EventArgs())
        End If
    End Sub
End Class

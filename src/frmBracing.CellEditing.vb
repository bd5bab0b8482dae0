' Lets the user edit four grids through floating text boxes, each paired with one grid: txtText1
' with IntBrcGrid, txtText2 with ExtBrcGrid, txtText3 with TplBrcGrid and txtText4 with
' WebStfGrid. Entering a cell copies its text into the paired box and lays the box over that cell.
' Typing in the box writes straight back to the current cell, and scrolling a grid hides its box.
' Keystrokes in the boxes and in the form's single-value fields are filtered through InputInteger
' or InputReal, where a zero result means the key is dropped. The shared IsInitializing flag must
' be True while the boxes are filled during setup, or those fills are copied into grid cells.
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmBracing
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Loads the current cell's text into txtText3 before moving the box, so the box shows that
	''' cell's value when it appears. Setting Text raises txtText3_TextChanged, which writes the
	''' same text back to the same cell, so the cell is left unchanged.
	''' </summary>
	Private Sub TplBrcGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TplBrcGrid.EnterCell
		txtText3.Text = TplBrcGrid.Text
		PositionTextBox3()
	End Sub
	
	
	''' <summary>
	''' Same load-then-position flow as the TplBrcGrid handler, for WebStfGrid and txtText4.
	''' </summary>
	Private Sub WebStfGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WebStfGrid.EnterCell
		txtText4.Text = WebStfGrid.Text
		PositionTextBox4()
	End Sub
	
	
	''' <summary>
	''' The box's position was worked out for the cell layout before the scroll, so after scrolling
	''' it would float over a different cell; hiding it stops edits that seem to target the wrong
	''' cell. PositionTextBox1 is what makes it visible again.
	''' </summary>
	Private Sub IntBrcGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IntBrcGrid.Scroll
		txtText1.Visible = False
		
	End Sub
	
	
	''' <summary>
	''' Same hiding rule as IntBrcGrid, for txtText2.
	''' </summary>
	Private Sub ExtBrcGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExtBrcGrid.Scroll
		txtText2.Visible = False
	End Sub
	
	
	Private Sub TplBrcGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TplBrcGrid.Scroll
		txtText3.Visible = False
	End Sub
	
	
	Private Sub WebStfGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles WebStfGrid.Scroll
		txtText4.Visible = False
	End Sub
	
	''' <summary>
	''' Asc turns the typed character into its code. Only whether InputInteger returns zero matters:
	''' zero sets Handled so the character never reaches the box, and any other value is not copied
	''' back into KeyChar, so the original character is kept. Each KeyPress handler below repeats
	''' this pattern and differs only in whether InputInteger or InputReal decides.
	''' </summary>
	Private Sub txtAddIntBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddIntBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAddExtBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddExtBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAddTplBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddTplBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAddWebStf_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddWebStf.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTypeIntBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeIntBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtTypeExtBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTypeExtBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Unlike its neighbours, this takes the key code by reference and hands the InputInteger
	''' result back through it instead of setting Handled; it has no Handles clause, so it runs only
	''' when called with a code.
	''' </summary>
	Private Sub txtTypeTplBrc_KeyPress(ByRef KeyAscii As Short)
		KeyAscii = InputInteger(KeyAscii)
	End Sub
	
	''' <summary>
	''' InputReal decides here, as it does for the Area, Th, L1 and L2 fields below; the Add, Type,
	''' Num and Rem fields all use InputInteger.
	''' </summary>
	Private Sub txtWidthWebStf_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthWebStf.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAreaIntBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAreaIntBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAreaExtBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAreaExtBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtAreaTplBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAreaTplBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtThWebStf_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtThWebStf.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Each Num field filters through InputInteger, while its L1 and L2 partners filter through
	''' InputReal.
	''' </summary>
	Private Sub txtEsIntBrcNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsIntBrcNum.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsIntBrcL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsIntBrcL1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsIntBrcL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsIntBrcL2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsExtBrcNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsExtBrcNum.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsExtBrcL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsExtBrcL1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsExtBrcL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsExtBrcL2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsTplBrcNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsTplBrcNum.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsTplBrcL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsTplBrcL1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsTplBrcL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsTplBrcL2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtEsWebStfNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsWebStfNum.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	
	Private Sub txtEsWebStfL1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsWebStfL1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtEsWebStfL2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEsWebStfL2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' The Rem fields for all four grids filter through InputInteger.
	''' </summary>
	Private Sub txtRemIntBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemIntBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRemExtBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemExtBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRemTplBrc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemTplBrc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtRemWebStf_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemWebStf.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub txtText1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText1.TextChanged
		' Write-back is skipped while IsInitializing is True, so filling the box during
		' setup does not touch the grid.
		If IsInitializing = True Then Exit Sub
		' Row 0 and column 0 are never written, so the first row and first column keep their
		' contents whatever is typed into the box.
		If (IntBrcGrid.Row = 0) Or (IntBrcGrid.Col = 0) Then Exit Sub
		' Runs on every change rather than on leaving the box, so the current cell follows the box
		' after each keystroke; there is no separate commit or cancel step. The write goes to
		' whichever cell is current at that moment.
		IntBrcGrid.Text = txtText1.Text
	End Sub
	
	''' <summary>
	''' Same guards and write-back as txtText1, for ExtBrcGrid.
	''' </summary>
	Private Sub txtText2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText2.TextChanged
		If IsInitializing = True Then Exit Sub
		If (ExtBrcGrid.Row = 0) Or (ExtBrcGrid.Col = 0) Then Exit Sub
		ExtBrcGrid.Text = txtText2.Text
	End Sub
	
	Private Sub txtText3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText3.TextChanged
		If IsInitializing = True Then Exit Sub
		If (TplBrcGrid.Row = 0) Or (TplBrcGrid.Col = 0) Then Exit Sub
		TplBrcGrid.Text = txtText3.Text
	End Sub
	
	Private Sub txtText4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText4.TextChanged
		If IsInitializing = True Then Exit Sub
		If (WebStfGrid.Row = 0) Or (WebStfGrid.Col = 0) Then Exit Sub
		WebStfGrid.Text = txtText4.Text
	End Sub
	
	''' <summary>
	''' The filter depends on the grid's current column: columns 1 and 3 use InputReal, column 2
	''' uses InputInteger. Any other column, including 0, leaves KeyAscii as the raw character code,
	''' which is non-zero for every key but the null character, so the key is accepted unfiltered.
	''' </summary>
	Private Sub txtText1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If IntBrcGrid.Col = 1 Then KeyAscii = InputReal(KeyAscii)
		If IntBrcGrid.Col = 2 Then KeyAscii = InputInteger(KeyAscii)
		If IntBrcGrid.Col = 3 Then KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub txtText2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText2.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If ExtBrcGrid.Col = 1 Then KeyAscii = InputReal(KeyAscii)
		If ExtBrcGrid.Col = 2 Then KeyAscii = InputInteger(KeyAscii)
		If ExtBrcGrid.Col = 3 Then KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' TplBrcGrid has four filtered columns: 1, 2 and 4 use InputReal and 3 uses InputInteger. For
	''' example, with Col = 3 a key that InputInteger turns into 0 is dropped, even if InputReal
	''' would have let it through.
	''' </summary>
	Private Sub txtText3_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText3.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If TplBrcGrid.Col = 1 Then KeyAscii = InputReal(KeyAscii)
		If TplBrcGrid.Col = 2 Then KeyAscii = InputReal(KeyAscii)
		If TplBrcGrid.Col = 3 Then KeyAscii = InputInteger(KeyAscii)
		If TplBrcGrid.Col = 4 Then KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' WebStfGrid applies InputReal to columns 1 to 3 and has no integer column.
	''' </summary>
	Private Sub txtText4_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText4.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If WebStfGrid.Col = 1 Then KeyAscii = InputReal(KeyAscii)
		If WebStfGrid.Col = 2 Then KeyAscii = InputReal(KeyAscii)
		If WebStfGrid.Col = 3 Then KeyAscii = InputReal(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' CellLeft and CellTop are in twips and measured from the grid, while the grid's Left and Top
	''' are pixels on the form. The grid offset is therefore converted to twips, added, and the sum
	''' converted back to pixels. At 96 DPI, where a pixel is 15 twips, a grid at Left 10 px (150
	''' twips) with CellLeft 300 twips puts the box at 450 twips, which is 30 px. Width and height
	''' need only the single conversion.
	''' </summary>
	Private Sub PositionTextBox1()
		txtText1.Left = VB6.TwipsToPixelsX(IntBrcGrid.CellLeft + VB6.PixelsToTwipsX(IntBrcGrid.Left))
		txtText1.Top = VB6.TwipsToPixelsY(IntBrcGrid.CellTop + VB6.PixelsToTwipsY(IntBrcGrid.Top))
		txtText1.Width = VB6.TwipsToPixelsX(IntBrcGrid.CellWidth)
		txtText1.Height = VB6.TwipsToPixelsY(IntBrcGrid.CellHeight)
		' Visible is set before Focus because a hidden control cannot take focus; focusing the box
		' sends further typing to it instead of to the grid.
		txtText1.Visible = True
		txtText1.Focus()
	End Sub
	
	''' <summary>
	''' Same placement as PositionTextBox1, for ExtBrcGrid and txtText2.
	''' </summary>
	Private Sub PositionTextBox2()
		txtText2.Left = VB6.TwipsToPixelsX(ExtBrcGrid.CellLeft + VB6.PixelsToTwipsX(ExtBrcGrid.Left))
		txtText2.Top = VB6.TwipsToPixelsY(ExtBrcGrid.CellTop + VB6.PixelsToTwipsY(ExtBrcGrid.Top))
		txtText2.Width = VB6.TwipsToPixelsX(ExtBrcGrid.CellWidth)
		txtText2.Height = VB6.TwipsToPixelsY(ExtBrcGrid.CellHeight)
		txtText2.Visible = True
		txtText2.Focus()
	End Sub
	
	''' <summary>
	''' Same placement, for TplBrcGrid and txtText3; called from TplBrcGrid_EnterCell.
	''' </summary>
	Private Sub PositionTextBox3()
		txtText3.Left = VB6.TwipsToPixelsX(TplBrcGrid.CellLeft + VB6.PixelsToTwipsX(TplBrcGrid.Left))
		txtText3.Top = VB6.TwipsToPixelsY(TplBrcGrid.CellTop + VB6.PixelsToTwipsY(TplBrcGrid.Top))
		txtText3.Width = VB6.TwipsToPixelsX(TplBrcGrid.CellWidth)
		txtText3.Height = VB6.TwipsToPixelsY(TplBrcGrid.CellHeight)
		txtText3.Visible = True
		txtText3.Focus()
	End Sub
	
	
	Private Sub PositionTextBox4()
		txtText4.Left = VB6.TwipsToPixelsX(WebStfGrid.CellLeft + VB6.PixelsToTwipsX(WebStfGrid.Left))
		txtText4.Top = VB6.TwipsToPixelsY(WebStfGrid.CellTop + VB6.PixelsToTwipsY(WebStfGrid.Top))
		txtText4.Width = VB6.TwipsToPixelsX(WebStfGrid.CellWidth)
		txtText4.Height = VB6.TwipsToPixelsY(WebStfGrid.CellHeight)
		txtText4.Visible = True
		txtText4.Focus()
	End Sub
	''' <summary>
	''' MoveGridCell receives the grid and the pressed key, and a True result is taken to mean the
	''' current cell changed. EnterCell is then called directly, with the grid as sender and empty
	''' arguments that the handler ignores, to load the new cell's text and move the box over it. A
	''' False result leaves the box where it is.
	''' </summary>
	Private Sub txtText3_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtText3.KeyDown
		If MoveGridCell(TplBrcGrid, eventArgs.KeyCode) Then
			TplBrcGrid_EnterCell(TplBrcGrid, New System.EventArgs())
		End If
	End Sub

	''' <summary>
	''' Same key-driven move for WebStfGrid; in this file only txtText3 and txtText4 handle KeyDown.
	''' </summary>
	Private Sub txtText4_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtText4.KeyDown
		If MoveGridCell(WebStfGrid, eventArgs.KeyCode) Then
			WebStfGrid_EnterCell(WebStfGrid, New System.EventArgs())
		End If
	End Sub
End Class

Option Strict Off
Option Explicit On
Partial Friend Class frmBracing
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdMatchIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMatchIntBrc.Click
		'This call back assigns the internal braces positions to the web
		'stiffeners positions and plugs them into the web stiffener grid.

		Dim intRow As Short

		' With no internal braces, the stiffener list is left unchanged rather than cleared.
		If intIbrcFrm = 0 Then Exit Sub
		intWbstFrm = intIbrcFrm
		' The extra row is header row 0. Stiffener i takes row i: its number goes in column 0 and
		' the brace position in column 1.
		WebStfGrid.Rows = intWbstFrm + 1
		WebStfGrid.FixedRows = 1
		For intRow = 1 To intWbstFrm
			WebStfGrid.set_TextMatrix(intRow, 0, CStr(intRow))
			WebStfGrid.set_TextMatrix(intRow, 1, IntBrcGrid.get_TextMatrix(intRow, 1))
		Next 
	
	End Sub
	
	Private Sub cmdRemAllIntBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemAllIntBrc.Click
		'   Removes internal braces from the internal brace grid.

		Dim intRow As Short

		If intIbrcFrm > 0 Then
			txtText1.Visible = False
			IntBrcGrid.FixedRows = 0
			For intRow = 1 To intIbrcFrm
				' Each removal shifts the next brace up into row 1, so removing row 1 count times
				' empties the list and leaves only header row 0.
				IntBrcGrid.RemoveItem(1)
			Next 
			intIbrcFrm = 0
		End If

	End Sub
	
	Private Sub cmdRemAllExtBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemAllExtBrc.Click
		'   Removes external braces from the external brace grid.

		Dim intRow As Short

		If intEbrcFrm > 0 Then
			txtText2.Visible = False
			ExtBrcGrid.FixedRows = 0
			For intRow = 1 To intEbrcFrm
				ExtBrcGrid.RemoveItem(1)
			Next 
			intEbrcFrm = 0
		End If
	
	End Sub
	
	Private Sub cmdRemAllTplBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemAllTplBrc.Click
		'   Removes top lateral braces from the top lateral braces grid.

		Dim intRow As Short
	
		If intTbrcFrm > 0 Then
			txtText3.Visible = False
			TplBrcGrid.FixedRows = 0
			For intRow = 1 To intTbrcFrm
				TplBrcGrid.RemoveItem(1)
			Next 
			intTbrcFrm = 0
		End If

	End Sub
	
	Private Sub cmdRemAllWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemAllWebStf.Click
		'Removes web stiffeners from the web stiffeners grid.

		Dim intRow As Short

		If intWbstFrm > 0 Then
			txtText4.Visible = False
			WebStfGrid.FixedRows = 0
			For intRow = 1 To intWbstFrm
				WebStfGrid.RemoveItem(1)
			Next 
			intWbstFrm = 0
		End If

	End Sub
	
	Private Sub cmdremIntBrace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdremIntBrace.Click
		'   Remove internal brace at brace # as entered in txtRemIntBrc
		'   by the user.  Count of braces and correction of brace
		'attribute numbers removes brace

		Dim intRow As Short
		Dim intRem As Short

		If txtRemIntBrc.Text = vbNullString Then Exit Sub
		' Only whole numbers from 1 to the current brace count are accepted. Anything else, text or a
		' number too large for a Short included, just clears the entry box.
		If Short.TryParse(txtRemIntBrc.Text, intRem) AndAlso intRem <= intIbrcFrm And intRem > 0 Then
			txtText1.Visible = False
			' FixedRows is dropped to 0 before RemoveItem so that even the last remaining data row
			' can be removed. Row 0 is still the header row.
			IntBrcGrid.FixedRows = 0
			IntBrcGrid.RemoveItem(intRem)
			' Rows after the removed one shift up by one, so only their numbers in column 0 need
			' rewriting. For example, with 5 braces and brace 2 removed, old rows 3 to 5 become
			' rows 2 to 4 and are relabelled 2, 3 and 4.
			For intRow = intRem To intIbrcFrm - 1
				IntBrcGrid.set_TextMatrix(intRow, 0, CStr(intRow))
			Next 
			intIbrcFrm = intIbrcFrm - 1
			' The header is made fixed again only while at least one brace row remains below it.
			If intIbrcFrm <> 0 Then IntBrcGrid.FixedRows = 1
		End If
		txtRemIntBrc.Text = vbNullString

	End Sub
	
	Private Sub cmdRemExtBrace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemExtBrace.Click
		'   Remove external brace at brace # as entered in txtRemExtBrc
		'   by the user.  Count of braces and correction of brace
		'attribute numbers removes brace

		Dim intRow As Short
		Dim intRem As Short

		If txtRemExtBrc.Text = vbNullString Then Exit Sub
		If Short.TryParse(txtRemExtBrc.Text, intRem) AndAlso intRem <= intEbrcFrm And intRem > 0 Then
			txtText2.Visible = False
			ExtBrcGrid.FixedRows = 0
			ExtBrcGrid.RemoveItem(intRem)
			For intRow = intRem To intEbrcFrm - 1
				ExtBrcGrid.set_TextMatrix(intRow, 0, CStr(intRow))
			Next 
			intEbrcFrm = intEbrcFrm - 1
			If intEbrcFrm <> 0 Then ExtBrcGrid.FixedRows = 1
		End If
		txtRemExtBrc.Text = vbNullString

	End Sub
	
	Private Sub cmdRemTplBrace_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemTplBrace.Click
		'   Remove top lateral brace at brace # as entered in txtRemTplBrc
		'   by the user.  Count of braces and correction of brace
		'attribute numbers removes brace

		Dim intRow As Short
		Dim intRem As Short

		If txtRemTplBrc.Text = vbNullString Then Exit Sub
		If Short.TryParse(txtRemTplBrc.Text, intRem) AndAlso intRem <= intTbrcFrm And intRem > 0 Then
			txtText3.Visible = False
			TplBrcGrid.FixedRows = 0
			TplBrcGrid.RemoveItem(intRem)
			For intRow = intRem To intTbrcFrm - 1
				TplBrcGrid.set_TextMatrix(intRow, 0, CStr(intRow))
			Next 
			intTbrcFrm = intTbrcFrm - 1
			If intTbrcFrm <> 0 Then TplBrcGrid.FixedRows = 1
		End If
		txtRemTplBrc.Text = vbNullString

	End Sub
	
	Private Sub cmdremWebStf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdremWebStf.Click
		'   Remove web stiffener at brace # as entered in txtRemWebStf
		'   by the user.  Count of web stiffeners and correction of brace
		'attribute numbers removes web stiffener

		Dim intRow As Short
		Dim intRem As Short

		If txtRemWebStf.Text = vbNullString Then Exit Sub
		If Short.TryParse(txtRemWebStf.Text, intRem) AndAlso intRem <= intWbstFrm And intRem > 0 Then
			txtText4.Visible = False
			WebStfGrid.FixedRows = 0
			WebStfGrid.RemoveItem(intRem)
			For intRow = intRem To intWbstFrm - 1
				WebStfGrid.set_TextMatrix(intRow, 0, CStr(intRow))
			Next 
			intWbstFrm = intWbstFrm - 1
			If intWbstFrm <> 0 Then WebStfGrid.FixedRows = 1
		End If
		txtRemWebStf.Text = vbNullString

	End Sub

End Class

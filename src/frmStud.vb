' Edits a table of stud spacing segments kept in shared arrays dblLenStdSpc, intSpcStdSpc and
' intNofStdFlg, whose count is intNofStdSpc. On load it copies them into StudGrid, one row per
' segment after a header row, with a fixed first column holding the row number. A single text box
' is laid over the current cell for typing; entering a cell, key navigation and scrolling move or
' hide it. The add and remove buttons change the working row count in intStudFrm. Save checks
' every row and checks that the lengths sum to dblLgbr, and only then rewrites the shared arrays
' and closes with OK.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Friend Class frmStud
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' While the DefInstance getter is building the form, m_InitializingDefInstance is set, so
		' the new form registers itself as the default. Otherwise the first instance of the
		' startup form becomes the default.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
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
		' The KeyDown handler is attached here instead of with Handles, and it routes navigation
		' keys to MoveGridCell.
		AddHandler txtText1.KeyDown, AddressOf txtText1_KeyDown
	End Sub
#End Region
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmStud
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmStud
		Get
			' A disposed form is replaced, so after Close the next access builds a fresh form that
			' loads the shared arrays again.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmStud()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmStud)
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
	''' Number of data rows currently in the grid. It differs from intNofStdSpc until a successful
	''' save copies it back.
	''' </summary>
	Private intStudFrm As Short
	
	Private Sub frmStud_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intStudNo As Short
		
		
		txtText1.Visible = False
		' The font is matched so text in the overlay box looks the same as the cell under it.
		txtText1.Font = StudGrid.Font
		
		StudGrid.Cols = 4
		StudGrid.FixedCols = 1
		
		
		intStudFrm = intNofStdSpc
		If intNofStdSpc > 0 Then
			' Row 0 is the header, so the data rows 1..n line up with the 1-based shared arrays.
			StudGrid.Rows = intNofStdSpc + 1
			StudGrid.FixedRows = 1
			
			For intStudNo = 1 To intNofStdSpc
				StudGrid.set_TextMatrix(intStudNo, 0, VB6.Format(intStudNo))
				StudGrid.set_TextMatrix(intStudNo, 1, VB6.Format(dblLenStdSpc(intStudNo)))
				StudGrid.set_TextMatrix(intStudNo, 2, VB6.Format(intSpcStdSpc(intStudNo)))
				StudGrid.set_TextMatrix(intStudNo, 3, VB6.Format(intNofStdFlg(intStudNo)))
			Next intStudNo
		End If
		
		StudGrid.set_TextMatrix(0, 1, "Length (ft)")
		StudGrid.set_TextMatrix(0, 2, "Spacing (in)")
		StudGrid.set_TextMatrix(0, 3, "No per Flange")
		StudGrid.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		StudGrid.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		StudGrid.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		StudGrid.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		StudGrid.set_ColWidth(3, 1095)
		Me.Show()
		
		' With no stored segments, the grid is cut to the header alone and one blank row numbered
		' 1 is appended. intStudFrm becomes 1, so save will demand that this row be filled.
		If intNofStdSpc = 0 Then
			StudGrid.Rows = 1
			StudGrid.FixedRows = 0
			StudGrid.AddItem(1 & vbTab & (Nothing) & vbTab & (Nothing) & vbTab & (Nothing))
			StudGrid.FixedRows = 1
			intStudFrm = 1
		End If

		' Selects the first length cell so the editor box opens there.
		StudGrid.Col = 1
        StudGrid.Row = 1
		txtText1.Text = StudGrid.Text
		
		Call PositionTextBox1()
		
	End Sub
	
	Private Sub frmStud_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
	End Sub
	
	Private Sub cmdAddStdSpc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddStdSpc.Click
		Dim intStudNo As Short
		If txtAddStdSpc.Text = vbNullString Then Exit Sub
		
		' Appends blank rows numbered after the existing ones. For example, with 3 rows and "2"
		' entered, rows 4 and 5 are added.
		For intStudNo = intStudFrm + 1 To intStudFrm + CShort(txtAddStdSpc.Text)
			StudGrid.AddItem(intStudNo & vbTab & Nothing & vbTab & Nothing & vbTab & Nothing)
			StudGrid.FixedCols = 1
			StudGrid.FixedRows = 1
		Next intStudNo
		intStudFrm = intStudFrm + CShort(txtAddStdSpc.Text)
		txtAddStdSpc.Text = vbNullString
	End Sub
	
	Private Sub cmdRemStdSpc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemStdSpc.Click
		Dim intStudNo As Short
		
		If txtRemStdSpc.Text = vbNullString Then Exit Sub
		
		' Only row numbers 1..intStudFrm are acted on. A zero or a larger number is ignored, but
		' the box is still cleared.
		If CShort(txtRemStdSpc.Text) <= intStudFrm And CShort(txtRemStdSpc.Text) > 0 Then
			' The editor is hidden because the cell it covers may be the one removed.
			txtText1.Visible = False

            ' FixedRows is dropped before the removal and restored only while data rows remain.
            StudGrid.FixedRows = 0
			
			StudGrid.RemoveItem(CShort(txtRemStdSpc.Text))
			
			' Renumbers the rows that shifted up. With 5 rows and row 2 removed, old rows 3 to 5
			' become rows 2 to 4 and are relabelled; the loop ends at 4 because the decrement
			' comes after it.
			For intStudNo = CShort(txtRemStdSpc.Text) To intStudFrm - 1
				StudGrid.set_TextMatrix(intStudNo, 0, VB6.Format(intStudNo))
			Next intStudNo
			intStudFrm = intStudFrm - 1
            If intStudFrm <> 0 Then StudGrid.FixedRows = 1
		End If
		txtRemStdSpc.Text = vbNullString
	End Sub
	
	Private Sub cmdSaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveData.Click
		Dim intStudNo As Short
		Dim dblTotLen As Double
		Dim strError As String
		
		'verify data is input of valid form

		For intStudNo = 1 To intStudFrm
			' Each column is checked in its own pass, so every row's length is checked before any
			' spacing, and the first gap found stops the save.
			If StudGrid.get_TextMatrix(intStudNo, 1) = vbNullString Then
				strError = "Missing length entry for Stud Property " & VB6.Format(intStudNo)
				MsgBox(strError, MsgBoxStyle.Critical, "Missing Input")
				Exit Sub
			End If
		Next intStudNo
		
		
		For intStudNo = 1 To intStudFrm
			If StudGrid.get_TextMatrix(intStudNo, 2) = vbNullString Then
				strError = "Missing spacing entry for Stud Property " & VB6.Format(intStudNo)
				MsgBox(strError, MsgBoxStyle.Critical, "Missing Input")
				Exit Sub
			End If
		Next intStudNo
		
		
		For intStudNo = 1 To intStudFrm
			If StudGrid.get_TextMatrix(intStudNo, 3) = vbNullString Then
				strError = "Missing stud per flange entry for Stud Property " & VB6.Format(intStudNo)
				MsgBox(strError, MsgBoxStyle.Critical, "Missing Input")
				Exit Sub
			End If
		Next intStudNo
		
		For intStudNo = 1 To intStudFrm
			' Only the length column is tested as a number here. The spacing and count columns
			' rely on the InputInteger key filter before CShort converts them below.
			If IsNumeric(StudGrid.get_TextMatrix(intStudNo, 1)) = False Then
				strError = "Please enter a real number for the length of Stud Property " & VB6.Format(intStudNo)
				MsgBox(strError, MsgBoxStyle.Critical, "Invalid Input")
				Exit Sub
			End If
		Next intStudNo
		
		dblTotLen = 0
		
		For intStudNo = 1 To intStudFrm
			dblTotLen = dblTotLen + CDbl(StudGrid.get_TextMatrix(intStudNo, 1))
		Next intStudNo
		' Allows 0.1 ft of difference. With dblLgbr = 100, a total of 99.95 passes and 100.2 is
		' rejected.
		If dblTotLen < dblLgbr - 0.1 Or dblTotLen > dblLgbr + 0.1 Then
			strError = "The sum of the length entries is not equal to the bridge length"
			MsgBox(strError, MsgBoxStyle.Critical, "Invalid Input")
			Exit Sub
		End If
		
		intNofStdSpc = intStudFrm
		If intNofStdSpc > 0 Then
			' ReDim without Preserve drops the old values. Each array gets intNofStdSpc + 1 slots,
			' and index 0 is left unused.
			ReDim dblLenStdSpc(intNofStdSpc)
			ReDim intSpcStdSpc(intNofStdSpc)
			ReDim intNofStdFlg(intNofStdSpc)
			For intStudNo = 1 To intNofStdSpc
				dblLenStdSpc(intStudNo) = CDbl(StudGrid.get_TextMatrix(intStudNo, 1))
			Next intStudNo
			For intStudNo = 1 To intNofStdSpc
				intSpcStdSpc(intStudNo) = CShort(StudGrid.get_TextMatrix(intStudNo, 2))
			Next intStudNo
			For intStudNo = 1 To intNofStdSpc
				intNofStdFlg(intStudNo) = CShort(StudGrid.get_TextMatrix(intStudNo, 3))
			Next intStudNo
		End If
		' Closing goes through DefInstance, so the form is expected to be the default instance.
		frmStud.DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
		frmStud.DefInstance.Close()
	End Sub
	
	Private Sub cmdCancel06_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel06.Click
		' Cancel closes without writing the shared arrays, so grid edits are discarded.
		frmStud.DefInstance.Close()
	End Sub
	
	
	Private Sub PositionTextBox1()
		'This routine positions and sizes the edit
		'text box and makes it visible.  After the
		'box is properly set up, then we give it
		'the focus so user can type directly into it.
		
		txtText1.Left = VB6.TwipsToPixelsX(StudGrid.CellLeft + VB6.PixelsToTwipsX((StudGrid.Left)))
		' CellLeft and CellTop are in twips relative to the grid, so the grid's pixel position is
		' turned into twips, added to them, and the sum turned back into pixels.
		txtText1.Top = VB6.TwipsToPixelsY(StudGrid.CellTop + VB6.PixelsToTwipsY((StudGrid.Top)))
		txtText1.Width = VB6.TwipsToPixelsX(StudGrid.CellWidth)
		txtText1.Height = VB6.TwipsToPixelsY(StudGrid.CellHeight)
		
		txtText1.Visible = True
		txtText1.Focus()
	End Sub
	
	Private Sub txtText1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText1.TextChanged
		'This routine handles any changes in the text
		'for each cell of the grid. This code updates
		'the text of the current cell.
		
		If IsInitializing = True Then Exit Sub
		' The header row and the number column are never overwritten from the box.
		If StudGrid.Row = 0 Or StudGrid.Col = 0 Then Exit Sub
		StudGrid.Text = txtText1.Text
	End Sub
	
	Private Sub txtText1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Lengths pass through InputReal; spacing and count pass through InputInteger. A filter
		' result of 0 marks the key as handled, so the key is dropped.
		If StudGrid.Col = 1 Then KeyAscii = InputReal(KeyAscii)
		If StudGrid.Col = 2 Then KeyAscii = InputInteger(KeyAscii)
		If StudGrid.Col = 3 Then KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub StudGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StudGrid.EnterCell
		
		'This routine is invoked when the user enters
		'a cell in the grid.  We set the text box
		'to the text in the cell and then position it
		'on top of the current cell.  "PositionTextBox1"
		'also causes the textbox to get the focus so
		'user can type directly into the textbox.
		
		txtText1.Text = StudGrid.Text
		Call PositionTextBox1()
	End Sub

    ''' <summary>
    ''' The box is tied to the cell's old screen position, so it is hidden on scroll and shown again
    ''' on the next cell entry.
    ''' </summary>
    Private Sub StudGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StudGrid.Scroll
        txtText1.Visible = False
    End Sub

    Private Sub txtAddStdSpc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddStdSpc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' The add and remove counts accept only keys that InputInteger lets through.
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	
	Private Sub txtRemStdSpc_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemStdSpc.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		KeyAscii = InputInteger(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True
	End Sub
	Private Sub txtText1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		' When MoveGridCell reports a move, EnterCell is called by hand to reload and reposition
		' the box.
		If MoveGridCell(StudGrid, eventArgs.KeyCode) Then
			StudGrid_EnterCell(StudGrid, New System.EventArgs())
		End If
	End Sub
End Class

' Edits the list of bridge support locations in a two-column grid: a number column and a location
' column in feet, with a floating text box laid over the current cell as the editor. On load it
' copies the shared intNofSupport and dblLocSupport into the grid and keeps its own working count,
' intSupportFrm, which the add and remove buttons change. Typing in the text box writes into the
' current grid cell at once. Save checks every row and only then writes the count and locations
' back to the shared values, so Cancel leaves them unchanged.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSupport
	Inherits System.Windows.Forms.Form
	
	' Compute support forces
	' frmSupport.vb, form for input support locations
	
	Private intSupportFrm As Short

    ''' <summary>
    ''' Sets the shared default instance when DefInstance is creating this form, or when this form's
    ''' type declares the program's entry point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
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
    End Sub
	
    Private Sub frmSupport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtText1.Visible = False
        txtText1.Font = SupportGrid.Font

        SupportGrid.Cols = 2
        SupportGrid.FixedCols = 1

        ' Working count; the shared intNofSupport is only changed by a successful save.
        intSupportFrm = intNofSupport

        If intNofSupport > 0 Then

            SupportGrid.Rows = intNofSupport + 1
            SupportGrid.FixedRows = 1
            For I As Short = 1 To intNofSupport
                SupportGrid.TextMatrix(I, 0) = CStr(I)
                SupportGrid.TextMatrix(I, 1) = CStr(dblLocSupport(I))
            Next I
        End If
        SupportGrid.TextMatrix(0, 0) = "Support No."
        SupportGrid.TextMatrix(0, 1) = "Location (ft)"
        SupportGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        'to center numbers
        SupportGrid.ColAlignment(1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        Me.Show()
        ' With no stored supports the grid starts with just the header row, FixedRows is cleared
        ' while no data row exists, then two blank rows numbered 1 and 2 are added and the working
        ' count becomes 2.
        If intNofSupport = 0 Then
            SupportGrid.Rows = 1
            SupportGrid.FixedRows = 0
            intSupportFrm = 2
            For I As Short = 1 To 2
                SupportGrid.AddItem(CStr(I) & vbTab & vbNullString)
                SupportGrid.FixedCols = 1
                SupportGrid.FixedRows = 1
            Next I
        End If
        ' Starts editing at support 1's location cell, so the text box opens over that cell.
        SupportGrid.Col = 1 : SupportGrid.Row = 1
        txtText1.Text = SupportGrid.Text
        PositionTextBox1()
    End Sub

	Private Sub frmSupport_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
	End Sub
	
	Private Sub cmdAddSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddSupport.Click
        If txtAddSupport.Text = vbNullString Then
            Exit Sub
        End If
        ' New rows continue the numbering: with 3 supports and an entry of 2, rows 4 and 5 are
        ' added and the count becomes 5.
        For I As Short = (intSupportFrm + 1) To (intSupportFrm + CShort(txtAddSupport.Text))
            SupportGrid.AddItem(CStr(I) & vbTab & vbNullString)
            SupportGrid.FixedCols = 1
            SupportGrid.FixedRows = 1
        Next I
        intSupportFrm = intSupportFrm + CShort(txtAddSupport.Text)
        txtAddSupport.Text = vbNullString
    End Sub
	
	Private Sub cmdRemSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemSupport.Click
        If txtRemSupport.Text = vbNullString Then
            Exit Sub
        End If
        ' Only support numbers from 1 to the current count are removed; other entries are ignored,
        ' and the box is cleared either way.
        If CShort(txtRemSupport.Text) <= intSupportFrm And CShort(txtRemSupport.Text) > 0 Then
            txtText1.Visible = False
            SupportGrid.FixedRows = 0
            ' The support number doubles as the grid row index because row 0 is the header.
            SupportGrid.RemoveItem(CShort(txtRemSupport.Text))
            ' Renumbers the rows that moved up: removing support 2 of 4 relabels the old rows 3
            ' and 4 as 2 and 3.
            For I As Short = CShort(txtRemSupport.Text) To intSupportFrm - 1
                SupportGrid.TextMatrix(I, 0) = CStr(I)
            Next I
            intSupportFrm = intSupportFrm - 1
            ' The header is made fixed again only while at least one support row remains.
            If intSupportFrm <> 0 Then
                SupportGrid.FixedRows = 1
            End If
        End If
        txtRemSupport.Text = vbNullString
    End Sub
	
	Private Sub cmdSaveData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveData.Click
		Dim strError As String
		
		' All blank entries are checked before any range check, and the first failure stops the
		' save without touching the shared data.
		For I As Short = 1 To intSupportFrm
			If SupportGrid.TextMatrix(I, 1) = vbNullString Then
				strError = "Missing location entry for Support " & CStr(I)
				MsgBox(strError, MsgBoxStyle.Critical, "Missing Input")
				Exit Sub
			End If
		Next I
		
		For I As Short = 1 To intSupportFrm
			' A location beyond the bridge length dblLgbr is rejected; with a length of 100, an
			' entry of 120 fails.
			If CDbl(SupportGrid.TextMatrix(I, 1)) > dblLgbr Then
				strError = "The location entry for Support " & CStr(I) & " is greater than the bridge length"
				MsgBox(strError, MsgBoxStyle.Critical, "Invalid Input")
				Exit Sub
			End If
		Next I
		
		intNofSupport = intSupportFrm
		If intSupportFrm > 0 Then
			' The array is resized to the new count and filled from index 1; index 0 is not set.
			ReDim dblLocSupport(intNofSupport)
			For I As Short = 1 To intNofSupport
				dblLocSupport(I) = CDbl(SupportGrid.TextMatrix(I, 1))
			Next I
		End If
		' Closes the default instance with an OK result so the caller can tell a save from a
		' cancel.
		DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
		DefInstance.Close()
	End Sub
	
	Private Sub cmdCancel05_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel05.Click
		DefInstance.Close()
	End Sub
	
	
	Private Sub PositionTextBox1()
		
		'Purpose: To position textbox properly in flexgrid cell.
		'Inputs.: Currently selected flexgrid cell.
		'Returns: Nothing.
		
        txtText1.Left = VB6.TwipsToPixelsX(SupportGrid.CellLeft + VB6.PixelsToTwipsX(SupportGrid.Left))
        ' CellLeft and CellTop are in twips relative to the grid, so the grid's pixel position is
        ' converted to twips, added, and the sum converted back: at 15 twips per pixel, a grid at
        ' 10 px and a cell at 300 twips give 30 px.
        txtText1.Top = VB6.TwipsToPixelsY(SupportGrid.CellTop + VB6.PixelsToTwipsY(SupportGrid.Top))
        txtText1.Width = VB6.TwipsToPixelsX(SupportGrid.CellWidth)
        txtText1.Height = VB6.TwipsToPixelsY(SupportGrid.CellHeight)
        txtText1.Visible = True
        txtText1.Focus()
		
	End Sub
	
	
	Private Sub txtText1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtText1.TextChanged
		
		'Purpose: To put value in textbox to Flex Cell as it is typed in.
		'Inputs.: Value typed in textbox.
		'Returns: Nothing.
		
        If IsInitializing = True Then
            Exit Sub
        End If

        ' Edits never reach the header row or the number column.
        If SupportGrid.Row = 0 Or SupportGrid.Col = 0 Then
            Exit Sub
        End If
        SupportGrid.Text = txtText1.Text

    End Sub
	
	
	Private Sub txtText1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtText1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		'Purpose: To make sure the input data is in REAL format
		'Inputs.: Key pressed on keyboard.
		'Returns: Key pressed on keyboard.
        If SupportGrid.Col = 1 Then
            ' A result of 0 from InputReal marks a rejected key, which is then cancelled below.
            KeyAscii = InputReal(KeyAscii)
        End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
	Private Sub SupportGrid_EnterCell(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SupportGrid.EnterCell
		
		'Purpose: To pass flexgrid text to textbox and position textbox.
		'         as cell is changed.
		'Returns: Nothing.
		
        txtText1.Text = SupportGrid.Text
        ' Reloads the editor with the new cell's text before moving it over that cell.
        PositionTextBox1()
		
	End Sub
	
	
	''' <summary>
	''' Scrolling moves the cell but not the editor, so the text box is hidden until the next cell
	''' is entered.
	''' </summary>
	Private Sub SupportGrid_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SupportGrid.Scroll
		
		'Purpose: To scroll grid and cell text box together.
		'Inputs.: Current flexgrid size when scrolling is done.
		'Returns: Nothing.
		
        txtText1.Visible = False

    End Sub

    Private Sub txtAddSupport_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAddSupport.KeyPress
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        ' Add and remove counts are whole numbers, so keys are filtered through InputInteger; a
        ' result of 0 cancels the key.
        keyAscii = InputInteger(keyAscii)
        If keyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtRemSupport_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRemSupport.KeyPress
        Dim keyAscii As Short = Asc(eventArgs.KeyChar)
        keyAscii = InputInteger(keyAscii)
        If keyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    '------------- Hidden code by Microsoft VB6/VB.NET conversion -------------
    Private Shared m_vb6FormDefInstance As frmSupport
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmSupport
        Get
            ' Makes a new form when none exists or the last one was disposed after closing, so
            ' each opening after a close starts from the shared data.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSupport()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmSupport)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Public Shared Property IsInitializing() As Object
        Get
            ' The getter always returns Nothing and the setter stores nothing.
            IsInitializing = Nothing
        End Get
        Set(value As Object)

        End Set
    End Property
	Private Sub txtText1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtText1.KeyDown
		' When MoveGridCell reports a move, the cell-entry handler is run so the editor follows
		' the new cell.
		If MoveGridCell(SupportGrid, eventArgs.KeyCode) Then
			SupportGrid_EnterCell(SupportGrid, New System.EventArgs())
		End If
	End Sub
End Class

' Moves bridge geometry inputs between shared program variables and this form, checks them on
' save, and draws a scaled cross-section sketch of the deck and girders. Load copies the shared
' values into the controls, and the option-button handlers show, hide or clear the girder-offset
' and radius boxes to match. Every keystroke passes through a character filter, and edits to any
' dimension that the sketch labels force a repaint. Paint chooses the one-girder or two-girder
' sketch from the checked option. The shared values are written only when the whole chain of save
' checks passes; Cancel closes the form without writing them.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Friend Class frmGeometry
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region

	''' <summary>
	''' Backing store for DefInstance. It holds a single shared form object for the whole program
	''' and is replaced whenever it has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmGeometry
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates the shared form. Reading this property when the stored form is missing or
	''' disposed builds a new one, so even reading it from Paint or a click handler can construct a
	''' form.
	''' </summary>
	Public Shared Property DefInstance() As frmGeometry
		Get
			' A disposed form can't be shown again, so a closed instance is thrown away and
			' rebuilt here.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmGeometry
				m_InitializingDefInstance = False
			End If
			' Assigning to the property name sets the value the getter returns.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmGeometry)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' Always returns Nothing, and the setter discards its value. Each handler tests
	''' "IsInitializing = True"; with Option Strict Off, Nothing converts to False, so that guard
	''' never exits and the handlers run even while Load sets the controls.
	''' </summary>
	Public Shared Property IsInitializing() As Object
		Get
			Return Nothing
		End Get
		Set(ByVal Value As Object)
		End Set
	End Property
	''' <summary>
	''' Copies the shared values into the controls. The order matters because checking an option
	''' fires its CheckedChanged handler. Checking Curved clears the radius box and checking Two
	''' Girders clears the offset box, so the stored numbers are written only after the options are
	''' set.
	''' </summary>
	Private Sub frmGeometry_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


		txtProjectName.Text = strPrname

		' If intNgird is neither 1 nor 2, neither girder option is checked and the save checks
		' will demand a choice.
		If intNgird = 1 Then
			optOneGirder.Checked = True
		ElseIf intNgird = 2 Then 
			optTwoGirder.Checked = True
		End If

		' A radius of 0 marks a straight bridge, and any positive radius marks a curved one. A
		' negative radius leaves both options unchecked.
		If sngRcurv = 0 Then
			optStraight.Checked = True
		ElseIf sngRcurv >= 0 Then 
			optCurved.Checked = True
		End If

		' For a straight bridge this writes "0" into the hidden radius box; the Straight handler
		' hides that box but doesn't clear it.
		If sngRcurv >= 0 Then txtRadiusOfCurvature.Text = CStr(sngRcurv)
		' With Option Strict Off, a numeric value used as a condition is True when it is nonzero.
		' A stored zero therefore leaves the box's text as it was: for the offset that can be the
		' "0" set by the one-girder handler, or the empty text left by the two-girder handler.
		If dblLgbr Then txtLengthOfBridge.Text = CStr(dblLgbr)
		If sngOffset Then txtGirderOffset.Text = CStr(sngOffset)
		If sngWebd Then txtWebDepth.Text = CStr(sngWebd)
		If sngBotfl Then txtBottomFlangeWidth.Text = CStr(sngBotfl)
		If sngTopl Then txtTopWidth.Text = CStr(sngTopl)
		If sngTfw Then txtTopFlangeWidth.Text = CStr(sngTfw)
		If sngDeckw Then txtDeckWidth.Text = CStr(sngDeckw)
		If sngDeckt Then txtDeckThickness.Text = CStr(sngDeckt)

	End Sub

	''' <summary>
	''' Redraws the sketch on every paint. Its size comes from the shared instance's client area, so
	''' the drawing scales with that form. For example, a 600 by 400 client area yields a deck from
	''' x = 120 to 480 in the one-girder sketch.
	''' </summary>
	Private Sub frmGeometry_Paint(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

		Dim w As Single
		Dim h As Single

		w = DefInstance.ClientRectangle.Width
		h = DefInstance.ClientRectangle.Height

		' The sketch draws through CreateGraphics rather than e.Graphics. When neither girder
		' option is checked, nothing is drawn.
		If optOneGirder.Checked Then Call PlotCsection1(w, h)
		If optTwoGirder.Checked Then Call PlotCsection2(w, h)

	End Sub

	Private Sub frmGeometry_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
    End Sub

	''' <summary>
	''' Runs an ordered chain of checks: first empty boxes, then non-numeric text, then zero values,
	''' then the curve angle. The first check that fails shows its message and leaves the form open
	''' with nothing saved. The numeric checks must come before any CSng call so that the
	''' conversions can't fail on text.
	''' </summary>
	Private Sub cmdSaveData01_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveData01.Click	
		
		If txtProjectName.Text = vbNullString Then
			MsgBox("Please enter a Project Name", MsgBoxStyle.Critical, "Missing Input")
		ElseIf Not (optOneGirder.Checked) And Not (optTwoGirder.Checked) Then
			MsgBox("Please choose the Number of Girders", MsgBoxStyle.Critical, "Missing Input")
		ElseIf Not (optStraight.Checked) And Not (optCurved.Checked) Then
			MsgBox("Please choose the Bridge Geometry", MsgBoxStyle.Critical, "Missing Input")
		ElseIf optCurved.Checked AndAlso txtRadiusOfCurvature.Text = vbNullString Then
			MsgBox("Please enter the Radius of Curvature", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtLengthOfBridge.Text = vbNullString Then
			MsgBox("Please enter the Bridge Length", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtGirderOffset.Text = vbNullString Then
			MsgBox("Please enter the Girder Offset", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtWebDepth.Text = vbNullString Then
			MsgBox("Please enter the Web Depth", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtBottomFlangeWidth.Text = vbNullString Then
			MsgBox("Please enter the Bottom Flange Width", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtTopWidth.Text = vbNullString Then
			MsgBox("Please enter the Top Width", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtTopFlangeWidth.Text = vbNullString Then
			MsgBox("Please enter the Top Flange Width", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtDeckWidth.Text = vbNullString Then
			MsgBox("Please enter the Deck Width", MsgBoxStyle.Critical, "Missing Input")
		ElseIf txtDeckThickness.Text = vbNullString Then
			MsgBox("Please enter the Deck Thickness", MsgBoxStyle.Critical, "Missing Input")
		ElseIf Not IsNumeric(txtLengthOfBridge.Text) Then
			MsgBox("Please enter a real number for the Bridge Length", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf optCurved.Checked AndAlso Not IsNumeric(txtRadiusOfCurvature.Text) Then
			MsgBox("Please enter a real number for the Radius of Curvature", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf optTwoGirder.Checked AndAlso Not IsNumeric(txtGirderOffset.Text) Then
			MsgBox("Please enter a real number for the Girder Offset", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtWebDepth.Text) Then
			MsgBox("Please enter a real number for the Web Depth", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtBottomFlangeWidth.Text) Then
			MsgBox("Please enter a real number for the Bottom Flange Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtTopWidth.Text) Then
			MsgBox("Please enter a real number for the Top Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtTopFlangeWidth.Text) Then
			MsgBox("Please enter a real number for the Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtDeckWidth.Text) Then
			MsgBox("Please enter a real number for the Deck Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf Not IsNumeric(txtDeckThickness.Text) Then
			MsgBox("Please enter a real number for the Deck Thickness", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtLengthOfBridge.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Bridge Length", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf optCurved.Checked AndAlso CSng(txtRadiusOfCurvature.Text) <= 0 Then
			MsgBox("Please enter a positive value for the Radius of Curvature", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf optTwoGirder.Checked AndAlso CSng(txtGirderOffset.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Girder Offset", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtWebDepth.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Web Depth", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtBottomFlangeWidth.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Bottom Flange Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtTopWidth.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Top Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtTopFlangeWidth.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Top Flange Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtDeckWidth.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Deck Width", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf CSng(txtDeckThickness.Text) = 0 Then
			MsgBox("Please enter a nonzero value for the Deck Thickness", MsgBoxStyle.Critical, "Invalid Input")
		ElseIf optCurved.Checked AndAlso (CSng(txtLengthOfBridge.Text) / (CSng(txtRadiusOfCurvature.Text))) >= 6.28318 Then
			MsgBox("Central angle cannot exceed 360 degrees", MsgBoxStyle.Critical, "Invalid Input")
		Else

			strPrname = txtProjectName.Text

			' Choosing one girder resets the four external-bracing variables to their type
			' defaults, so that no bracing data from a two-girder setup carries over.
			If optOneGirder.Checked Then
				intNgird = 1
				intNofExtBrc = Nothing
				dblLocExtBrc = Nothing
				intTypeExtBrc = Nothing
				sngAreaExtBrc = Nothing
			ElseIf optTwoGirder.Checked Then 
				intNgird = 2
			End If

			' A radius of 0 is how the straight case is stored, and Load reads it back the same
			' way.
			If optStraight.Checked Then
				sngRcurv = 0
			ElseIf optCurved.Checked Then 
				sngRcurv = CSng(txtRadiusOfCurvature.Text)
			End If

			' The length is stored as Double while the other dimensions are stored as Single. The
			' offset is stored in both girder cases; with one girder it is normally the "0" set by
			' the handler.
			dblLgbr = CDbl(txtLengthOfBridge.Text)
			sngOffset = CSng(txtGirderOffset.Text)
			sngWebd = CSng(txtWebDepth.Text)
			sngBotfl = CSng(txtBottomFlangeWidth.Text)
			sngTopl = CSng(txtTopWidth.Text)
			sngTfw = CSng(txtTopFlangeWidth.Text)
			sngDeckw = CSng(txtDeckWidth.Text)
			sngDeckt = CSng(txtDeckThickness.Text)

			' Setting OK lets a caller that shows this form as a dialog tell a save apart from a
			' Cancel or a window close.
			DefInstance.DialogResult = System.Windows.Forms.DialogResult.OK
			DefInstance.Close()

		End If

	End Sub

	''' <summary>
	''' Closes without writing any shared value, so the program keeps what it had before the form
	''' opened.
	''' </summary>
	Private Sub cmdCancel01_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel01.Click	
		DefInstance.Close()
	End Sub
    
    ''' <summary>
    ''' Hides the offset box and its unit label, and fills the box with "0" so that the save checks
    ''' and the CSng conversion still find a number.
    ''' </summary>
    Private Sub optOneGirder_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOneGirder.CheckedChanged
        If IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            txtGirderOffset.Visible = False
            txtGirderOffset.Text = "0"
            lblInches.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the offset box, so switching from one girder to two removes the placeholder "0" and
    ''' makes the user enter a real offset.
    ''' </summary>
    Private Sub optTwoGirder_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTwoGirder.CheckedChanged
        If IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            txtGirderOffset.Visible = True
            txtGirderOffset.Text = vbNullString
            lblInches.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Hides the radius box but keeps its text. Save ignores that text for a straight bridge and
    ''' stores a radius of 0.
    ''' </summary>
    Private Sub optStraight_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStraight.CheckedChanged
        If IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            txtRadiusOfCurvature.Visible = False
            lblFeet2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Clears the radius box each time Curved is chosen, so a radius must be entered again before
    ''' saving.
    ''' </summary>
    Private Sub optCurved_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCurved.CheckedChanged
        If IsInitializing = True Then Exit Sub
        If eventSender.Checked Then
            txtRadiusOfCurvature.Visible = True
            lblFeet2.Visible = True
            txtRadiusOfCurvature.Text = vbNullString
        End If
    End Sub
    ''' <summary>
    ''' Only the six boxes whose text appears as a sketch label have TextChanged handlers. Refresh
    ''' repaints the form, so each edit shows up in the drawing at once.
    ''' </summary>
    Private Sub txtBottomFlangeWidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBottomFlangeWidth.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    ''' <summary>
    ''' The key's character code goes to InputReal. A result of 0 marks the key as handled, so the
    ''' text box drops it; any other result lets the key through unchanged.
    ''' </summary>
    Private Sub txtBottomFlangeWidth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtBottomFlangeWidth.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtDeckThickness_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDeckThickness.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    Private Sub txtDeckThickness_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDeckThickness.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtDeckWidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDeckWidth.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    Private Sub txtDeckWidth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDeckWidth.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtGirderOffset_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGirderOffset.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    Private Sub txtGirderOffset_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtGirderOffset.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtLengthOfBridge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLengthOfBridge.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The project name uses InputCharacter rather than InputReal, but a result of 0 blocks the key
    ''' in the same way.
    ''' </summary>
    Private Sub txtProjectName_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtProjectName.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputCharacter(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtRadiusOfCurvature_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRadiusOfCurvature.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTopFlangeWidth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTopFlangeWidth.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTopWidth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTopWidth.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    Private Sub txtTopWidth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTopWidth.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtWebDepth_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWebDepth.TextChanged
        If IsInitializing = True Then Exit Sub
        DefInstance.Refresh()
    End Sub
    Private Sub txtWebDepth_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtWebDepth.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputReal(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	''' <summary>
	''' Draws the single-girder section. Every coordinate is a fraction of the client width w and
	''' height h, so the sketch stretches with the form. The w and h arguments are only read, never
	''' changed.
	''' </summary>
	Private Sub PlotCsection1(ByRef w As Single, ByRef h As Single)

		Dim myPen As New Pen(Color.Black, 1)
		Dim mySBrush As New Drawing.SolidBrush(Drawing.Color.White)
		' The hatch brush fills the deck slab. The solid brush starts white and is switched to
		' black before any label is drawn.
		Dim myHBrush As New Drawing2D.HatchBrush(HatchStyle.BackwardDiagonal, Color.Black, Color.White)
		Dim myf0 As Font = New Font("Arial", 8)
		Dim myText As String
		Dim myStrSize As SizeF
		Dim x As Short, y As Short
		Dim myCanvas As Graphics
        
        ' CreateGraphics returns a new Graphics object on each call, which is why it is disposed
        ' together with the pen, brushes and font at the end.
        myCanvas = CreateGraphics
		' Deck slab: a band across the middle 60 percent of the width, from 55 percent to 59.5
		' percent of the height. With w = 600 and h = 400, it spans x 120 to 480 and y 220 to 238.
		myCanvas.FillRectangle(myHBrush, 0.2! * w, 0.55! * h, 0.6! * w, 0.045! * h)
		myCanvas.DrawRectangle(myPen, 0.2! * w, 0.55! * h, 0.6! * w, 0.045! * h)
		mySBrush.Color = Color.Black

		' Girder outline drawn with a 2-pixel pen: the bottom flange at 80 percent of the height,
		' two sloping webs up to 60 percent, and a short top flange on each web.
		myPen.Width = 2

		myCanvas.DrawLine(myPen, 0.4! * w, 0.8! * h, 0.6! * w, 0.8! * h)
		myCanvas.DrawLine(myPen, 0.35! * w, 0.6! * h, 0.4! * w, 0.8! * h)
		myCanvas.DrawLine(myPen, 0.65! * w, 0.6! * h, 0.6! * w, 0.8! * h)
		myCanvas.DrawLine(myPen, 0.32! * w, 0.6! * h, 0.38! * w, 0.6! * h)
		myCanvas.DrawLine(myPen, 0.62! * w, 0.6! * h, 0.68! * w, 0.6! * h)

		myPen.Width = 1

		' Each dimension line is split into two halves with a gap from 47 to 53 percent of the
		' width, leaving room for the label that is centred in the gap. The short vertical ticks
		' mark the ends.
		myCanvas.DrawLine(myPen, 0.2! * w, 0.52! * h, 0.47! * w, 0.52! * h)
		myCanvas.DrawLine(myPen, 0.53! * w, 0.52! * h, 0.8! * w, 0.52! * h)
		myCanvas.DrawLine(myPen, 0.2! * w, 0.51! * h, 0.2! * w, 0.53! * h)
		myCanvas.DrawLine(myPen, 0.8! * w, 0.51! * h, 0.8! * w, 0.53! * h)

		If txtDeckWidth.Text <> vbNullString Then
			myText = txtDeckWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			' Centres the label by subtracting half its measured size. Example: at w = 600 and h =
			' 400, a label 24 by 14 gives x = 300 - 12 = 288 and y = 208 - 7 = 201, rounded by
			' CShort.
			x = CShort(0.5! * w - myStrSize.Width / 2)
			y = CShort(0.52! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		myCanvas.DrawLine(myPen, 0.4! * w, 0.83! * h, 0.47! * w, 0.83! * h)
		myCanvas.DrawLine(myPen, 0.53! * w, 0.83! * h, 0.6! * w, 0.83! * h)
		myCanvas.DrawLine(myPen, 0.4! * w, 0.82! * h, 0.4! * w, 0.84! * h)
		myCanvas.DrawLine(myPen, 0.6! * w, 0.82! * h, 0.6! * w, 0.84! * h)

		If txtBottomFlangeWidth.Text <> vbNullString Then
			myText = txtBottomFlangeWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.5! * w - myStrSize.Width / 2)
			y = CShort(0.83! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		' The top width is drawn dashed, across the tops of the webs, so that it can't be mistaken
		' for the solid girder lines.
		myPen.DashStyle = DashStyle.Dash

		myCanvas.DrawLine(myPen, 0.35! * w, 0.61! * h, 0.47! * w, 0.61! * h)
		myCanvas.DrawLine(myPen, 0.53! * w, 0.61! * h, 0.65! * w, 0.61! * h)

		If txtTopWidth.Text <> vbNullString Then
			myText = txtTopWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.5! * w - myStrSize.Width / 2)
			y = CShort(0.61! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		myPen.DashStyle = DashStyle.Solid

		' Vertical dimension left of the deck, split into three pieces. The gaps sit at 57.5 and
		' 70 percent of the height, where the deck-thickness and web-depth labels are centred, and
		' ticks mark the deck top, the deck bottom and the girder bottom.
		myCanvas.DrawLine(myPen, 0.175! * w, 0.55! * h, 0.175! * w, 0.5625! * h)
		myCanvas.DrawLine(myPen, 0.175! * w, 0.5875! * h, 0.175! * w, 0.6875! * h)
		myCanvas.DrawLine(myPen, 0.175! * w, 0.7125! * h, 0.175! * w, 0.8! * h)
		myCanvas.DrawLine(myPen, 0.17! * w, 0.55! * h, 0.18! * w, 0.55! * h)
		myCanvas.DrawLine(myPen, 0.17! * w, 0.6! * h, 0.18! * w, 0.6! * h)
		myCanvas.DrawLine(myPen, 0.17! * w, 0.8! * h, 0.18! * w, 0.8! * h)

		If txtDeckThickness.Text <> vbNullString Then
			myText = txtDeckThickness.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.175! * w - myStrSize.Width / 2)
			y = CShort(0.575! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		If txtWebDepth.Text <> vbNullString Then
			myText = txtWebDepth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.175! * w - myStrSize.Width / 2)
			y = CShort(0.7! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If
		' Releases the GDI objects created above.
		myCanvas.Dispose() : myPen.Dispose() : mySBrush.Dispose() : myHBrush.Dispose() : myf0.Dispose()

	End Sub


	''' <summary>
	''' Draws the two-girder section. It uses the same drawing approach as the single-girder sketch,
	''' but the deck is wider and the width, flange, thickness and depth labels are placed on the
	''' left girder and on a dimension to the right of the deck.
	''' </summary>
	Private Sub PlotCsection2(ByRef w As Single, ByRef h As Single)

		Dim myPen As New Pen(Color.Black, 1)
		Dim mySBrush As New Drawing.SolidBrush(Drawing.Color.White)
		Dim myHBrush As New Drawing2D.HatchBrush(HatchStyle.BackwardDiagonal, Color.Black, Color.White)
		Dim myf0 As Font = New Font("Arial", 8)
		Dim myText As String
		Dim myStrSize As SizeF
		Dim x As Short, y As Short
		Dim myCanvas As Graphics

        myCanvas = CreateGraphics
		' The deck spans 80 percent of the width, from 0.1w to 0.9w, to cover both girders.
		myCanvas.FillRectangle(myHBrush, 0.1! * w, 0.55! * h, 0.8! * w, 0.045! * h)
		myCanvas.DrawRectangle(myPen, 0.1! * w, 0.55! * h, 0.8! * w, 0.045! * h)
		mySBrush.Color = Color.Black

		myPen.Width = 2

		' Left girder: bottom flange from 0.22w to 0.38w at 75 percent of the height, with webs
		' rising to top flanges at 0.6h.
		myCanvas.DrawLine(myPen, 0.22! * w, 0.75! * h, 0.38! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.19! * w, 0.6! * h, 0.22! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.41! * w, 0.6! * h, 0.38! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.16! * w, 0.6! * h, 0.22! * w, 0.6! * h)
		myCanvas.DrawLine(myPen, 0.38! * w, 0.6! * h, 0.44! * w, 0.6! * h)

		' Right girder: the left girder's outline shifted 0.4w to the right.
		myCanvas.DrawLine(myPen, 0.62! * w, 0.75! * h, 0.78! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.59! * w, 0.6! * h, 0.62! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.81! * w, 0.6! * h, 0.78! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.56! * w, 0.6! * h, 0.62! * w, 0.6! * h)
		myCanvas.DrawLine(myPen, 0.78! * w, 0.6! * h, 0.84! * w, 0.6! * h)

		myPen.Width = 1

		myCanvas.DrawLine(myPen, 0.1! * w, 0.52! * h, 0.47! * w, 0.52! * h)
		myCanvas.DrawLine(myPen, 0.53! * w, 0.52! * h, 0.9! * w, 0.52! * h)
		myCanvas.DrawLine(myPen, 0.1! * w, 0.51! * h, 0.1! * w, 0.53! * h)
		myCanvas.DrawLine(myPen, 0.9! * w, 0.51! * h, 0.9! * w, 0.53! * h)

		If txtDeckWidth.Text <> vbNullString Then
			myText = txtDeckWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.5! * w - myStrSize.Width / 2)
			y = CShort(0.52! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		' Bottom-flange dimension for the left girder only, with its label centred at 0.3w in the
		' gap from 0.27w to 0.33w.
		myCanvas.DrawLine(myPen, 0.22! * w, 0.78! * h, 0.27! * w, 0.78! * h)
		myCanvas.DrawLine(myPen, 0.33! * w, 0.78! * h, 0.38! * w, 0.78! * h)
		myCanvas.DrawLine(myPen, 0.22! * w, 0.77! * h, 0.22! * w, 0.79! * h)
		myCanvas.DrawLine(myPen, 0.38! * w, 0.77! * h, 0.38! * w, 0.79! * h)

		If txtBottomFlangeWidth.Text <> vbNullString Then
			myText = txtBottomFlangeWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.3! * w - myStrSize.Width / 2)
			y = CShort(0.78! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		myPen.DashStyle = DashStyle.Dash

		myCanvas.DrawLine(myPen, 0.19! * w, 0.61! * h, 0.27! * w, 0.61! * h)
		myCanvas.DrawLine(myPen, 0.33! * w, 0.61! * h, 0.41! * w, 0.61! * h)

		If txtTopWidth.Text <> vbNullString Then
			myText = txtTopWidth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.3! * w - myStrSize.Width / 2)
			y = CShort(0.61! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		' Offset dimension: dashed, because the dash style set for the top-width line is still in
		' effect here. It has vertical leaders at 0.5w and 0.7w, and its label is centred at 0.6w
		' in the gap from 0.57w to 0.63w.
		myCanvas.DrawLine(myPen, 0.5! * w, 0.61! * h, 0.5! * w, 0.79! * h)
		myCanvas.DrawLine(myPen, 0.7! * w, 0.65! * h, 0.7! * w, 0.79! * h)
		myCanvas.DrawLine(myPen, 0.5! * w, 0.78! * h, 0.57! * w, 0.78! * h)
		myCanvas.DrawLine(myPen, 0.63! * w, 0.78! * h, 0.7! * w, 0.78! * h)

		If txtGirderOffset.Text <> vbNullString Then
			myText = txtGirderOffset.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.6! * w - myStrSize.Width / 2)
			y = CShort(0.78! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		myPen.DashStyle = DashStyle.Solid

		' Vertical dimension right of the deck at 0.92w. The gaps hold the deck-thickness label at
		' 0.575h and the web-depth label at 0.675h, and the ticks sit at the deck top, the deck
		' bottom and the girder bottom at 0.75h.
		myCanvas.DrawLine(myPen, 0.92! * w, 0.55! * h, 0.92! * w, 0.5625! * h)
		myCanvas.DrawLine(myPen, 0.92! * w, 0.5875! * h, 0.92! * w, 0.6625! * h)
		myCanvas.DrawLine(myPen, 0.92! * w, 0.6875! * h, 0.92! * w, 0.75! * h)
		myCanvas.DrawLine(myPen, 0.915! * w, 0.55! * h, 0.925! * w, 0.55! * h)
		myCanvas.DrawLine(myPen, 0.915! * w, 0.6! * h, 0.925! * w, 0.6! * h)
		myCanvas.DrawLine(myPen, 0.915! * w, 0.75! * h, 0.925! * w, 0.75! * h)

		If txtDeckThickness.Text <> vbNullString Then
			myText = txtDeckThickness.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.92! * w - myStrSize.Width / 2)
			y = CShort(0.575! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If

		If txtWebDepth.Text <> vbNullString Then
			myText = txtWebDepth.Text & "''"
			myStrSize = myCanvas.MeasureString(myText, myf0)
			x = CShort(0.92! * w - myStrSize.Width / 2)
			y = CShort(0.675! * h - myStrSize.Height / 2)
			myCanvas.DrawString(myText, myf0, mySBrush, x, y)
		End If
		' Releases this call's Graphics object, pen, brushes and font, just as the single-girder
		' sketch does.
		myCanvas.Dispose() : myPen.Dispose() : mySBrush.Dispose() : myHBrush.Dispose() : myf0.Dispose()

	End Sub

End Class

' Draws a fixed figure on a Windows form: two concentric arcs and a V made of two lines, redrawn
' from a white background on each Paint event. The constructor and DefInstance share one static
' instance. DefInstance lazily creates a new form when none exists or the previous one was
' disposed.
Option Strict Off
Option Explicit On
Friend Class frmShowTplBrc
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmShowTplBrc
	Private Shared m_InitializingDefInstance As Boolean
	
	Public Sub New()
		MyBase.New()
		' A new form stores itself as the default only when none is held. That happens when
		' DefInstance has raised the flag, or when this form type declares the entry point.
		' Reflection errors are swallowed.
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
	
	Public Shared Property DefInstance() As frmShowTplBrc
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmShowTplBrc
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmShowTplBrc)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub frmShowTplBrc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
	End Sub
	
	Private Sub frmShowTplBrc_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		Dim Pen1 As Pen = New Pen(Color.Black)
		
		' Clearing first gives each repaint a white background, so earlier output never shows
		' through.
		eventArgs.Graphics.Clear(System.Drawing.Color.White)
		
		' Both bounding squares centre on (219, 680): -381+600 and 80+600 for the 1200 box,
		' -281+500 and 180+500 for the 1000 box. The sweep runs clockwise from 252.811 to 287.188
		' degrees, symmetric about 270 (straight up). The inner arc's top is therefore at y
		' 680-500 = 180, where the V's apex sits.
		Dim SAngle As Single = 252.811
		Dim SpanAngle As Single = 34.377
		'Draw The Bottom Arc
		eventArgs.Graphics.DrawArc(Pen1, -381, 80, 1200, 1200, SAngle, SpanAngle)
		' Draw the Top Arc
		eventArgs.Graphics.DrawArc(Pen1, -281, 180, 1000, 1000, SAngle, SpanAngle)
		' The arcs used the default 1-pixel width; only the V lines are drawn 2 pixels wide.
		Pen1.Width = 2
		eventArgs.Graphics.DrawLine(Pen1, 115, 89, 219, 180)
		eventArgs.Graphics.DrawLine(Pen1, 219, 180, 323, 89)
		' A new pen is made on each paint, so it is released here.
		Pen1.Dispose()
		
	End Sub
	
	Private Sub frmShowTplBrc_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		
	End Sub
End Class

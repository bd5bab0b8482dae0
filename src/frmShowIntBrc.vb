' Shows a fixed line drawing on a Windows form and keeps one shared default instance of it. The
' Paint handler redraws three black 2-pixel lines on every repaint. The constructor and
' DefInstance together maintain the shared instance.
Option Strict Off
Option Explicit On
Friend Class frmShowIntBrc
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmShowIntBrc
	Private Shared m_InitializingDefInstance As Boolean
	
	Public Sub New()
		MyBase.New()
		' Only the first instance built can become the default, and only if DefInstance raised the
		' flag or this form type holds the application entry point. A failed reflection lookup is
		' ignored.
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
	
	''' <summary>
	''' Creates a fresh form when none is stored or the stored one was disposed after closing. The
	''' setter can replace or clear it.
	''' </summary>
	Public Shared Property DefInstance() As frmShowIntBrc
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmShowIntBrc
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmShowIntBrc)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
	Private Sub frmShowIntBrc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		
		
	End Sub
	Public Sub frmShowIntBrc_Paint(ByVal Sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		
		Dim Pen1 As Pen = New Pen(Color.Black, 2)
		' The bar spans x 96 to 296 at y 88, with its midpoint at x 196. The next two lines meet
		' there from y 208, 80 pixels to either side, forming a peak under the bar.
		e.Graphics.DrawLine(Pen1, 96, 88, 296, 88)
		e.Graphics.DrawLine(Pen1, 116, 208, 196, 88)
		e.Graphics.DrawLine(Pen1, 196, 88, 276, 208)
		' A new pen is made on each paint, so its GDI+ resources are released here.
		Pen1.Dispose()
		
	End Sub
	
	Private Sub frmShowIntBrc_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
		
		
	End Sub
End Class

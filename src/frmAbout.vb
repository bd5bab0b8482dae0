''' <summary>
''' About form reached through a shared default instance that is created on first read.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Shared m_vb6FormDefInstance As frmAbout
	Public Shared Property DefInstance() As frmAbout
		Get
			' Once the held form is disposed, the next read builds a fresh one; assigning Nothing
			' through the setter has the same effect.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_vb6FormDefInstance = New frmAbout()
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
		    m_vb6FormDefInstance = Value
		End Set
	End Property
End Class

''' <summary>
''' A form hosting a chart, with a shared default instance: DefInstance builds one on first use or
''' after disposal, and the constructor claims that slot when built through DefInstance or as the
''' start-up form. Resize keeps the chart at 90% of the client area with 5% margins, and Cancel
''' closes the default instance.
''' </summary>
Friend Class frmGraph1
    Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' The flag is true only while DefInstance is constructing, so that construction
			' becomes the default.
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

	Private Shared m_vb6FormDefInstance As frmGraph1
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmGraph1
		Get
			' A closed, disposed form is replaced, so DefInstance can reopen it.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmGraph1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property

    'Form frmGraph1
    Private Sub frmGraph1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Sizes come from the default instance's client area; for example, width 400 gives Left 20
        ' and Width 360.
        If m_InitializingDefInstance = False Then
            MSChart1.Left = CInt(frmGraph1.DefInstance.ClientRectangle.Width * 0.05)
            MSChart1.Top = CInt(frmGraph1.DefInstance.ClientRectangle.Height * 0.05)
            MSChart1.Height = CInt(frmGraph1.DefInstance.ClientRectangle.Height * 0.9)
            MSChart1.Width = CInt(frmGraph1.DefInstance.ClientRectangle.Width * 0.9)
        End If
    End Sub

    'UPGRADE_WARNING: Event frmGraph1.Closed may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub frmGraph1_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' This closes the default instance, which is not necessarily this form.
        frmGraph1.DefInstance.Close()
    End Sub
End Class

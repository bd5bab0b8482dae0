''' <summary>
''' Asks for a number of modes, checks that it lies between one and five, and on success stores it
''' in the shared intNofEigvecs and closes with an OK result. Each keystroke in the text box first
''' passes through InputInteger5, and a zero result discards the key. DefInstance reuses one form
''' instance until that instance is disposed.
''' </summary>
Friend Class frmBucklingAnalysis
    Inherits System.Windows.Forms.Form

	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	Private Shared m_vb6FormDefInstance As frmBucklingAnalysis
	Public Shared Property DefInstance() As frmBucklingAnalysis
		Get
			' A disposed form cannot be shown again, so a new instance is built in its place.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
			    m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmBucklingAnalysis()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
		    m_vb6FormDefInstance = Value
		End Set
	End Property
    Public Shared Property IsInitializing() As Object
        Get
        End Get
        Set(ByVal Value As Object)

        End Set
    End Property
	Private Shared m_InitializingDefInstance As Boolean

    Private Sub frmBucklingAnalysis_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed

    End Sub


    Private Sub cmdOkay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOkay.Click

        If txtNofEigen.Text = vbNullString Then
            MsgBox("Please enter the number of modes", MsgBoxStyle.Critical, "Missing Input")
        ElseIf Not IsNumeric(txtNofEigen.Text) Then
            MsgBox("Please enter a real number for the number of modes", MsgBoxStyle.Critical, "Invalid Input")
        ElseIf CSng(txtNofEigen.Text) < 1 Or CSng(txtNofEigen.Text) > 5 Then
            MsgBox("Please enter a number between one and five", MsgBoxStyle.Critical, "Invalid Input")
        Else
            intNofEigvecs = CInt(txtNofEigen.Text)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Me.Close()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' No result is set here, so a caller using ShowDialog sees Cancel.
        Me.Close()
    End Sub

    Private Sub txtNofEigen_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtNofEigen.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        KeyAscii = InputInteger5(KeyAscii)
        ' Marking the key as handled stops it from reaching the text box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class

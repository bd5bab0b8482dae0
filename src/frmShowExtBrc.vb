' Draws a fixed figure each time the form repaints: a downward-pointing triangle, in a 2-pixel
' black pen, whose tip rests on a longer horizontal line. A shared property hands out one form
' instance, creating it on first use.
Option Strict Off
Option Explicit On


Friend Class frmShowExtBrc
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmShowExtBrc
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmShowExtBrc
        Get
            ' A new form is built when none exists or the stored one was disposed, so callers
            ' still get a usable form after it is closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' Stays true only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmShowExtBrc()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmShowExtBrc)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region
    Private Sub frmShowExtBrc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Public Sub frmShowExtBrc_Paint(ByVal Sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim Pen1 As New Pen(Color.Black, 2)
        ' Top edge of the triangle; both sides meet at (196,208) on the base line, which reaches
        ' 20 pixels beyond each top corner.
        e.Graphics.DrawLine(Pen1, 96, 88, 296, 88)
        e.Graphics.DrawLine(Pen1, 96, 88, 196, 208)
        e.Graphics.DrawLine(Pen1, 196, 208, 296, 88)
        e.Graphics.DrawLine(Pen1, 76, 208, 316, 208)
        ' Frees the pen's drawing resources on every repaint.
        Pen1.Dispose()
    End Sub

    Private Sub frmShowExtBrc_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed


    End Sub
End Class

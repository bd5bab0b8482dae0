Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that the code under test opens, in turn, as a person would: a text
''' step clicks the button of that text (a file dialog gets FileName typed first), an
''' Action(Of Form) step does what it says to the dialog. The texts of the message boxes answered
''' are kept in Messages. No test waits for a person.
''' </summary>
Friend NotInheritable Class DialogAnswer
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public FileName As String
    Private ReadOnly Steps As Queue(Of Object)
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}

    Public Sub New(ByVal ParamArray answers() As Object)
        Steps = New Queue(Of Object)(answers)
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each dialog As Form In Application.OpenForms
            If Not dialog.Modal OrElse Not dialog.Visible OrElse Answered.Contains(dialog) Then Continue For
            Answered.Add(dialog)
            Dim message As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If message IsNot Nothing Then Messages.Add(CStr(message.GetValue(dialog)))
            ' A dialog that no step expects (an error, say) is noted and closed, so no test hangs.
            If Steps.Count = 0 Then
                Messages.Add("Unexpected: " & dialog.Text)
                dialog.Close()
                Return
            End If
            ' The step runs after this tick, so a dialog that it opens in turn gets answered too.
            Dim [step] As Object = Steps.Dequeue()
            dialog.BeginInvoke(New MethodInvoker(Sub() Answer(dialog, [step])))
            Return
        Next
    End Sub

    Private Sub Answer(ByVal dialog As Form, ByVal [step] As Object)
        If TypeOf [step] Is Action(Of Form) Then
            DirectCast([step], Action(Of Form))(dialog)
            Return
        End If
        If FileName IsNot Nothing Then
            For Each box As ComboBox In Find(Of ComboBox)(dialog)
                If box.DropDownStyle = ComboBoxStyle.DropDown Then box.Text = FileName
            Next
        End If
        Find(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = CStr([step])).PerformClick()
    End Sub

    Friend Shared Function Find(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(DirectCast(child, T))
            found.AddRange(Find(Of T)(child))
        Next
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class

<Collection("Analysis runs")>
Public Class AnalysisTests
    ' The main window that the handlers use. A user's exists on screen, and the analysis
    ' processes report to it, so its window is made.
    Private Shared ReadOnly Property Main As frmMain
        Get
            frmMain.DefInstance.Handle.ToInt64()
            Return frmMain.DefInstance
        End Get
    End Property

    ' The program finds utinp.txt and dalmenix.exe at BaseDirectory & name, as a started program's
    ' folder ends in a separator; the test host's does not, so it is given one.
    Shared Sub New()
        Dim setup As AppDomainSetup = CType(GetType(AppDomain).GetProperty("SetupInformationNoCopy", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppDomain.CurrentDomain), AppDomainSetup)
        If Not setup.ApplicationBase.EndsWith("/") Then setup.ApplicationBase &= "/"
    End Sub

    Friend Shared Sub OpenProject(ByVal name As String)
        ClearData()
        ReadInputFile(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name & ".inp"))
    End Sub

    ''' <summary>
    ''' Analyses a sample project as the Analysis menu does, but runs the dalmenix.exe stand-in
    ''' inside the test host (under which no dialog can show after a child process), for the
    ''' Results windows' tests; edit, where given, changes the opened project and its modes first.
    ''' </summary>
    Friend Shared Sub Analyse(ByVal name As String, ByVal buckle As Boolean, Optional ByVal edit As Action = Nothing)
        OpenProject(name)
        blnBuckle = buckle
        intNofEigvecs = 2
        If edit IsNot Nothing Then edit()
        CheckEntry()
        PrepareInput()
        Dim solver As Reflection.Assembly = Reflection.Assembly.LoadFrom(AppDomain.CurrentDomain.BaseDirectory & "dalmenix.exe")
        Assert.Equal(0, solver.EntryPoint.Invoke(Nothing, Nothing))
    End Sub

    ' Runs Analysis > Linear Analysis, which is to show no message.
    Friend Shared Sub RunLinear()
        Using answer As New DialogAnswer()
            Main.mnuLinearAnalysis_Click(Nothing, Nothing)
            Assert.Empty(answer.Messages)
        End Using
    End Sub

    Friend Shared Function ModesStep(ByVal modes As String, ByVal button As String) As Action(Of Form)
        Return Sub(dialog As Form)
                   Dim buckling As frmBucklingAnalysis = DirectCast(dialog, frmBucklingAnalysis)
                   buckling.txtNofEigen.Text = modes
                   DialogAnswer.Find(Of Button)(buckling).First(Function(b) b.Text = button).PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub LinearAnalysisRunsTheStandInAndEnablesResults()
        OpenProject("OneGirderStraight")
        RunLinear()

        Assert.True(Main.mnuResults.Enabled)
        Assert.True(Main.mnuInternalBrc.Enabled)
        Assert.False(Main.mnuExternalBrc.Enabled)
        Assert.False(Main.mnuBuckledShape.Enabled)
        ' Run 2 adds 0.5 k/ft over deck 1 and 1 k/ft over deck 2 (50 ft each) to a simple span.
        ReadReactions()
        Assert.Equal(75, sngIncReactions(2, 1, 1) + sngIncReactions(2, 2, 1), 2)
        ReadDeflections()
        Assert.True(sngIncDeflect(1, 26) < 0)
        Assert.Equal(sngIncDeflect(1, 26) + sngIncDeflect(2, 26), sngTotDeflect(2, 26), 4)
        ReadRotations()
        Assert.Equal(0, sngIncRotation(1, 26))
    End Sub

    <Fact>
    Public Sub BucklingAnalysisOfCurvedGirdersEnablesTheBuckledShape()
        OpenProject("TwoGirdersCurved")
        Using answer As New DialogAnswer(ModesStep("2", "OK"))
            Main.mnuBucklingAnalysis_Click(Nothing, Nothing)
        End Using

        Assert.True(blnBuckle)
        Assert.True(Main.mnuResults.Enabled)
        Assert.True(Main.mnuBuckledShape.Enabled)
        Assert.True(Main.mnuExternalBrc.Enabled)
        ReadBuckledShape2()
        Assert.True(sngEigenVals(1, 1) > 0)
        Assert.True(sngEigenVals(1, 2) >= sngEigenVals(1, 1))
        ReadCsecForces()
        Assert.NotEqual(0, sngIncTorque(1, 2))
    End Sub
End Class

''' <summary>The analysis handlers refuse incomplete input.</summary>
Public Class AnalysisInputTests
    Private ReadOnly Main As frmMain = frmMain.DefInstance

    <Fact>
    Public Sub RefusedInputRunsNothingAndLeavesResultsOff()
        AnalysisTests.OpenProject("OneGirderStraight")
        strPrname = Nothing
        Using answer As New DialogAnswer("OK")
            Main.mnuLinearAnalysis_Click(Nothing, Nothing)
            Assert.Equal({"Please enter Project Name"}, answer.Messages)
        End Using
        Assert.False(Main.mnuResults.Enabled)

        Using answer As New DialogAnswer(AnalysisTests.ModesStep("2", "OK"), "OK")
            Main.mnuBucklingAnalysis_Click(Nothing, Nothing)
            Assert.Equal({"Please enter Project Name"}, answer.Messages)
        End Using
        Assert.False(Main.mnuResults.Enabled)
    End Sub
End Class

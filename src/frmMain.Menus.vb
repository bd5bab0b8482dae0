' Builds the main window's menu bar and ties each menu to the project workflow: create or open a
' project, edit its input through modal dialogs, run an analysis as an external process, then view
' the results. The handlers share module-level state. blnNeedsSaving marks unsaved edits,
' strInputFile holds the current input path, and intNofIntBrc, intNofExtBrc and intNofTplBrc
' decide which brace result menus are offered. The Results menu is enabled only by an analysis
' handler after the process exits with code 0, and any accepted input dialog turns it off again.
' Every dialog is reached through its form's DefInstance and disposed once it closes.
Option Strict Off
Option Explicit On
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuNewProject = New System.Windows.Forms.MenuItem
        Me.mnuOpenProject = New System.Windows.Forms.MenuItem
        Me.mnuSaveProject = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuGeometry = New System.Windows.Forms.MenuItem
        Me.mnuPlate = New System.Windows.Forms.MenuItem
        Me.mnuBracing = New System.Windows.Forms.MenuItem
        Me.mnuSupports = New System.Windows.Forms.MenuItem
        Me.mnuStuds = New System.Windows.Forms.MenuItem
        Me.mnuPourSequence = New System.Windows.Forms.MenuItem
        Me.mnuAnalysis = New System.Windows.Forms.MenuItem
        Me.mnuLinearAnalysis = New System.Windows.Forms.MenuItem
        Me.mnuBucklingAnalysis = New System.Windows.Forms.MenuItem
        Me.mnuResults = New System.Windows.Forms.MenuItem
        Me.mnuDeflections = New System.Windows.Forms.MenuItem
        Me.mnuCsecRot = New System.Windows.Forms.MenuItem
        Me.mnuCSecForces = New System.Windows.Forms.MenuItem
        Me.mnuStress = New System.Windows.Forms.MenuItem
        Me.mnuReactions = New System.Windows.Forms.MenuItem
        Me.mnuInternalBrc = New System.Windows.Forms.MenuItem
        Me.mnuExternalBrc = New System.Windows.Forms.MenuItem
        Me.mnuTopLateral = New System.Windows.Forms.MenuItem
        Me.mnuBuckledShape = New System.Windows.Forms.MenuItem
        Me.mnuAnlySummary = New System.Windows.Forms.MenuItem
        Me.mnuExport = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.ProcessLinear = New System.Diagnostics.Process
        Me.ProcessBuckling = New System.Diagnostics.Process
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuGeometry, Me.mnuPlate, Me.mnuBracing, Me.mnuSupports, Me.mnuStuds, Me.mnuPourSequence, Me.mnuAnalysis, Me.mnuResults, Me.mnuAbout})
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewProject, Me.mnuOpenProject, Me.mnuSaveProject, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        Me.mnuNewProject.Index = 0
        Me.mnuNewProject.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNewProject.Text = "&New Project"
        Me.mnuOpenProject.Index = 1
        Me.mnuOpenProject.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuOpenProject.Text = "&Open Project..."
        Me.mnuSaveProject.Enabled = False
        Me.mnuSaveProject.Index = 2
        Me.mnuSaveProject.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSaveProject.Text = "&Save Project..."
        Me.mnuExit.Index = 3
        Me.mnuExit.Text = "E&xit"
        Me.mnuGeometry.Enabled = False
        Me.mnuGeometry.Index = 1
        Me.mnuGeometry.Text = "&Geometry..."
        Me.mnuPlate.Enabled = False
        Me.mnuPlate.Index = 2
        Me.mnuPlate.Text = "&Plate Properties..."
        Me.mnuBracing.Enabled = False
        Me.mnuBracing.Index = 3
        Me.mnuBracing.Text = "&Bracing..."
        Me.mnuSupports.Enabled = False
        Me.mnuSupports.Index = 4
        Me.mnuSupports.Text = "&Supports..."
        Me.mnuStuds.Enabled = False
        Me.mnuStuds.Index = 5
        Me.mnuStuds.Text = "S&tuds..."
        Me.mnuPourSequence.Enabled = False
        Me.mnuPourSequence.Index = 6
        Me.mnuPourSequence.Text = "P&our Sequence..."
        Me.mnuAnalysis.Enabled = False
        Me.mnuAnalysis.Index = 7
        Me.mnuAnalysis.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLinearAnalysis, Me.mnuBucklingAnalysis})
        Me.mnuAnalysis.Text = "&Analysis"
        Me.mnuLinearAnalysis.Index = 0
        Me.mnuLinearAnalysis.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuLinearAnalysis.Text = "&Linear Analysis"
        Me.mnuBucklingAnalysis.Index = 1
        Me.mnuBucklingAnalysis.Shortcut = System.Windows.Forms.Shortcut.F6
        Me.mnuBucklingAnalysis.Text = "&Buckling Analysis..."
        Me.mnuResults.Enabled = False
        Me.mnuResults.Index = 8
        Me.mnuResults.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDeflections, Me.mnuCsecRot, Me.mnuCSecForces, Me.mnuStress, Me.mnuReactions, Me.mnuInternalBrc, Me.mnuExternalBrc, Me.mnuTopLateral, Me.mnuBuckledShape, Me.mnuAnlySummary, Me.mnuExport})
        Me.mnuResults.Text = "&Results"
        Me.mnuDeflections.Index = 0
        Me.mnuDeflections.Text = "&Deflections..."
        Me.mnuCsecRot.Index = 1
        Me.mnuCsecRot.Text = "&Cross Sectional Rotations..."
        Me.mnuCSecForces.Index = 2
        Me.mnuCSecForces.Text = "Cross Sectional &Forces..."
        Me.mnuStress.Index = 3
        Me.mnuStress.Text = "&Stresses..."
        Me.mnuReactions.Index = 4
        Me.mnuReactions.Text = "Support &Reactions..."
        Me.mnuInternalBrc.Index = 5
        Me.mnuInternalBrc.Text = "&Internal Brace Forces..."
        Me.mnuExternalBrc.Index = 6
        Me.mnuExternalBrc.Text = "&External Brace Forces..."
        Me.mnuTopLateral.Index = 7
        Me.mnuTopLateral.Text = "&Top Lateral Brace Forces..."
        Me.mnuBuckledShape.Index = 8
        Me.mnuBuckledShape.Text = "&Buckled Shape..."
        Me.mnuAnlySummary.Index = 9
        Me.mnuAnlySummary.Text = "&Analysis Summary..."
        Me.mnuExport.Index = 10
        Me.mnuExport.Text = "E&xport to Excel"
        Me.mnuAbout.Index = 9
        Me.mnuAbout.Text = "Abo&ut..."
        Me.ProcessLinear.SynchronizingObject = Me
        Me.ProcessBuckling.SynchronizingObject = Me
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(889, 655)
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 42)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DalroLin 2.0"
    End Sub
#End Region

#Region "Upgrade Support "
    ''' <summary>
    ''' Returns the shared main form. It builds a new one when none is stored or the stored one has
    ''' been disposed. The setter stores the given form directly, so the next read returns it unless
    ''' it has been disposed by then.
    ''' </summary>
    Public Shared Property DefInstance() As frmMain
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' m_InitializingDefInstance is True only while the constructor call on the next
                ' line runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmMain()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmMain)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Public Shared Property IsInitializing() As Object
        Get
        End Get
        Set(ByVal Value As Object)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Shows the window first, then starts the helper executable from the application's base
    ''' directory. Shell returns without waiting for it to finish.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Show()

        Dim strDalroLin As String
        strDalroLin = System.AppDomain.CurrentDomain.BaseDirectory

        Try
            Shell(strDalroLin & "DalroLin2Lic.exe", AppWinStyle.NormalFocus)
        Catch FerrNotFound As System.IO.FileNotFoundException

            ' When the executable is missing, the message is shown and End stops the whole
            ' application at once.
            MsgBox("License file not found!", MsgBoxStyle.OkOnly, "Error!")
            End
        End Try

    End Sub

    ''' <summary>
    ''' Repaints the whole client area in a fixed order: clear to white, a dashed horizontal line at
    ''' half height, the bridge, the plate, then the deck lines, so later drawings sit on top. For
    ''' example, a client area 889 wide and 655 high puts the line at y = 327.5, running from x = 0
    ''' to 889.
    ''' </summary>
    Public Sub frmMain_Paint(ByVal Sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        ' Clear The Previous Drawing
        e.Graphics.Clear(Color.White)

        ' Draw the Line to represent the plate
        Dim xL As Single = Me.DefInstance.ClientRectangle.Width
        Dim yL As Single = Me.DefInstance.ClientRectangle.Height
        Dim myPen As New Pen(Color.Black, 1)
        myPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        e.Graphics.DrawLine(myPen, 0, yL / 2, xL, yL / 2)
        ' The pen is created on every paint, so it is disposed right after its single use.
        myPen.Dispose()

        'Draw the Bridge
        If intNgird = 1 Then
            ' intNgird picks the bridge drawing. Any value other than 1 or 2 draws no bridge, but
            ' the plate and deck are still drawn.
            PlotBridge1(xL, yL)
        ElseIf intNgird = 2 Then
            PlotBridge2(xL, yL)
        End If

        ' Draw the Plate
        PlotPlate(xL, yL)

        'Draw the Deck Lines
        PlotDeck(xL, yL)

    End Sub
    ''' <summary>
    ''' Prompts only when blnNeedsSaving is set. Yes opens a save dialog and writes the file. Cancel
    ''' in either the message box or the save dialog sets e.Cancel, so the form stays open. No
    ''' closes without writing.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Dim response As Object

        If blnNeedsSaving Then
            response = MsgBox("Do you want to save the project?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation, "DalroLin 2.0")

            ' Under Option Strict Off, response is an Object, so these comparisons with
            ' MsgBoxResult are resolved at run time.
            If response = MsgBoxResult.Yes Then ' User chose Yes.

                'Set up the save dialog box to select the location for the INP file to be saved
                Dim SaveFileDialog1 As New SaveFileDialog()

                SaveFileDialog1.InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
                SaveFileDialog1.Filter = "DalroLin Input Files (*.inp)|*.inp"
                SaveFileDialog1.FilterIndex = 2
                SaveFileDialog1.RestoreDirectory = True

                If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    strInputFile = SaveFileDialog1.FileName
                    WriteInputFile(strInputFile)
                Else
                    e.Cancel = True
                End If

            ElseIf response = MsgBoxResult.No Then ' User chose No.

            ElseIf response = MsgBoxResult.Cancel Then ' User chose Cancel.
                e.Cancel = True

            End If

        End If

    End Sub

    Public Sub mnuNewProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuNewProject.Click

        ' An empty project opens the input menus; Results wait for an analysis.
        ClearData()
        EnableProjectMenus()

        ' Refresh forces the Paint handler to run, so the drawing matches the cleared data.
        Me.Refresh()

    End Sub

    Public Sub mnuOpenProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpenProject.Click

        'Set up the open dialog box to select the INP file to be read
        Dim OpenFileDialog1 As New OpenFileDialog()

        OpenFileDialog1.InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
        OpenFileDialog1.Title = "Open Project"
        OpenFileDialog1.Filter = "DalroLin Input Files (*.inp)|*.inp"
        OpenFileDialog1.FilterIndex = 2
        OpenFileDialog1.RestoreDirectory = True

        ' Cancel leaves the current project as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Data is cleared only after the user picks a file and before it is read, so values
            ' from the previous project cannot carry over into the opened one.
            ClearData()
            strInputFile = OpenFileDialog1.FileName
            ReadInputFile(strInputFile)
            EnableProjectMenus()

            Me.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Enables what a project needs: saving, every input menu and Analysis. Results stay off.
    ''' </summary>
    Private Sub EnableProjectMenus()
        ' Results is forced off here, so it can only open after an analysis succeeds on this
        ' project's data.
        mnuSaveProject.Enabled = True
        mnuGeometry.Enabled = True
        mnuPlate.Enabled = True
        mnuBracing.Enabled = True
        mnuSupports.Enabled = True
        mnuStuds.Enabled = True
        mnuPourSequence.Enabled = True
        mnuAnalysis.Enabled = True
        mnuResults.Enabled = False
    End Sub

    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        ' Closing runs frmMain_Closing, which asks to save unsaved changes.
        Me.Close()
    End Sub

    Public Sub mnuSaveProject_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveProject.Click

        'Set up the save dialog box to select the location for the INP file to be saved
        Dim SaveFileDialog1 As New SaveFileDialog()

        SaveFileDialog1.InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
        SaveFileDialog1.Title = "Save Project As"
        SaveFileDialog1.Filter = "DalroLin Input Files (*.inp)|*.inp"
        SaveFileDialog1.FilterIndex = 2
        SaveFileDialog1.RestoreDirectory = True
        ' Pre-fills the dialog with the current input path.
        SaveFileDialog1.FileName = strInputFile

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            strInputFile = SaveFileDialog1.FileName
            WriteInputFile(strInputFile)
        Else
            ' Cancelling leaves blnNeedsSaving unchanged, so closing the form will still ask to
            ' save.
            Exit Sub
        End If

        blnNeedsSaving = False
    End Sub
    ''' <summary>
    ''' Each input handler follows the same pattern. OK marks the project unsaved and disables
    ''' Results, since existing output no longer matches the input; any other result changes
    ''' neither. The dialog is disposed either way and the form repaints.
    ''' </summary>
    Public Sub mnuGeometry_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGeometry.Click

        If frmGeometry.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then
            blnNeedsSaving = True
            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmGeometry.DefInstance.Dispose()

        Me.Refresh()

    End Sub
    Public Sub mnuPlate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPlate.Click

        If frmPlate.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then
            blnNeedsSaving = True
            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmPlate.DefInstance.Dispose()

        Me.Refresh()
    End Sub
    Public Sub mnuBracing_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBracing.Click
        If frmBracing.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then

            blnNeedsSaving = True
            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmBracing.DefInstance.Dispose()

        Me.Refresh()

    End Sub
    Public Sub mnuSupports_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSupports.Click
        If frmSupport.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then

            blnNeedsSaving = True
            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmSupport.DefInstance.Dispose()
        Me.Refresh()

    End Sub
    Public Sub mnuStuds_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStuds.Click
        If frmStud.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then

            blnNeedsSaving = True

            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmStud.DefInstance.Dispose()

    End Sub
    Public Sub mnuPourSequence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPourSequence.Click
        If frmPourSequence.DefInstance.ShowDialog = Windows.Forms.DialogResult.OK Then

            blnNeedsSaving = True
            Me.DefInstance.mnuResults.Enabled = False
        End If

        frmPourSequence.DefInstance.Dispose()

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Clears blnBuckle, disables Results and runs CheckEntry, which leaves its verdict in
    ''' blnCorrectInput. Only valid input is prepared and passed to the external executable.
    ''' intExitCode starts at -1, so rejected input keeps Results off. For example, exit code 0 with
    ''' intNofIntBrc = 2 and intNofExtBrc = 0 enables Internal Brace Forces and disables External
    ''' Brace Forces.
    ''' </summary>
    Public Sub mnuLinearAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLinearAnalysis.Click

        blnBuckle = False
        Me.DefInstance.mnuResults.Enabled = False

        CheckEntry()

        Dim strDalroLin As String
        Dim intExitCode As Integer = -1

        If blnCorrectInput = True Then

            PrepareInput()

            strDalroLin = System.AppDomain.CurrentDomain.BaseDirectory
            ProcessLinear.StartInfo.FileName = strDalroLin & "dalmenix.exe"
            ProcessLinear.StartInfo.UseShellExecute = True
            ProcessLinear.Start()
            ' WaitForExit blocks the UI thread, so the main window does not respond or repaint
            ' until the process ends.
            ProcessLinear.WaitForExit()

            ' Only exit code 0 counts as success. Any other code leaves Results disabled.
            intExitCode = ProcessLinear.ExitCode

        End If

        If intExitCode = 0 Then

            Me.DefInstance.mnuResults.Enabled = True
            ' A brace result menu follows its count. A negative count matches neither branch and
            ' leaves the item as it was.
            If intNofIntBrc = 0 Then
                Me.DefInstance.mnuInternalBrc.Enabled = False
            ElseIf intNofIntBrc > 0 Then
                Me.DefInstance.mnuInternalBrc.Enabled = True
            End If

            If intNofExtBrc = 0 Then
                Me.DefInstance.mnuExternalBrc.Enabled = False
            ElseIf intNofExtBrc > 0 Then
                Me.DefInstance.mnuExternalBrc.Enabled = True
            End If

            If intNofTplBrc = 0 Then
                Me.DefInstance.mnuTopLateral.Enabled = False
            ElseIf intNofTplBrc > 0 Then
                Me.DefInstance.mnuTopLateral.Enabled = True
            End If

            ' After a linear run Buckled Shape stays off. Only the buckling handler turns it on.
            Me.DefInstance.mnuBuckledShape.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Runs only when the buckling options dialog returns OK. It starts the same executable as the
    ''' linear run, but with blnBuckle set to True before CheckEntry and PrepareInput. Cancelling
    ''' leaves Results, blnBuckle and the menus as they were.
    ''' </summary>
    Public Sub mnuBucklingAnalysis_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBucklingAnalysis.Click

        Dim strDalroLin As String
        Dim intExitCode As Integer = -1

        If frmBucklingAnalysis.DefInstance.ShowDialog() = Windows.Forms.DialogResult.OK Then

            blnBuckle = True

            Me.DefInstance.mnuResults.Enabled = False
            CheckEntry()

            If blnCorrectInput = True Then

                PrepareInput()

                strDalroLin = System.AppDomain.CurrentDomain.BaseDirectory
                ProcessBuckling.StartInfo.FileName = strDalroLin & "dalmenix.exe"
                ProcessBuckling.StartInfo.UseShellExecute = True
                ProcessBuckling.Start()
                ProcessBuckling.WaitForExit()

                intExitCode = ProcessBuckling.ExitCode

            End If

            If intExitCode = 0 Then

                Me.DefInstance.mnuResults.Enabled = True
                If intNofIntBrc = 0 Then
                    Me.DefInstance.mnuInternalBrc.Enabled = False
                ElseIf intNofIntBrc > 0 Then
                    Me.DefInstance.mnuInternalBrc.Enabled = True
                End If

                If intNofExtBrc = 0 Then
                    Me.DefInstance.mnuExternalBrc.Enabled = False
                ElseIf intNofExtBrc > 0 Then
                    Me.DefInstance.mnuExternalBrc.Enabled = True
                End If

                If intNofTplBrc = 0 Then
                    Me.DefInstance.mnuTopLateral.Enabled = False
                ElseIf intNofTplBrc > 0 Then
                    Me.DefInstance.mnuTopLateral.Enabled = True
                End If

                ' Unlike the linear path, a successful buckling run also enables Buckled Shape.
                Me.DefInstance.mnuBuckledShape.Enabled = True


            End If

        End If

        ' The options dialog is disposed whether or not it was accepted, then focus returns to the
        ' main form.
        frmBucklingAnalysis.DefInstance.Dispose()
        Me.DefInstance.Focus()

    End Sub
    ''' <summary>
    ''' Each result viewer opens modally and is disposed once it closes. These handlers are
    ''' reachable only while Results is enabled, which needs a successful analysis.
    ''' </summary>
    Public Sub mnuDeflections_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeflections.Click
        frmDeflections.DefInstance.ShowDialog()

        frmDeflections.DefInstance.Dispose()

    End Sub
    Public Sub mnuCsecRot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCsecRot.Click
        frmRotations.DefInstance.ShowDialog()

        frmRotations.DefInstance.Dispose()

    End Sub
    Public Sub mnuCSecForces_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCSecForces.Click
        frmCsecForces.DefInstance.ShowDialog()

        frmCsecForces.DefInstance.Dispose()

    End Sub

    Public Sub mnuStress_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuStress.Click
        frmStress.DefInstance.ShowDialog()

        frmStress.DefInstance.Dispose()

    End Sub

    Public Sub mnuReactions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuReactions.Click
        frmReactions.DefInstance.ShowDialog()

        frmReactions.DefInstance.Dispose()

    End Sub
    Public Sub mnuInternalBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuInternalBrc.Click
        frmInternalBrace.DefInstance.ShowDialog()

        frmInternalBrace.DefInstance.Dispose()

    End Sub
    Public Sub mnuExternalBrc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExternalBrc.Click
        frmExternalBrace.DefInstance.ShowDialog()

        frmExternalBrace.DefInstance.Dispose()
    End Sub

    Public Sub mnuTopLateral_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuTopLateral.Click
        frmTopLateral.DefInstance.ShowDialog()

        frmTopLateral.DefInstance.Dispose()
    End Sub


    ''' <summary>
    ''' Buckled Shape is enabled only by a successful buckling run, so this viewer opens only after
    ''' one.
    ''' </summary>
    Public Sub mnuBuckledShape_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBuckledShape.Click
        frmBuckledShape.DefInstance.ShowDialog()

        frmBuckledShape.DefInstance.Dispose()
    End Sub

End Class

#Region " Option Statements "

Option Strict On
Option Explicit On

#End Region ' Option Statements

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private ReadOnly HostForm As System.Windows.Forms.Form
    Private Shared m_vb6FormDefInstance As frmMain
    Private Shared m_InitializingDefInstance As Boolean

#Region " SubMain "

    ''' <summary> Initiates the application.  </summary>
    <STAThread()> Public Shared Sub Main()


        ' Application.Run blocks until this form closes. The single-threaded apartment from
        ' STAThread is what the COM-based grid, chart and Excel controls need.
        System.Windows.Forms.Application.Run(New frmMain())
    End Sub

#End Region ' SubMain

    ' Mono puts a form on screen only after its Load returns, so the Show that opens frmMain_Load
    ' would change nothing; hidden first, the form is put on screen by that Show, before the
    ' licence step.
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.Visible = False
        MyBase.OnLoad(e)
    End Sub

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        ' This forces a full repaint on every resize, not just of the newly exposed edges.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)

        ' The default instance is set only once. Later forms never replace it.
        If m_vb6FormDefInstance Is Nothing Then
            ' While this flag is set, whichever instance is being built becomes the default,
            ' whatever the entry point.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region ' Constructors

#Region " Dispose "

    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)

        ' When Disposing is False, the call comes from the finalizer, so managed components are
        ' left alone.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        ' The base form is disposed on both paths.
        MyBase.Dispose(Disposing)

    End Sub

#End Region ' Dispose

#Region " Component Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents mnuNewProject As System.Windows.Forms.MenuItem
    Public WithEvents mnuSaveProject As System.Windows.Forms.MenuItem
    Public WithEvents mnuExit As System.Windows.Forms.MenuItem
    Public WithEvents mnuFile As System.Windows.Forms.MenuItem
    Public WithEvents mnuGeometry As System.Windows.Forms.MenuItem
    Public WithEvents mnuPlate As System.Windows.Forms.MenuItem
    Public WithEvents mnuBracing As System.Windows.Forms.MenuItem
    Public WithEvents mnuPourSequence As System.Windows.Forms.MenuItem
    Public WithEvents mnuLinearAnalysis As System.Windows.Forms.MenuItem
    Public WithEvents mnuBucklingAnalysis As System.Windows.Forms.MenuItem
    Public WithEvents mnuAnalysis As System.Windows.Forms.MenuItem
    Public WithEvents mnuDeflections As System.Windows.Forms.MenuItem
    Public WithEvents mnuCsecRot As System.Windows.Forms.MenuItem
    Public WithEvents mnuCSecForces As System.Windows.Forms.MenuItem
    Public WithEvents mnuStress As System.Windows.Forms.MenuItem
    Public WithEvents mnuInternalBrc As System.Windows.Forms.MenuItem
    Public WithEvents mnuExternalBrc As System.Windows.Forms.MenuItem
    Public WithEvents mnuTopLateral As System.Windows.Forms.MenuItem
    Public WithEvents mnuBuckledShape As System.Windows.Forms.MenuItem
    Public WithEvents mnuAnlySummary As System.Windows.Forms.MenuItem
    Public WithEvents mnuResults As System.Windows.Forms.MenuItem
    Public WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Public WithEvents mnuExport As System.Windows.Forms.MenuItem
    Public WithEvents mnuReactions As System.Windows.Forms.MenuItem
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Private WithEvents ProcessLinear As System.Diagnostics.Process
    Private WithEvents ProcessBuckling As System.Diagnostics.Process
    Public WithEvents mnuOpenProject As System.Windows.Forms.MenuItem
    Public WithEvents mnuSupports As MenuItem
    Public WithEvents mnuStuds As MenuItem
    Public MainMenu1 As System.Windows.Forms.MainMenu
#End Region ' Component Designer generated code

End Class

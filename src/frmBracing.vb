' Declares a Windows Forms window holding buttons, text boxes, labels and an ActiveX MSFlexGrid
' grid, along with a shared default instance. The constructor may record the new instance as that
' default before the designer builds the controls. Dispose releases the designer's component
' container. Four private Short fields hold form state next to the controls.
Partial Friend Class frmBracing
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmBracing
    Private Shared m_InitializingDefInstance As Boolean

    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default; later instances leave it
        ' unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            ' When the shared flag is set, the instance under construction becomes the default
            ' whatever the entry point is.
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    ' Otherwise the instance becomes the default only when this form's type
                    ' declares the program's entry point; any exception from this check is
                    ' swallowed and leaves the default unset.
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

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose and not from finalization; the base
        ' class is disposed in both cases.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    Public WithEvents cmdCancel02 As System.Windows.Forms.Button
    Public WithEvents cmdSaveData02 As System.Windows.Forms.Button
    Public WithEvents lblAddIntBrc As System.Windows.Forms.Label
    Public WithEvents lblRemIntBrc As System.Windows.Forms.Label
    Public WithEvents lblIden1 As System.Windows.Forms.Label
    Public WithEvents lblEsIntBrc01 As System.Windows.Forms.Label
    Public WithEvents lblEsIntBrc02 As System.Windows.Forms.Label
    Public WithEvents lblEsIntBrc03 As System.Windows.Forms.Label
    Public WithEvents lblEsIntBrc04 As System.Windows.Forms.Label
    ''' <summary>
    ''' ActiveX grid wrapper; WithEvents lets its events be handled with Handles clauses.
    ''' </summary>
    Public WithEvents IntBrcGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents txtText1 As System.Windows.Forms.TextBox
    Public WithEvents cmdAddIntBrc As System.Windows.Forms.Button
    Public WithEvents txtAddIntBrc As System.Windows.Forms.TextBox
    Public WithEvents cmdremIntBrace As System.Windows.Forms.Button
    Public WithEvents txtRemIntBrc As System.Windows.Forms.TextBox
    Public WithEvents cmdTypeIntBrc As System.Windows.Forms.Button
    Public WithEvents txtTypeIntBrc As System.Windows.Forms.TextBox
    Public WithEvents cmdAreaIntBrc As System.Windows.Forms.Button

    Private intIbrcFrm As Short
    Private intEbrcFrm As Short
    Private intTbrcFrm As Short
    Private intWbstFrm As Short
End Class

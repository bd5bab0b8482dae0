Partial Class frmBracing
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents cmdAllType2 As System.Windows.Forms.Button
    Public WithEvents cmdAllType1 As System.Windows.Forms.Button
    Public WithEvents txtRemTplBrc As System.Windows.Forms.TextBox
    Public WithEvents cmdRemTplBrace As System.Windows.Forms.Button
    Public WithEvents txtAddTplBrc As System.Windows.Forms.TextBox
    Public WithEvents cmdAddTplBrc As System.Windows.Forms.Button
    Public WithEvents txtText3 As System.Windows.Forms.TextBox
    Public WithEvents TplBrcGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblEsTplBrc04 As System.Windows.Forms.Label
    Public WithEvents lblEsTplBrc03 As System.Windows.Forms.Label
    Public WithEvents lblEsTplBrc02 As System.Windows.Forms.Label
    Public WithEvents lblEsTplBrc01 As System.Windows.Forms.Label
    Public WithEvents lblIden3 As System.Windows.Forms.Label
    Public WithEvents lblRemTplBrc As System.Windows.Forms.Label
    Public WithEvents lblAddTplBrc As System.Windows.Forms.Label
    Public WithEvents _BracingTab3_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdMatchIntBrc As System.Windows.Forms.Button
    Public WithEvents txtText4 As System.Windows.Forms.TextBox
    Public WithEvents cmdWidthWebStf As System.Windows.Forms.Button
    Public WithEvents txtWidthWebStf As System.Windows.Forms.TextBox
    Public WithEvents cmdThWebStf As System.Windows.Forms.Button
    Public WithEvents txtThWebStf As System.Windows.Forms.TextBox
    Public WithEvents cmdremWebStf As System.Windows.Forms.Button
    Public WithEvents txtRemWebStf As System.Windows.Forms.TextBox
    Public WithEvents cmdRemAllWebStf As System.Windows.Forms.Button
    Public WithEvents txtEsWebStfL1 As System.Windows.Forms.TextBox
    Public WithEvents txtEsWebStfL2 As System.Windows.Forms.TextBox
    Public WithEvents txtEsWebStfNum As System.Windows.Forms.TextBox
    Public WithEvents cmdEsWebStf As System.Windows.Forms.Button
    Public WithEvents txtAddWebStf As System.Windows.Forms.TextBox
    Public WithEvents cmdAddWebStf As System.Windows.Forms.Button
    Public WithEvents WebStfGrid As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents lblIden4 As System.Windows.Forms.Label
    Public WithEvents lblRemWebStf As System.Windows.Forms.Label
    Public WithEvents lblEsWebStf02 As System.Windows.Forms.Label
    Public WithEvents lblEsWebStf03 As System.Windows.Forms.Label
    Public WithEvents lblEsWebStf04 As System.Windows.Forms.Label
    Public WithEvents lblEsWebStf01 As System.Windows.Forms.Label
    Public WithEvents lblAddWebStf As System.Windows.Forms.Label
    Public WithEvents _BracingTab3_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents BracingTab3 As System.Windows.Forms.TabControl
#End Region 
End Class

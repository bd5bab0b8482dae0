Partial Class frmBracing
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txtAreaIntBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdRemAllIntBrc As System.Windows.Forms.Button
	Public WithEvents txtEsIntBrcNum As System.Windows.Forms.TextBox
	Public WithEvents txtEsIntBrcL1 As System.Windows.Forms.TextBox
	Public WithEvents txtEsIntBrcL2 As System.Windows.Forms.TextBox
	Public WithEvents cmdEsIntBrc As System.Windows.Forms.Button
	Public WithEvents cmdShowIntBrc As System.Windows.Forms.Button
	Public WithEvents _BracingTab3_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmdShowExtBrc As System.Windows.Forms.Button
	Public WithEvents txtEsExtBrcL2 As System.Windows.Forms.TextBox
	Public WithEvents txtEsExtBrcL1 As System.Windows.Forms.TextBox
	Public WithEvents txtEsExtBrcNum As System.Windows.Forms.TextBox
	Public WithEvents cmdEsExtBrc As System.Windows.Forms.Button
	Public WithEvents cmdRemAllExtBrc As System.Windows.Forms.Button
	Public WithEvents txtAreaExtBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdAreaExtBrc As System.Windows.Forms.Button
	Public WithEvents txtTypeExtBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdTypeExtBrc As System.Windows.Forms.Button
	Public WithEvents txtRemExtBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdRemExtBrace As System.Windows.Forms.Button
	Public WithEvents txtAddExtBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdAddExtBrc As System.Windows.Forms.Button
	Public WithEvents txtText2 As System.Windows.Forms.TextBox
	Public WithEvents ExtBrcGrid As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents lblEsExtBrc04 As System.Windows.Forms.Label
	Public WithEvents lblEsExtBrc03 As System.Windows.Forms.Label
	Public WithEvents lblEsExtBrc02 As System.Windows.Forms.Label
	Public WithEvents lblEsExtBrc01 As System.Windows.Forms.Label
	Public WithEvents lblIden2 As System.Windows.Forms.Label
	Public WithEvents lblRemExtBrc As System.Windows.Forms.Label
	Public WithEvents lblAddExtBrc As System.Windows.Forms.Label
	Public WithEvents _BracingTab3_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents cmdShowTplBrc As System.Windows.Forms.Button
	Public WithEvents txtEsTplBrcL2 As System.Windows.Forms.TextBox
	Public WithEvents txtEsTplBrcL1 As System.Windows.Forms.TextBox
	Public WithEvents txtEsTplBrcNum As System.Windows.Forms.TextBox
	Public WithEvents cmdEsTplBrc As System.Windows.Forms.Button
	Public WithEvents cmdRemAllTplBrc As System.Windows.Forms.Button
	Public WithEvents txtAreaTplBrc As System.Windows.Forms.TextBox
	Public WithEvents cmdAreaTplBrc As System.Windows.Forms.Button
	Public WithEvents cmdAlter2 As System.Windows.Forms.Button
	Public WithEvents cmdAlter1 As System.Windows.Forms.Button
#End Region 
End Class

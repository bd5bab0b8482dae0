' Shows the support reactions of the analysis runs in a flex grid, with one row per support
' location and one column, or one Outside/Inside pair of columns, per run. On load the form reads
' the reactions through ReadReactions, then checks the incremental option, whose CheckedChanged
' handler fills the grid. Switching between the two options refills the grid with incremental or
' total values. All counts, locations and reaction arrays come from shared program-level
' variables, and the form is reached through a lazily created shared default instance.
Option Strict Off
Option Explicit On
Public Class frmReactions
	Inherits System.Windows.Forms.Form

	Private Shared m_vb6FormDefInstance As frmReactions
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public Shared Property DefInstance() As frmReactions
		Get
			' A closed form is disposed, so a new one is built instead of handing back the dead
			' instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' This flag is True only while the constructor runs.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmReactions()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmReactions)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	Private Sub frmReactions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' With no runs or fewer than two supports there is nothing to show, so the form closes.
		If intOutNofRuns <= 0 Or intNofSupport <= 1 Then
			' The form is closed through the shared default instance.
			frmReactions.DefInstance.Close()
			Exit Sub
		End If
		Call ReadReactions()
		' Setting Checked raises CheckedChanged when the value changes, which runs IncReactions to
		' fill the grid.
		optIncremental.Checked = True
		' In buckling mode the options are disabled so the user cannot switch views.
		If blnBuckle Then
			optIncremental.Enabled = False
			optTotal.Enabled = False
			lblReactions.Text = "Total Reactions (kips)"
		End If
	End Sub

	Private Sub frmReactions_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
	End Sub

	Private Sub optIncremental_CheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optIncremental.CheckedChanged
		Call IncReactions()
	End Sub

	Private Sub optTotal_CheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTotal.CheckedChanged
		Call TotReactions()
	End Sub

	''' <summary>
	''' Rebuilds the whole grid from sngIncReactions, indexed as (run, support, girder column 1 or
	''' 2). Any intNgird other than 1 or 2 leaves the grid as it was.
	''' </summary>
	Private Sub IncReactions()
		Dim i, j As Short

		lblReactions.Text = "Incremental Reactions (kips)"
		If intNgird = 1 Then
			ReactionGrid.Cols = 1 + intOutNofRuns
			ReactionGrid.Rows = intNofSupport + 1
			ReactionGrid.TextMatrix(0, 0) = "Location (ft)"
			ReactionGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			For j = 1 To intOutNofRuns
				ReactionGrid.TextMatrix(0, j) = "Analysis " & CStr(j)
				ReactionGrid.ColAlignment(j) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			Next 
			For i = 1 To intNofSupport
				ReactionGrid.TextMatrix(i, 0) = CStr(dblLocSupport(i))
				For j = 1 To intOutNofRuns
					ReactionGrid.TextMatrix(i, j) = CStr(sngIncReactions(j, i, 1))
				Next
			Next 
		ElseIf intNgird = 2 Then 
			' Each run takes two columns, run j using columns 2j-1 (Outside) and 2j (Inside). With
			' 3 runs and 4 supports this gives Cols = 7 and Rows = 6, and run 2 lands in columns 3
			' and 4.
			ReactionGrid.Cols = 1 + 2 * intOutNofRuns
			ReactionGrid.Rows = intNofSupport + 2
			' Row 0 holds the run titles and row 1 the Outside/Inside subheads, so the location
			' caption sits on row 1.
			ReactionGrid.TextMatrix(1, 0) = "Location (ft)"
			ReactionGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			For j = 1 To intOutNofRuns
				ReactionGrid.TextMatrix(0, 2 * j - 1) = "Analysis " & CStr(j)
				ReactionGrid.TextMatrix(1, 2 * j - 1) = "Outside"
				ReactionGrid.TextMatrix(1, 2 * j) = "Inside"
				ReactionGrid.ColAlignment(2 * j - 1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				ReactionGrid.ColAlignment(2 * j) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			Next 
			' Both header rows stay fixed, so support data starts at row i + 1.
			ReactionGrid.FixedRows = 2
			For i = 1 To intNofSupport
				ReactionGrid.TextMatrix(i + 1, 0) = CStr(dblLocSupport(i))
				For j = 1 To intOutNofRuns
					ReactionGrid.TextMatrix(i + 1, 2 * j - 1) = CStr(sngIncReactions(j, i, 1))
					ReactionGrid.TextMatrix(i + 1, 2 * j) = CStr(sngIncReactions(j, i, 2))
				Next
			Next 
		End If
	End Sub

	''' <summary>
	''' Uses the same grid layout as IncReactions but fills it from sngTotReactions.
	''' </summary>
	Private Sub TotReactions()
		Dim i, j As Short

		lblReactions.Text = "Total Reactions (kips)"
		If intNgird = 1 Then
			ReactionGrid.Cols = 1 + intOutNofRuns
			ReactionGrid.Rows = intNofSupport + 1
			ReactionGrid.TextMatrix(0, 0) = "Location (ft)"
			ReactionGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			For j = 1 To intOutNofRuns
				ReactionGrid.TextMatrix(0, j) = "Analysis " & CStr(j)
				ReactionGrid.ColAlignment(j) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			Next 
			For i = 1 To intNofSupport
				ReactionGrid.TextMatrix(i, 0) = CStr(dblLocSupport(i))
				For j = 1 To intOutNofRuns
					ReactionGrid.TextMatrix(i, j) = CStr(sngTotReactions(j, i, 1))
				Next
			Next 
		ElseIf intNgird = 2 Then 
			ReactionGrid.Cols = 1 + 2 * intOutNofRuns
			ReactionGrid.Rows = intNofSupport + 2
			ReactionGrid.TextMatrix(1, 0) = "Location (ft)"
			ReactionGrid.ColAlignment(0) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			For j = 1 To intOutNofRuns
				ReactionGrid.TextMatrix(0, 2 * j - 1) = "Analysis " & CStr(j)
				ReactionGrid.TextMatrix(1, 2 * j - 1) = "Outside"
				ReactionGrid.TextMatrix(1, 2 * j) = "Inside"
				ReactionGrid.ColAlignment(2 * j - 1) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
				ReactionGrid.ColAlignment(2 * j) = MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
			Next 
			ReactionGrid.FixedRows = 2
			For i = 1 To intNofSupport
				ReactionGrid.TextMatrix(i + 1, 0) = CStr(dblLocSupport(i))
				For j = 1 To intOutNofRuns
					ReactionGrid.TextMatrix(i + 1, 2 * j - 1) = CStr(sngTotReactions(j, i, 1))
					ReactionGrid.TextMatrix(i + 1, 2 * j) = CStr(sngTotReactions(j, i, 2))
				Next
			Next 
		End If
	End Sub

	''' <summary>
	''' Closes the shared default instance.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		frmReactions.DefInstance.Close()
	End Sub
End Class

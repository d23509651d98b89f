' Displays the templates of the business's website and lets users add, edit and remove them.
' Initialise runs once: it applies access and edit mode, reads the website's WorkUID from a
' business property, fetches that website and points GridTemplates at its Templates collection.
' Edit-mode changes from UI toggle the grid's edit and remove columns and the add button, and
' removal locks the item before asking for confirmation.
Imports DBClasses

Public Class conManagementWebSiteTemplates

#Region "Variables and access properties"
	''' <summary>
	''' Set before the other steps in Initialise, so later calls skip the lookups and grid binding.
	''' </summary>
	Private Initialized As Boolean = False

	Private WithEvents UI As UIClass = Prg.UI
	Private WithEvents DB As DBClass = Prg.DB
#End Region

#Region "Events"
	Public Event ObjectEditClicked(ByVal TempObject As Object)
	Public Event ShowListViewer(ByRef TempData As List(Of String))
#End Region

#Region "Objects Accessible by procedures"
	Public CurrentWebSite As WebSiteClass = Nothing
	Private TimerBusy As Boolean = False
	Private SyncPreviewData As Dictionary(Of String, List(Of String)) = Nothing
	Private SyncResultData As Dictionary(Of String, List(Of String)) = Nothing
#End Region

#Region "Initialisation procedures"
	Public Sub Initialise()
		If Not Initialized Then
			Dim TempLong As Long

			Initialized = True

			SetAccessUI(Prg.CurrentSalesRep.Access)
			EditModeChanged(Prg.EditMode)

			TempLong = 0
			' The website is found indirectly, through the WorkUID stored under the business's
			' "WebSite.WorkUID" property.
			TempLong = Prg.DB.GetPropertyValue("Business", Prg.DB.Business.WorkUID, "WebSite.WorkUID")
			CurrentWebSite = Prg.DB.ProcessDataRequestGetWebSite(TempLong)
			ShowWebSite(CurrentWebSite)

			' The grid is bound only when a website was fetched, because ShowWebSite has already
			' warned the user otherwise.
			If Not IsNothing(CurrentWebSite) Then
				GridTemplates.SetObjectToMonitor(CurrentWebSite.WorkUID, "Templates")
			End If
		End If
	End Sub
#End Region

#Region "Display procedures"
	Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
	End Sub

	Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
		GridTemplates.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})

		bAddTemplate.Visible = TempEnabled
	End Sub

	''' <summary>
	''' Writes one file per business tongue, named prefix plus index plus ".txt". With three tongues
	''' and two entries, files 0 and 1 are written and index 2 is skipped. Empty entries are skipped
	''' too.
	''' </summary>
	Private Sub SaveTemplate(ByVal TempFileName As String, ByRef TempTemplate As WebHtmlTemplateClass)
		Dim TempCount As Integer

		If Not IsNothing(TempTemplate) Then
			For TempCount = 0 To Prg.DB.Business.Tongues.Count - 1
				If TempTemplate.Template.Count >= TempCount + 1 Then
					If TempTemplate.Template(TempCount) <> "" Then
						General.SaveBinaryFile(TempFileName & TempCount.ToString & ".txt", TempTemplate.Template(TempCount), False)
					End If
				End If
			Next TempCount
		End If
	End Sub

	Private Sub ShowWebSite(ByRef TempWebSite As WebSiteClass)
		If Not IsNothing(TempWebSite) Then
			CurrentWebSite = TempWebSite
		Else
			MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
		End If
	End Sub
#End Region

#Region "Load Page"

#End Region

#Region "Handlers"
	Private Sub conManagementWebSiteTemplates_Load(sender As Object, e As EventArgs) Handles MyBase.Load

	End Sub

	Private Sub bAddTemplate_Click(sender As System.Object, e As System.EventArgs) Handles bAddTemplate.Click
		Dim TempWorkUID As Long

		TempWorkUID = Prg.DB.RequestNewWorkUIDs(1)
		If Not IsNothing(TempWorkUID) Then
			' Attaches the new template, under the reserved WorkUID, to the current website's
			' Templates collection.
			Prg.DB.AddObject(CurrentWebSite.WorkUID, "WebHtmlTemplate", "Templates", TempWorkUID, 0)
		End If
	End Sub

	Private Sub bAddKeyword_Click(sender As System.Object, e As System.EventArgs)
		Dim TempWorkUID As Long

		TempWorkUID = Prg.DB.RequestNewWorkUIDs(1)
		If Not IsNothing(TempWorkUID) Then
			Prg.DB.AddObject(CurrentWebSite.WorkUID, "WebKeyword", "Keywords", TempWorkUID, 0)
		End If
	End Sub

	Private Sub GridTemplatesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridTemplates.ButtonClicked
		Select Case TempColName
			Case "colEdit"
				UI.StartFlowEdit(Me, TempWorkUID)
			Case "colRemove"
				' The lock is taken before the confirmation prompt, and declining releases it
				' through UnLock.
				If Prg.DB.Lock(TempWorkUID) Then
					If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = vbYes Then
						Prg.DB.RemoveObject(CurrentWebSite.WorkUID, "Templates", TempWorkUID, DBClass.eRemoveMode.Simple)
					Else
						Prg.DB.UnLock(TempWorkUID)
					End If
				Else
					MsgBox("Can't lock this item. This item is currently being used by another user.")
				End If
		End Select
	End Sub
#End Region
End Class

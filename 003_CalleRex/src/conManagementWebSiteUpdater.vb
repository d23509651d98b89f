' Drives a management screen that starts a web site update through Prg.DB and polls its progress.
' It also runs two background searches, a synchronize preview and a real synchronize, and shows
' their results as sectioned lists. Each start button requests a work UID, starts a custom search
' tagged with it and passes a delegate. The matching result handler re-enables the buttons and
' deserializes the returned "Data" into a dictionary of string lists. The show buttons flatten
' that stored dictionary for UI.ShowFlowList, and the cancel buttons pass the stored search's
' WorkUID to CancelSearch.
Option Explicit On
Option Infer Off

Imports DBClasses

Public Class conManagementWebSiteUpdater
    ''' <summary>
    ''' Set by Initialise on its first call, so the access and edit-mode setup run only once however
    ''' often Initialise is called.
    ''' </summary>
    Private Initialized As Boolean = False
    ''' <summary>
    ''' The WithEvents bindings let SetAccessUI and EditModeChanged handle DB.UpdateAccess and
    ''' UI.EditModeChanged; both take the shared Prg instances at construction, so Prg.UI and Prg.DB
    ''' must exist before this control is created.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Event ObjectEditClicked(ByVal TempObject As Object)
    Public Event ShowListViewer(ByRef TempData As List(Of String))

    ''' <summary>
    ''' Set while a tick is reading the update status, so a later tick does not start a second
    ''' status request over it.
    ''' </summary>
    Private TimerBusy As Boolean = False
    ''' <summary>
    ''' Section name to list of paths, for example "Files to add"; each stays Nothing until its
    ''' result handler has run.
    ''' </summary>
    Private SyncPreviewData As Dictionary(Of String, List(Of String)) = Nothing
    Private SyncResultData As Dictionary(Of String, List(Of String)) = Nothing

    ''' <summary>
    ''' Kept so the cancel buttons can pass the running search's WorkUID to CancelSearch.
    ''' </summary>
    Private SyncPreviewSearch As SearchClass = Nothing
    Private SyncSearch As SearchClass = Nothing

    Public Delegate Sub Delegate_GotSyncPreviewResultDelegate(ByRef TempData As Collection)
    Public Delegate Sub Delegate_GotSyncResultDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' Delegate instances handed to Prg.DB.Search; the handlers read the serialized result from the
    ''' "Data" entry of the data they receive.
    ''' </summary>
    Private ObjDelegate_GotSyncPreviewResultDelegate As New Delegate_GotSyncPreviewResultDelegate(AddressOf GotSyncPreviewResultDelegate)
    Private ObjDelegate_GotSyncResultDelegate As New Delegate_GotSyncResultDelegate(AddressOf GotSyncResultDelegate)

    'Initialise the user control
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True
            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)
        End If
    End Sub


    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    Private Sub ShowWebSite(ByRef TempWebSite As WebSiteClass)
        If Not IsNothing(TempWebSite) Then
            Prg.ErrorManager.AddError("Implement conManagementWebSiteUpdater->ShowWebSite")

        Else
            MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
        End If
    End Sub

    ''' <summary>
    ''' Clears the status label and shows a file count of zero before any update has run.
    ''' </summary>
    Private Sub conManagementWebSiteUpdater_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lUpdateWebSiteStatus.Text = ""
        lUpdateWebSiteAddedFiles.Text = "0"

    End Sub

    ''' <summary>
    ''' Resets the status and progress, asks the data layer to start the update, and then enables
    ''' the timer that polls its progress.
    ''' </summary>
    Private Sub bUpdateWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUpdateWebSite.Click
        lUpdateWebSiteStatus.Text = ""
        progressUpdateWebSite.Value = 0

        'Update web site
        Prg.DB.UpdateWebSite()

        'Start updating interface
        timerUpdateWebSite.Enabled = True
    End Sub

    ''' <summary>
    ''' Each tick reads the "WebSiteUpdate" status and copies Activity, UpdatedPercent and
    ''' AddedFilesCount into the controls, writing a control only when its value differs. The timer
    ''' stops when the status has a "Finished" key or when no status comes back.
    ''' </summary>
    Private Sub timerUpdateWebSite_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerUpdateWebSite.Tick
        If Not TimerBusy Then
            TimerBusy = True

            Dim Status As Collection = Nothing

            'Request the status of the web site update
            Status = Prg.DB.GetStatus("WebSiteUpdate")

            'Check result
            If Not IsNothing(Status) Then
                'Show current activity
                If lUpdateWebSiteStatus.Text <> Status("Activity") Then lUpdateWebSiteStatus.Text = CType(Status("Activity"), String)

                If Status.Contains("UpdatedPercent") Then
                    ' UpdatedPercent is assigned straight to the progress bar, so it has to lie
                    ' between the bar's Minimum and Maximum, for example 0 to 100 with default
                    ' settings, or the assignment throws.
                    If progressUpdateWebSite.Value <> Status("UpdatedPercent") Then progressUpdateWebSite.Value = CType(Status("UpdatedPercent"), Integer)
                End If

                'Show number of files added
                If Status.Contains("AddedFilesCount") Then
                    If lUpdateWebSiteAddedFiles.Text <> Status("AddedFilesCount").ToString Then lUpdateWebSiteAddedFiles.Text = Status("AddedFilesCount").ToString
                End If

                'Check if updating has been completed
                If Status.Contains("Finished") Then
                    ' Only the presence of the key is checked; its value is never read.
                    timerUpdateWebSite.Enabled = False
                End If
            Else
                'No result so disable timer
                timerUpdateWebSite.Enabled = False
            End If
        End If

        TimerBusy = False
    End Sub

    ''' <summary>
    ''' Disables starting a new preview and showing the old one until GotSyncPreviewResultDelegate
    ''' re-enables both.
    ''' </summary>
    Private Sub bSyncPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSyncPreview.Click
        bSyncPreview.Enabled = False
        bShowSyncPreview.Enabled = False
        Dim TempSearch As New SearchClass

        'Start the search
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.CustomSearch = "Synchronize Preview"
            ' The CustomSearch name selects the preview work. Passing Me and the delegate routes
            ' the result back to GotSyncPreviewResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotSyncPreviewResultDelegate)
            ' Stored so bCancelSyncPreview can cancel this search by its WorkUID.
            SyncPreviewSearch = TempSearch
            bCancelSyncPreview.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the buttons and replaces SyncPreviewData with the deserialized "Data" entry, which
    ''' bShowSyncPreview then reads.
    ''' </summary>
    Private Sub GotSyncPreviewResultDelegate(ByRef TempData As Object)
        bSyncPreview.Enabled = True
        bShowSyncPreview.Enabled = True
        bCancelSyncPreview.Enabled = False

        SyncPreviewData = General.DeSerialize(TempData("Data"), True)

    End Sub

    ''' <summary>
    ''' For each of eight section keys, adds a heading, a blank line, the section's entries through
    ''' General.AddListToList, and another blank line. Every key must exist in SyncPreviewData,
    ''' because a missing key makes the dictionary lookup throw.
    ''' </summary>
    Private Sub bShowSyncPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShowSyncPreview.Click
        Dim FlowItems As New List(Of String)
        FlowItems.Add("Directories to add:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Directories to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Directories to remove:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Directories to remove"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files to add:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Files to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files to modify:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Files to modify"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files to remove:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Files to remove"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Local WebStats directories to add:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Local WebStats directories to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Local WebStats files to add:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Local WebStats files to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Local WebStats files to modify:")
        FlowItems.Add("")
        General.AddListToList(SyncPreviewData("Local WebStats files to modify"), FlowItems, False)
        FlowItems.Add("")

        UI.ShowFlowList(Me, FlowItems)

    End Sub

    ''' <summary>
    ''' Disables a second synchronize and the old result view until GotSyncResultDelegate re-enables
    ''' both.
    ''' </summary>
    Private Sub bSynchronize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSynchronize.Click
        bSynchronize.Enabled = False
        bShowSyncResult.Enabled = False
        Dim TempSearch As New SearchClass

        'Start the search
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.CustomSearch = "Synchronize"
            ' Same call as the preview, but the "Synchronize" custom search performs the changes
            ' and reports back to GotSyncResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", TempSearch, Me, ObjDelegate_GotSyncResultDelegate)
            SyncSearch = TempSearch
            bCancelSync.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the buttons and replaces SyncResultData with the deserialized "Data" entry for
    ''' bShowSyncResult.
    ''' </summary>
    Private Sub GotSyncResultDelegate(ByRef TempData As Object)
        bSynchronize.Enabled = True
        bShowSyncResult.Enabled = True
        bCancelSync.Enabled = False

        SyncResultData = General.DeSerialize(TempData("Data"), True)

    End Sub

    ''' <summary>
    ''' Reads the same eight section keys as the preview, in the same order, and only changes the
    ''' headings to past tense. The synchronize result must therefore use the preview's key names.
    ''' </summary>
    Private Sub bShowSyncResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShowSyncResult.Click
        Dim FlowItems As New List(Of String)
        FlowItems.Add("Directories added:")
        FlowItems.Add("")
        ' The key is still "Directories to add" even though the heading says added.
        General.AddListToList(SyncResultData("Directories to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Directories removed:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Directories to remove"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files added:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Files to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files modified:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Files to modify"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Files removed:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Files to remove"), FlowItems, False)

        FlowItems.Add("")
        FlowItems.Add("Local WebStats directories added:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Local WebStats directories to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Local WebStats files added:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Local WebStats files to add"), FlowItems, False)
        FlowItems.Add("")
        FlowItems.Add("Local WebStats files modified:")
        FlowItems.Add("")
        General.AddListToList(SyncResultData("Local WebStats files to modify"), FlowItems, False)
        FlowItems.Add("")

        UI.ShowFlowList(Me, FlowItems)
    End Sub

    ''' <summary>
    ''' This control enables the button only after it has started and stored a preview search, and
    ''' disables it again when the result arrives.
    ''' </summary>
    Private Sub bCancelSyncPreview_Click(sender As System.Object, e As System.EventArgs) Handles bCancelSyncPreview.Click
        Prg.DB.CancelSearch(SyncPreviewSearch.WorkUID)
    End Sub

    ''' <summary>
    ''' This control enables the button only after it has stored SyncSearch, and disables it again
    ''' in GotSyncResultDelegate.
    ''' </summary>
    Private Sub bCancelSync_Click(sender As System.Object, e As System.EventArgs) Handles bCancelSync.Click
        Prg.DB.CancelSearch(SyncSearch.WorkUID)
    End Sub
End Class

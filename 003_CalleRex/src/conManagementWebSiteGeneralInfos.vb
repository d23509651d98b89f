''' <summary>
''' Shows the business's web site settings in a panel and keeps them current while the site and its
''' HTML templates change. Initialise loads the site once, fills the controls through ShowWebSite
''' and registers change monitors keyed "CurrentWebSite" for the site and
''' "CurrentWebSite.Template.&lt;WorkUID&gt;" for each template. Later added, modified or removed
''' events come back through the three delegate fields, which update CurrentWebSite and add or drop
''' the per-template monitors. Edits happen through an edit flow or by attaching objects in the
''' database, not by typing into the controls, and edit mode only decides which editing controls are
''' visible.
''' </summary>
Public Class ConManagementWebSiteGeneralInfos

    ''' <summary>
    ''' Guards Initialise so loading and monitor registration happen once; it is set back to False
    ''' when the site cannot be loaded, so a later call tries again.
    ''' </summary>
    Private Initialized As Boolean = False

    ' Class variables
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ' Events
    Public Event ObjectEditClicked(ByVal TempObject As Object)

    ' Variables
    Public CurrentWebSite As DBClasses.WebSiteClass = Nothing

    Public Delegate Sub Delegate_AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' Delegate instances are kept in fields so that every monitor registration passes the same
    ''' instance for its callback.
    ''' </summary>
    Private ObjDelegate_AddedObjectDelegate As New Delegate_AddedObjectDelegate(AddressOf AddedObjectDelegate)

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Private ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)

    Public Sub Initialise()
        Dim TempWebSiteUID As Int64

        ' Runs until the web site data is loaded once. Later calls do nothing, so the monitors
        ' below are never registered twice.
        If Not (Initialized) Then
            Initialized = True

            ' Reads the WorkUID of the business's web site as a property value, then loads the
            ' full site object by that id.
            TempWebSiteUID = CType(Prg.DB.GetPropertyValue("Business", Prg.DB.Business.WorkUID, "WebSite.WorkUID"), Int64)

            CurrentWebSite = Prg.DB.ProcessDataRequestGetWebSite(TempWebSiteUID)

            ' Access and edit-mode visibility are applied before the null check, so the controls
            ' are set up even when loading fails.
            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)

            ShowWebSite(CurrentWebSite)
            ' ShowWebSite has already shown a message for a missing site; returning here skips
            ' every monitor, so no callback can touch a Nothing CurrentWebSite.
            If IsNothing(CurrentWebSite) Then
                Initialized = False
                Exit Sub
            End If

            'monitores para atualizacao
            EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentWebSite.workuid, "CurrentWebSite", True)

            ' Added and removed events are watched on the site's "Templates" property, so the
            ' local template list can follow the database.
            EventMonitorClass.AddAddedEventMonitor(Me, ObjDelegate_AddedObjectDelegate, CurrentWebSite.workuid, "Templates", "CurrentWebSite", True)
            EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, CurrentWebSite.workuid, "Templates", "CurrentWebSite")
            AddTemplatesMonitors(CurrentWebSite.Templates)

            comboProperties.SetObjectToMonitor(Prg.DB.Business.WorkUID, "PropertyDefinitions", "Name")
            lPropertyToSort.Text = ""
            If IsNothing(Prg.DB.Business.WebSite.DefaultSortProperty) = False Then
                ' ShowWebSite has just made Business.WebSite the same object as CurrentWebSite, so
                ' this shows the first entry of the sort property's Name.
                lPropertyToSort.Text = Prg.DB.Business.WebSite.DefaultSortProperty.Name(0)
            End If
            listPropertiesToExcludeFromSort.SetObjectToMonitor(CurrentWebSite.workuid, "PropertiesToExcludeFromSort")
            listPropertiesForMenu.SetObjectToMonitor(CurrentWebSite.workuid, "PropertiesForMenu")

        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        Dim ControlEnumerator As List(Of Object)
        Dim Control As Object

        ' Only editing controls are shown or hidden; the displayed values stay visible in both
        ' modes.
        bEditWebSite.Visible = TempEnabled

        comboProperties.Visible = TempEnabled

        ControlEnumerator = New List(Of Object)
        General.ObjectGetAllControls(Me, ControlEnumerator)

        For Each Control In ControlEnumerator
            ' Any control whose name starts with "bSelect", such as bSelectPropertyToSort, follows
            ' edit mode without being listed by name.
            If Control.Name.ToString.StartsWith("bSelect") Then
                Control.Visible = TempEnabled
            End If
        Next
    End Sub

    Private Sub SaveTemplate(ByVal TempFileName As String, ByRef TempTemplate As DBClasses.WebHtmlTemplateClass)
        Dim i As Integer
        Dim Path As String

        If IsNothing(TempTemplate) = False Then
            ' Writes one file per business tongue; a template with fewer entries than there are
            ' tongues, or with an empty entry, gets no file for that index. With TempFileName
            ' "Header" and three tongues whose entries are "a", "" and "c", only Header0.txt and
            ' Header2.txt are written.
            For i = 0 To Prg.DB.Business.Tongues.Count - 1
                If TempTemplate.Template.Count >= i + 1 Then
                    If TempTemplate.Template(i) <> "" Then
                        Path = TempFileName & i.ToString & ".txt"
                        General.SaveBinaryFile(Path, TempTemplate.Template(i), False)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub AddTemplatesMonitors(ByRef TempTemplates As List(Of DBClasses.WebHtmlTemplateClass))
        For Each Template As DBClasses.WebHtmlTemplateClass In TempTemplates
            AddTemplateMonitor(Template.workuid)
        Next
    End Sub

    Private Sub AddTemplateMonitor(ByRef TempWorkUID As Int64)
        ' The key includes the WorkUID so that RemoveTemplateMonitor can drop exactly this
        ' template's monitor later.
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, TempWorkUID, "CurrentWebSite.Template." & TempWorkUID.ToString, True)

    End Sub

    Private Sub RemoveTemplateMonitor(ByRef TempWorkUID As Int64)
        EventMonitorClass.RemoveMonitors(Me, "CurrentWebSite.Template." & TempWorkUID.ToString, False)
    End Sub

    Private Sub AddedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' TempData is the new template object, so its WorkUID is read late-bound to add its own
        ' modified monitor.
        CurrentWebSite.Templates.Add(TempData)
        AddTemplateMonitor(TempData.WorkUID)
    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        ' Site and template monitors share this delegate; only a site object is redisplayed, and
        ' template modifications fall through with no action.
        Select Case TempObjectName
            Case "DBClasses.WebSiteClass"
                ShowWebSite(TempData)
        End Select
    End Sub

    Private Sub ModifiedWebSiteHandler(ByRef TempWebSite As DBClasses.WebSiteClass)
        Prg.ErrorManager.AddError("Implement conManagementWebSiteGeneralInfos->ModifiedWebsiteHandler")
    End Sub

    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Dim Delete As DBClasses.WebHtmlTemplateClass = Nothing

        ' The template is matched by WorkUID in the local list, then its monitor is removed under
        ' the same key used when it was added.
        Delete = General.FindObjectInObjectList(CurrentWebSite.Templates, "WorkUID", TempWorkUID, True)
        CurrentWebSite.Templates.Remove(Delete)

        RemoveTemplateMonitor(TempWorkUID)
    End Sub

    Private Sub ShowWebSite(ByRef TempWebSite As DBClasses.WebSiteClass)
        If IsNothing(TempWebSite) = False Then
            ' Business.WebSite is replaced before the checkboxes are set, so their CheckedChanged
            ' handlers compare against the new values and do not revert them.
            Prg.DB.Business.WebSite = TempWebSite

            tMaxItemsPerPage.Text = TempWebSite.MaxProductsPerPage.ToString

            tPicturesCopyright.Text = TempWebSite.PicturesCopyright
            tMainPageFileName.Text = TempWebSite.MainPageFileName
            tRequireTrackingForOrdersOver.Text = TempWebSite.RequireTrackingForOrdersOver.ToString
            tOrdersEmail.Text = TempWebSite.OrdersEmail
            tInformationsRequestEmail.Text = TempWebSite.InformationsRequestEmail

            tBaseAddress.Text = TempWebSite.WebSiteBaseAddress

            chEnableWebStats.Checked = TempWebSite.EnableWebStats
            chMemberLoginActivated.Checked = TempWebSite.MemberLoginActivated

            ' A site without a default sort property clears the label instead of keeping the
            ' previous site's text.
            If IsNothing(TempWebSite.DefaultSortProperty) = False Then
                lPropertyToSort.Text = TempWebSite.DefaultSortProperty.Name(0)
            Else
                lPropertyToSort.Text = ""
            End If

            ' Later monitor callbacks and the edit button work on this newly shown object.
            CurrentWebSite = TempWebSite

            tPaypalEmail.Text = TempWebSite.PaypalEmail
            tPaypalLanguageCode.Text = TempWebSite.PaypalLanguageCode
            tPaypalCurrency.Text = TempWebSite.PaypalCurrency
        Else
            MsgBox(Prg.Language.Translate("Could not get the data, please try again."))
        End If
    End Sub

    Private Sub bEditWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEditWebSite.Click
        ' Site fields are changed only through this edit flow, which is given the current site
        ' object.
        UI.StartFlowEdit(Me, CurrentWebSite)
    End Sub

    Private Sub chEnableWebStats_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chEnableWebStats.CheckedChanged
        ' Undoes any click that does not match the stored site value, so the checkbox stays
        ' display-only and changes only when ShowWebSite sets the stored value first.
        If chEnableWebStats.Checked <> Prg.DB.Business.WebSite.EnableWebStats Then
            chEnableWebStats.Checked = Prg.DB.Business.WebSite.EnableWebStats
        End If
    End Sub

    Private Sub chMemberLoginActivated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chMemberLoginActivated.CheckedChanged
        ' Applies the same revert rule as the web stats checkbox: the box always shows the stored
        ' MemberLoginActivated value.
        If chMemberLoginActivated.Checked <> Prg.DB.Business.WebSite.MemberLoginActivated Then
            chMemberLoginActivated.Checked = Prg.DB.Business.WebSite.MemberLoginActivated
        End If
    End Sub

    Private Sub bSelectPropertyToSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectPropertyToSort.Click
        Dim TempProperty As DBClasses.PropertyDefinitionClass

        ' SelectedIndex is -1 when nothing is chosen, and the click is then ignored.
        If comboProperties.SelectedIndex > -1 Then
            ' The property definition is found by its Name matching the selected combo text.
            TempProperty = General.FindObjectInObjectList(Prg.DB.Business.PropertyDefinitions, "Name", comboProperties.SelectedItem, True)

            ' Attaches the chosen property as the site's DefaultSortProperty in the database; the
            ' label is not changed here, and ShowWebSite shows the new name when the site is
            ' displayed again.
            Prg.DB.AttachSingleObject(TempProperty.workuid, "DefaultSortProperty", CurrentWebSite.workuid)
        End If
    End Sub

End Class

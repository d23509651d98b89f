' A user control that lists web orders in a combo box and opens a chosen order in its own tab.
' Initialise runs once: it builds a wait panel and calls GetOrders. GetOrders hides the other
' controls behind that panel and sends a "WebOrders" custom search whose reply comes back through
' GotWebOrdersDelegate. That handler deserialises the order dictionary, restores the controls and
' refills the combo. The refresh button repeats the request, and the UI's RemovedWebOrder event
' drops a number from the combo.
Imports DBClasses

Public Class conPOSWebOrders
    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = ModGeneral.Prg.UI
    Private WithEvents DB As DBClass = ModGeneral.Prg.DB

    ''' <summary>
    ''' Keyed by web order number; stays Nothing until the first search reply arrives and is
    ''' replaced whole on every refresh.
    ''' </summary>
    Private CurrentOrders As Dictionary(Of String, WebOrderClass) = Nothing

    Public Delegate Sub Delegate_GotWebOrdersDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' Passed to Prg.DB.Search so that the search result is handed back to GotWebOrdersDelegate.
    ''' </summary>
    Private ObjDelegate_GotWebOrdersDelegate As New Delegate_GotWebOrdersDelegate(AddressOf GotWebOrdersDelegate)

    Public Sub Initialise()
        ' Makes Initialise run its body once; a second pass would add another WaitPanel and resend
        ' the search.
        If Initialised Then Exit Sub
        Initialised = True

        tabWebOrders.TabPages.Clear()
        tabWebOrders.ImageList = fHolder.TabCloseImages

        ' Must come before GetOrders, because ShowWaitPanel finds the panel by name.
        AddWaitPanel()

        EditModeChanged(ModGeneral.Prg.EditMode)
        UI.AddSplitContainerHandler(Me)
        Me.SetAccessUI(ModGeneral.Prg.CurrentSalesRep.Access)

        Call GetOrders()
    End Sub

    Public Sub ShowWebOrder(ByRef TempWebOrderNumber As String, Optional ByVal TempShowTab As Boolean = False)
        ' Both branches add a tab only when no tab tagged with the order number is found; they
        ' differ in the lookup helper used and in whether the new tab is selected.
        If TempShowTab Then
            Dim ObjTabPage As TabPage = General.SelectTabByTag(Me.tabWebOrders, TempWebOrderNumber)
            If IsNothing(ObjTabPage) Then
                Call AddWebOrderTab(TempWebOrderNumber, TempShowTab)
                ObjTabPage = General.FindTabByTag(Me.tabWebOrders, TempWebOrderNumber)
                With ObjTabPage
                    Dim ObjTabPageWebOrder As tabPageWebOrder = .Controls(0)
                End With
            End If
        Else
            Dim ObjTabPage As TabPage = General.FindTabByTag(Me.tabWebOrders, TempWebOrderNumber)
            If IsNothing(ObjTabPage) Then
                Call AddWebOrderTab(TempWebOrderNumber, TempShowTab)
                ObjTabPage = General.FindTabByTag(Me.tabWebOrders, TempWebOrderNumber)
                With ObjTabPage
                    Dim ObjTabPageWebOrder As tabPageWebOrder = .Controls(0)
                End With
            End If
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
    End Sub

    Private Sub AddWaitPanel()
        Dim ObjWaitPanel As New conWaitPanel
        ' This name is how ShowWaitPanel and HideWaitPanel find the panel and leave it out when
        ' toggling visibility.
        ObjWaitPanel.Name = "WaitPanel"
        With ObjWaitPanel
            .Dock = DockStyle.Fill
        End With
        Me.Controls.Add(ObjWaitPanel)
    End Sub

    Private Sub ShowWaitPanel()
        Dim ObjWaitPanel As conWaitPanel = Nothing
        ObjWaitPanel = General.GetControlByName(Me, "WaitPanel")
        ObjWaitPanel.Show()
        ObjWaitPanel.BringToFront()
        ' Hides every other child so only the panel shows during the search; HideWaitPanel sets
        ' all of them visible again, whatever their earlier state.
        For Each ObjControl In Me.Controls
            If Not ObjControl.Name = "WaitPanel" Then
                ObjControl.Visible = False
            End If
        Next
    End Sub

    Private Sub HideWaitPanel()
        Dim ObjWaitPanel As conWaitPanel = Nothing
        ObjWaitPanel = General.GetControlByName(Me, "WaitPanel")
        For Each ObjControl In Me.Controls
            If Not ObjControl.Name = "WaitPanel" Then
                ObjControl.Visible = True
            End If
        Next
        ObjWaitPanel.Hide()
    End Sub

    Private Sub GetOrders()
        Call ShowWaitPanel()

        Dim ObjSearch As New SearchClass
        ' Requests one work UID; if none is returned, no search is sent and the wait panel stays
        ' in front.
        ObjSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(ObjSearch.WorkUID) Then
            ObjSearch.CustomSearch = "WebOrders"
            Dim TempParameters As New List(Of String)
            TempParameters.Add("[GetWebOrders]")
            ' The parameter list is packed into one string, which the search carries as its custom
            ' parameter.
            ObjSearch.CustomSearchParameter = General.EncodeMessage(TempParameters)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "", ObjSearch, Me, ObjDelegate_GotWebOrdersDelegate)
        End If
    End Sub

    Private Sub FillComboOrderNumbers()
        Me.comboOrderNumbers.Items.Clear()
        For Each SingleWebOrder As KeyValuePair(Of String, WebOrderClass) In Me.CurrentOrders
            Me.comboOrderNumbers.Items.Add(SingleWebOrder.Key)
        Next

        ' Picks the first order so the show button has a value to use; an empty dictionary leaves
        ' the combo empty.
        If Me.comboOrderNumbers.Items.Count > 0 Then
            Me.comboOrderNumbers.SelectedIndex = 0
        End If
    End Sub

    Private Sub AddWebOrderTab(ByRef TempWebOrderNumber As String, ByVal TempSelectTab As Boolean)
        Dim NewTabPage As New TabPage
        ' The cursor is saved and shown as busy while the tab page and its content are built.
        Dim OldCursor As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Dim ObjTabPageWebOrder As tabPageWebOrder = Nothing

        ObjTabPageWebOrder = New tabPageWebOrder(NewTabPage, Me.tabWebOrders, TempWebOrderNumber)
        UI.TabAddTabPage(NewTabPage, TempWebOrderNumber, TempWebOrderNumber, Me.tabWebOrders, Nothing, ObjTabPageWebOrder)
        Me.Cursor = OldCursor
        If TempSelectTab Then
            Me.tabWebOrders.SelectTab(NewTabPage)
        End If
    End Sub

    Private Sub RemovedOrder(ByVal TempOrderNumber As String) Handles UI.RemovedWebOrder
        ' Unknown numbers are ignored; after a removal, selection moves to the first remaining
        ' entry.
        If Me.comboOrderNumbers.Items.Contains(TempOrderNumber) Then
            Me.comboOrderNumbers.Items.Remove(TempOrderNumber)

            If Me.comboOrderNumbers.Items.Count > 0 Then
                Me.comboOrderNumbers.SelectedIndex = 0
            End If
        End If
    End Sub

    '============================================================================================================
    'Delegates
    '============================================================================================================
    Private Sub GotWebOrdersDelegate(ByRef TempData As Object)
        ' Reads the "Data" entry of the reply, then restores the controls before the combo is
        ' refilled.
        Me.CurrentOrders = General.DeSerialize(TempData("Data"), True)
        Call HideWaitPanel()
        Call FillComboOrderNumbers()
    End Sub

    Private Sub bShowOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bShowOrder.Click
        ' Passes on a non-empty selection with True, so the order's tab is shown.
        If Me.comboOrderNumbers.SelectedItem <> "" Then
            UI.UIShowWebOrder(comboOrderNumbers.SelectedItem, True)
        End If
    End Sub

    Private Sub bPriceRefresh_Click(sender As System.Object, e As System.EventArgs) Handles bPriceRefresh.Click
        ' Re-runs the full search, showing the wait panel again and replacing CurrentOrders.
        GetOrders()
    End Sub
End Class

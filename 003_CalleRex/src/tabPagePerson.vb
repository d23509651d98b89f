' Builds the tab-page content for one person. The constructor stores the person, the hosting tab
' page and the closable tab control, and the Load event runs Initialise once. Initialise creates a
' flow menu of person panels, all sharing one object monitor, and registers modify and remove
' event monitors. A modification updates the tab title. Removing the person closes the tab, and
' the matching RemovedTab event unregisters the monitors and disposes this control. Menu clicks
' handle the basket, guarded removal and adding the person to an invoice.
Imports System.Windows.Forms
Imports DBClasses

Public Class tabPagePerson

    ''' <summary>
    ''' Guard that makes the body of Initialise run at most once, even if Load is raised again.
    ''' </summary>
    Dim Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents MyFlowMenu As conFlowMenu = Nothing
    ''' <summary>
    ''' Both image lists are indexed by the same key for each button, one giving the large picture
    ''' and one the small.
    ''' </summary>
    Dim MyPicturesHolderBig As Object = fHolder.ilButtonPictures50
    Dim MyPicturesHolderMini As Object = fHolder.ilButtonPictures25
    Dim TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    Dim CurrentPerson As PersonClass = Nothing
    ''' <summary>
    ''' Every sub-panel receives this same monitor, so they all see the same person and its
    ''' ObjectModified event.
    ''' </summary>
    Private WithEvents CurrentPersonMonitor As New ObjectMonitorClass

    Public Sub Initialise()

        If Initialised = False Then

            Initialised = True

            ' Must be set before the sub-panels are created below, because they are handed the
            ' monitor.
            CurrentPersonMonitor.MonitoredObject = CurrentPerson

            ' The wait panel is brought to the front while the menu is built and hidden at the end
            ' of Initialise.
            AddWaitPanel()
            ShowWaitPanel()

            MyFlowMenu = New conFlowMenu(UIClass.eMenuButtonsItem.Main, UIClass.eMenuButtonsStyles.SmallIcon)
            ' Initialise needs a person: when none was given to the constructor, CurrentPerson is
            ' Nothing and this line fails.
            MyFlowMenu.Name = "FlowPerson" & CurrentPerson.ID
            MyFlowMenu.panelRemove.Visible = True
            MyFlowMenu.Initialise()
            MyFlowMenu.AddButton("Infos", "General Infos", New conPersonGeneralInfos(Me.CurrentPersonMonitor, Me.TabPageParentParent), MyPicturesHolderBig.Images("Info"), MyPicturesHolderMini.Images("Info"))
            MyFlowMenu.AddButton("ProductsOnHold", "Deposits", New conPersonProductsOnHold(Me.CurrentPersonMonitor, Me.TabPageParentParent), MyPicturesHolderBig.Images("Products"), MyPicturesHolderMini.Images("Products"))
            MyFlowMenu.AddButton("ClubMemberInfo", "Club Member Infos", New conPersonLogin(Me.CurrentPersonMonitor, Me.TabPageParentParent), MyPicturesHolderBig.Images("Club Member"), MyPicturesHolderMini.Images("Club Member"))
            MyFlowMenu.AddButton("History", "History", New conPeopleHistory(Me.CurrentPersonMonitor, Me.TabPageParentParent), MyPicturesHolderBig.Images("History"), MyPicturesHolderMini.Images("History"))
            ' Memorize and AddToInvoice have no panel; their clicks are handled in
            ' FlowButtonClicked.
            MyFlowMenu.AddButton("Memorize", "Memorize", Nothing, MyPicturesHolderBig.Images("Basket"), MyPicturesHolderMini.Images("Basket"))
            MyFlowMenu.AddButton("AddToInvoice", "Add to invoice", Nothing, MyPicturesHolderBig.Images("Invoice"), MyPicturesHolderMini.Images("Invoice"))
            MyFlowMenu.Dock = DockStyle.Fill
            MyFlowMenu.SelectButton("Infos")
            panelControls.Controls.Add(MyFlowMenu)

            ' Modifications to this person's WorkUID in "Persons" reach the shared monitor, whose
            ' ObjectModified event is handled in ModifiedObjectDelegate.
            EventMonitorClass.AddModifiedEventMonitor(Me.CurrentPersonMonitor, Me.CurrentPersonMonitor.ObjDelegate_ModifiedObjectDelegate, CurrentPerson.WorkUID, "Persons", True)
            ' Removals in the business's "Persons" collection are delivered to
            ' RemovedObjectDelegate, for any person, not only this one.
            EventMonitorClass.AddRemovedEventMonitor(Me, ObjDelegate_RemovedObjectDelegate, CType(Prg.DB.Business, StandardClassProceduresClass).WorkUID, "Persons", "Persons")

            HideWaitPanel()

        End If

    End Sub

    ''' <summary>
    ''' RemovedTab is raised for any closed tab, so the tag is compared with this person's WorkUID.
    ''' Clearing TabPageParentParent also detaches its WithEvents handler before Dispose.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab

        If TempTabTag = CurrentPerson.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            EventMonitorClass.RemoveMonitors(CurrentPersonMonitor)
            TabPageParentParent = Nothing
            Dispose()
        End If

    End Sub

    'On Wait
    Private Sub AddWaitPanel()

        Dim TempPanel As conWaitPanel
        TempPanel = New conWaitPanel
        TempPanel.Name = "WaitPanel"
        With TempPanel
            .Dock = DockStyle.Fill
        End With

        Me.Controls.Add(TempPanel)

    End Sub

    Private Sub ShowWaitPanel()

        Dim TempPanel As conWaitPanel = Nothing
        ' Found by the name "WaitPanel" given in AddWaitPanel, so that name must stay in step.
        TempPanel = General.GetControlByName(Me, "WaitPanel")
        TempPanel.BringToFront()

    End Sub

    Private Sub HideWaitPanel()

        Dim TempPanel As conWaitPanel = Nothing
        TempPanel = General.GetControlByName(Me, "WaitPanel")
        ' The panel is only hidden and stays in Controls.
        TempPanel.Hide()

    End Sub

    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As PersonClass) Handles CurrentPersonMonitor.ObjectModified
        ' Every modification of the person renames the tab to the current name, whichever property
        ' changed.
        TabPageParent.Text = TempData.Name
    End Sub

    Public Delegate Sub Delegate_RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Dim ObjDelegate_RemovedObjectDelegate As New Delegate_RemovedObjectDelegate(AddressOf RemovedObjectDelegate)
    Private Sub RemovedObjectDelegate(ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

        ' Only a removal of this person's WorkUID closes the tab.
        If TempWorkUID = CurrentPerson.WorkUID Then
            Dim TempTabControl As TabControl = TabPageParent.Parent
            TabPageParentParent.CloseTab(TabPageParent)
        End If

    End Sub

    Private Sub FlowButtonClicked(ByVal TempName As String) Handles MyFlowMenu.FlowButtonClicked

        Select Case TempName
            Case "Memorize"

                ' The basket is keyed by the WorkUID as a string. The confirmation window shows in
                ' both branches, but the person is added only when absent.
                If Prg.DB.Basket.Contains(CurrentPerson.WorkUID.ToString) = False Then
                    Prg.DB.AddItemToBasket(0, True, CurrentPerson.WorkUID)
                    Dim TempAddedToBasket As New fAddedToBasket
                    TempAddedToBasket.Show()
                Else
                    Dim TempAddedToBasket As New fAddedToBasket
                    TempAddedToBasket.Show()
                End If

            Case "Remove"

                Dim tempPersonWorkUID As Long = 0
                tempPersonWorkUID = CType(CurrentPerson, StandardClassProceduresClass).WorkUID

                Dim IsSalesRep As Boolean = False
                ' Scans every sales rep by WorkUID. A person who is a sales rep is refused before
                ' any lock is taken.
                If Prg.DB.Business.SalesReps.Count > 0 Then
                    For Each TempSalesRep As SalesRepClass In Prg.DB.Business.SalesReps
                        If CType(TempSalesRep.Person, StandardClassProceduresClass).WorkUID = tempPersonWorkUID Then
                            IsSalesRep = True
                        End If
                    Next
                End If

                If IsSalesRep = False Then
                    ' Removal needs the lock. Answering No releases it, while Yes passes the
                    ' object to RemoveObject without unlocking here.
                    If Prg.DB.Lock(tempPersonWorkUID) = True Then
                        If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Prg.DB.RemoveObject(CType(Prg.DB.Business, StandardClassProceduresClass).WorkUID, "Persons", tempPersonWorkUID, DBClass.eRemoveMode.Simple)
                        Else
                            Prg.DB.UnLock(tempPersonWorkUID)
                        End If
                    Else
                        MsgBox("Can't remove this item. This item is currently being used by another user.")
                    End If
                Else
                    MsgBox("This person is a sales rep. and cannot be removed.")
                End If

            Case "AddToInvoice"
                UI.UIAddPersonToInvoice(CType(CurrentPerson, StandardClassProceduresClass).WorkUID)

            Case Else
                ' Any button name not matched above is only logged, naming this control and the
                ' button.
                Prg.ErrorManager.AddError(Me.Name & "->FlowButtonClicked: Add code to handle button: " & TempName)

        End Select

    End Sub

    ''' <summary>
    ''' All parameters are optional. The three fields are set only when a person is supplied,
    ''' otherwise all stay Nothing.
    ''' </summary>
    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, Optional ByRef TempPerson As PersonClass = Nothing)
        InitializeComponent()

        If IsNothing(TempPerson) = False Then

            TabPageParent = TempTabPageParent
            TabPageParentParent = TempTabPageParentParent
            CurrentPerson = TempPerson

        End If

    End Sub

    Private Sub tabPagePerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Initialise is triggered on Load, so the parent tab and person must already be set
        ' through the constructor.
        Initialise()
    End Sub
End Class

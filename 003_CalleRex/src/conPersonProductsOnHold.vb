' Shows a person's products on hold and deposits in two grids, takes its person from the monitor
' given to the constructor, and handles the buttons in the grids' rows. Setup runs once through
' Initialise, which the Load event triggers. Initialise applies the current edit mode and then
' calls ShowPerson, which points both grids at the person's "Holdings" and "Deposits". Edit-mode
' changes come from the shared UI object. When the tab whose tag matches the person's WorkUID is
' removed, Close tears the control down.
Imports DBClasses

Public Class conPersonProductsOnHold
    Private Initialised As Boolean = False
    ''' <summary>
    ''' WithEvents binds the Handles clauses below to the shared program UI and DB objects.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private CurrentPerson As PersonClass = Nothing
    Private CurrentPersonMonitor As ObjectMonitorClass = Nothing
    ''' <summary>
    ''' Its RemovedTab event drives Close, so it stays Nothing when no monitor is given to the
    ''' constructor.
    ''' </summary>
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing

    '    Get edit mode, set the access rights and show the person.
    Public Sub Initialise()
        If Not Initialised Then
            ' The flag is set before ShowPerson runs, so the Initialise call inside ShowPerson
            ' returns at once instead of recursing.
            Initialised = True
            CurrentPerson = CurrentPersonMonitor.MonitoredObject
            ' This applies the current mode directly because the event handler only covers later
            ' changes.
            EditModeChanged(Prg.EditMode)
            UI.AddSplitContainerHandler(Me)
            SetAccessUI(Prg.CurrentSalesRep.Access)
            ShowPerson(CurrentPerson)
        End If
    End Sub

    '    Check the people access rights.
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    '    Remove monitors, splitcontainer handler and dispose in case of a need to close the people.
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        ' Removal of any other tab is ignored, because the tag is compared with the person's
        ' WorkUID as text.
        If TempTabTag = CurrentPerson.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            ' Setting WithEvents fields to Nothing detaches their handlers, so a disposed control
            ' no longer reacts to UI, DB or tab events.
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing
            Dispose()
        End If
    End Sub

    '    Enable or disable editing possibilities.
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bAddDeposit.Visible = TempEnabled
        bAddProductOnHold.Visible = TempEnabled
        ' Only the remove and edit columns are toggled, so the show, invoice and add buttons stay
        ' available outside edit mode.
        GridProductsOnHold.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        gridDeposits.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
    End Sub

    '    Show the people's data.
    Public Sub ShowPerson(ByRef TempPerson As PersonClass)
        CurrentPerson = TempPerson

        ' Monitors left from a previous person are cleared before the grids register monitors for
        ' the new person.
        EventMonitorClass.RemoveMonitors(Me)

        Initialise()

        GridProductsOnHold.SetObjectToMonitor(CurrentPerson.WorkUID, "Holdings")
        gridDeposits.SetObjectToMonitor(CurrentPerson.WorkUID, "Deposits")
    End Sub

    '    Init the control and keep the people monitor and the tab panel.
    Public Sub New(Optional ByRef TempPersonMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        InitializeComponent()

        ' Without a monitor, the person, monitor and tab panel fields keep their Nothing defaults.
        If Not IsNothing(TempPersonMonitor) Then
            CurrentPersonMonitor = TempPersonMonitor
            CurrentPerson = TempPersonMonitor.MonitoredObject
            TabPanel = TempTabPanel
        End If
    End Sub

    '    Initialise further since the layout option won't work until the control is completely loaded.
    Private Sub conPersonGeneralInfos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load can fire after Initialise has already run from elsewhere, and the Initialised flag
        ' makes the repeat do nothing.
        Initialise()
    End Sub

    '    Add a new deposit line.
    Private Sub bAddDeposit_Click(sender As Object, e As EventArgs) Handles bAddDeposit.Click
        ' Exactly one new WorkUID is requested and used as the ID of the new Deposit, which is
        ' added under the person's "Deposits".
        Dim TempWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)

        If Not IsNothing(TempWorkUID) Then
            Prg.DB.AddObject(CurrentPerson.WorkUID, "Deposit", "Deposits", TempWorkUID, 0)
        End If
    End Sub

    '    Handle the buttons clicked in the products on hold grid.
    Private Sub GridProductsOnHoldButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles GridProductsOnHold.ButtonClicked
        Dim TempProductID As String

        Select Case TempColName
            Case "colShowProduct"
                TempProductID = ""
                ' The product ID comes from the colProductID cell of the current row, and an empty
                ' value opens nothing.
                TempProductID = GridProductsOnHold.Item(GridProductsOnHold.FindColumnByName("colProductID"), GridProductsOnHold.CurrentCell.RowIndex).Value
                If TempProductID <> "" Then
                    UI.UIShowProduct(TempProductID, True)
                End If
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' The item must be locked before asking. Answering No releases the lock here, and
                ' answering Yes removes the item from the person's "Holdings".
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentPerson.WorkUID, "Holdings", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    '    Handle the buttons clicked in the deposits grid.
    Private Sub GridDepositsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridDeposits.ButtonClicked
        Dim TempProductID As String
        Dim TempProductID2 As String
        Dim TempPos As Integer
        Dim TempInvoiceID As String

        Select Case TempColName
            Case "colShowProduct"
                TempProductID = ""
                TempProductID = gridDeposits.Item(gridDeposits.FindColumnByName("colProductID"), gridDeposits.CurrentCell.RowIndex).Value
                If TempProductID <> "" Then
                    UI.UIShowProduct(TempProductID, True)
                End If
            Case "colAddToInvoice"
                TempProductID2 = ""
                TempProductID2 = gridDeposits.Item(gridDeposits.FindColumnByName("colProductID"), gridDeposits.CurrentCell.RowIndex).Value
                If TempProductID2 <> "" Then
                    UI.UIAddProductToInvoice(TempProductID2)
                End If
            Case "colShowInvoice"
                ' The invoice ID is read from the column right after the clicked button's column.
                ' For example, a button in column 4 reads column 5 of the same row.
                TempPos = gridDeposits.CurrentCell.ColumnIndex + 1
                TempInvoiceID = ""
                TempInvoiceID = gridDeposits.Item(TempPos, gridDeposits.CurrentCell.RowIndex).Value
                If TempInvoiceID <> "" Then
                    UI.UIShowInvoice(TempInvoiceID)
                End If
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' As in the holdings grid, No unlocks the item, and Yes removes it from the
                ' person's "Deposits".
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Prg.DB.RemoveObject(CurrentPerson.WorkUID, "Deposits", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

End Class

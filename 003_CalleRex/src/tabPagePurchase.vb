' Shows one purchase as a tab page, with its fields, taxes, attached files and purchased products,
' and lets the user open an editor, a supplier, a product or an attached file. The constructor
' stores the purchase and its parent tab controls. The Load event runs Initialise once, which
' applies the current edit mode, fills the controls and registers a modified-object monitor keyed
' by "Purchase" plus the WorkUID. When that monitor reports a change, ModifiedObjectDelegate swaps
' in the new purchase and redraws. Closing the matching tab removes the monitors and split
' handlers, saves the split positions and disposes the page.
Imports DBClasses

Public Class tabPagePurchase
    ''' <summary>
    ''' Guards Initialise so that a repeated Load event does not refill the controls or register the
    ''' monitor again.
    ''' </summary>
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing
    Private CurrentPurchase As PurchaseClass
    Public Event ObjectEditClicked(ByVal TempObject As Object)
    ''' <summary>
    ''' Created once per page and handed to AddModifiedEventMonitor in Initialise as the callback
    ''' for changes to this purchase.
    ''' </summary>
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

    Sub Initialise()
        If Initialised = False Then
            Initialised = True

            Call EditModeChanged(Prg.EditMode)

            Call ShowPurchase()

            ' Clears any monitors under the same key before adding one, so the page does not get a
            ' second registration for its purchase.
            Call EventMonitorClass.RemoveMonitors(Me, "Purchase" & CurrentPurchase.WorkUID.ToString, False)
            Call EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentPurchase.WorkUID, "Purchase" & CurrentPurchase.WorkUID.ToString, True)

        End If
    End Sub
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub
    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        ' RemovedTab fires for any tab closed on the parent control, so only the tab whose tag
        ' equals this purchase's ID tears the page down.
        If (TempTabTag = CurrentPurchase.ID) Then
            Call EventMonitorClass.RemoveMonitors(Me)
            Call UI.RemoveSplitContainerHandler(Me)


            Call General.SaveControlSplitPositions(Me)

            Me.Dispose()
        End If
    End Sub
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bEditPurchase.Visible = TempEnabled
        ' The remove button column is shown only while edit mode is on, in step with the edit
        ' button.
        gridFiles.SetColumnsVisibility(TempEnabled, New String() {"colRemove"})
    End Sub
    Private Sub ShowPurchase()
        Call General.FillTextControlsWithDataByTag(Me, CurrentPurchase)

        ' The date is shown as year-month-day, and amounts get a thousands separator and two
        ' decimals, so 1234.5 shows as "1,234.50".
        tDate.Text = Format(CurrentPurchase.InvoiceDate, "yyyy-MM-dd")
        tAmount.Text = Format(CurrentPurchase.Amount, "###,##0.00")
        tShippingHandling.Text = Format(CurrentPurchase.ShippingHandling, "###,##0.00")
        tOtherFees.Text = Format(CurrentPurchase.OtherFees, "###,##0.00")
        tTotalBeforeTaxes.Text = Format(CurrentPurchase.TotalBeforeTaxes, "###,##0.00")
        tTotal.Text = Format(CurrentPurchase.Total, "###,##0.00")

        gridTaxes.FillGrid(CurrentPurchase.Taxes, "", True)

        Dim TempList As New List(Of Collection)
        Dim TempFiles As New List(Of String)
        Dim TempCollection As Collection
        Dim TempName As String
        ' File names are shown sorted alphabetically. Each row uses the file name as both WorkUID
        ' and Name, so a grid button click passes the file name back as TempWorkUID.
        Call General.CopyListToList(CurrentPurchase.FileNames, TempFiles, "", "")
        Call General.SortListOfString(TempFiles)
        For Each TempName In TempFiles
            TempCollection = New Collection
            TempCollection.Add(TempName, "WorkUID")
            TempCollection.Add(TempName, "Name")
            TempList.Add(TempCollection)
        Next
        gridFiles.FillGrid(TempList, "", True)

        gridPurchasedProducts.FillGrid(CurrentPurchase.PurchasedProducts, "", True)
    End Sub
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case "DBClasses.SimpleDBObjectEvent"
                ' The whole purchase object is replaced by the event data before all controls are
                ' refilled.
                CurrentPurchase = TempData
                Call ShowPurchase()
        End Select
    End Sub

    Private Sub ControlEditClickedHandler(ByVal TempObjectOrWorkUID As Object)
        Call ProcessEdit(TempObjectOrWorkUID, Nothing, panelControls, panelControls.Controls)
    End Sub
    Private Sub ProcessEdit(ByRef TempObjectOrWorkUID As Object, _
                            ByRef TempButton As Object, _
                            ByRef TempOldControl As Control, _
                            ByRef TempControlToAddTo As Object)
        Dim TempEditor As conEditorContainer = Nothing
        Dim TempError As UIClass.eEditError
        ' StartEdit returns an editor, or Nothing with TempError set, and the two cases are
        ' handled below.
        TempEditor = UI.StartEdit(TempObjectOrWorkUID, TempButton, TempOldControl, TempError)
        If (IsNothing(TempEditor) = False) Then
            ' The editor is added to panelControls and brought to the front so it sits on top of
            ' the purchase view.
            TempControlToAddTo.Add(TempEditor)
            TempEditor.BringToFront()
        Else
            Call ProcessEditError(TempError)
        End If
    End Sub
    Private Sub ProcessEditError(ByVal TempError As UIClass.eEditError)
        Select Case TempError
            Case UIClass.eEditError.CouldNotLockItem
                MsgBox(Prg.Language.Translate("Could not lock item."))
            Case UIClass.eEditError.BDRequestError
                ' Error values other than these two get no message.
                Prg.ErrorManager.AddError("tabPagePurchase->ProcessEditError: DB request error")
        End Select
    End Sub
    Public Sub New(Optional ByVal TempTabPageParent As TabPage = Nothing, _
                   Optional ByVal TempTabPageParentParent As tabControlWithCloseButtons = Nothing, _
                   Optional ByRef TempPurchase As PurchaseClass = Nothing)

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' The parent controls and the purchase are stored only when a purchase is passed in.
        If (IsNothing(TempPurchase) = False) Then
            TabPageParent = TempTabPageParent
            TabPageParentParent = TempTabPageParentParent
            CurrentPurchase = TempPurchase
        End If
    End Sub

    Private Sub tabPage_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Call Initialise()
    End Sub

    Private Sub bEditPurchase_Click(sender As System.Object, e As System.EventArgs) Handles bEditPurchase.Click
        Call ControlEditClickedHandler(CurrentPurchase)
    End Sub

    Private Sub bShowSupplier_Click(sender As System.Object, e As System.EventArgs) Handles bShowSupplier.Click
        ' The supplier is opened only when a supplier ID is present.
        If (tSupplierID.Text = "") = False Then
            Call UI.UIShowSupplier(tSupplierID.Text, True)
        End If
    End Sub

    Private Sub gridFilesButtonClicked(ByVal TempWorkUID As Object, ByVal TempColName As String) Handles gridFiles.ButtonClicked
        Select Case TempColName
            Case "colShow"
                ' The grid is disabled while the file is fetched and opened, so it cannot be
                ' clicked again during that time.
                gridFiles.Enabled = False
                Dim TempCollection As Collection = Nothing
                TempCollection = Prg.DB.GetFile("Purchases\" + TempWorkUID)
                Dim SaveFileName As String

                Dim Extension As String
                SaveFileName = ""
                ' The temporary copy goes under DataPath\Temp with a generated name plus the
                ' stored file's extension, for example ".pdf", so OpenDocument can choose a viewer
                ' by extension.
                SaveFileName = Prg.Settings.DataPath + "Temp\" + General.GetTempFileName()
                Extension = General.GetFileExtension("Purchases\" + TempWorkUID)
                SaveFileName += "." + Extension

                ' The file's bytes are read from the returned collection under the same
                ' "Purchases\" key used in the request.
                Call General.SaveBinaryFile(SaveFileName, TempCollection("Purchases\" + TempWorkUID), False)
                Call General.OpenDocument(SaveFileName)
                gridFiles.Enabled = True
            Case "colRemove"
        End Select
    End Sub

    Private Sub gridPurchasedProductsButtonClicked(ByVal TempWorkUID As Object, ByVal TempColName As String) Handles gridPurchasedProducts.ButtonClicked
        Select Case TempColName
            Case "colShow"
                ' In this grid, TempWorkUID identifies the purchased product to open.
                Call UI.UIShowProduct(TempWorkUID)
            Case "colRemove"
        End Select
    End Sub
End Class

' A user control that shows a product's private data: a grid of costs and a grid of supplier
' codes, each with controls to add entries. The constructor stores the product monitor and owning
' tab panel, and Initialise must run afterwards to bind the product, apply edit mode, translate
' the controls and attach the grid and combo monitors. Add buttons reserve a new WorkUID and
' create the child object under the product. Grid buttons either start an edit flow or lock,
' confirm and remove an entry. Removing this product's tab detaches handlers and disposes the
' control.
Imports System.ComponentModel
Imports System.IO.Path
Imports System.Math
Imports System.Web.HttpUtility

Public Class conProductPrivateData

    ''' <summary>
    ''' Makes Initialise run its setup once, so repeated calls don't add split container handlers or
    ''' monitors twice.
    ''' </summary>
    Private Initialised As Boolean = False

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to the shared UI and DB events; Close sets
    ''' these to Nothing, which unhooks them.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    Private CurrentProduct As DBClasses.ProductClass
    ''' <summary>
    ''' Set only when the constructor receives a monitor; Initialise reads its MonitoredObject.
    ''' </summary>
    Private CurrentProductMonitor As ObjectMonitorClass = Nothing
    ''' <summary>
    ''' Its RemovedTab event drives Close.
    ''' </summary>
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing

#Region "Initialisation and closure"

    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            CurrentProduct = CurrentProductMonitor.MonitoredObject

            ' Applies the current edit mode at once, so the controls match it before any
            ' EditModeChanged event arrives.
            EditModeChanged(Prg.EditMode)

            UI.AddSplitContainerHandler(Me)
            SetAccessUI(Prg.CurrentSalesRep.Access)
            Prg.Language.TranslateControls(Me)

            AddMonitors()
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        ' RemovedTab is raised for every closed tab; only a tab whose tag equals this product's
        ' WorkUID as text, for example "42" for WorkUID 42, closes this control.
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing
            Dispose()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' True shows the add controls and the edit and remove columns of both grids; False hides them
    ''' all.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        bAddCost.Visible = TempEnabled
        gridCosts.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        gridSupplierCodes.SetColumnsVisibility(TempEnabled, New String() {"colRemove", "colEdit"})
        PanelAddSupplierCode.Visible = TempEnabled
    End Sub

    Private Sub AddMonitors()
        ' The grids follow the product's Costs and SupplierCodes collections by its WorkUID, while
        ' the combo lists the business's Suppliers by Name.
        gridCosts.SetObjectToMonitor(CurrentProduct.WorkUID, "Costs")
        gridSupplierCodes.SetObjectToMonitor(CurrentProduct.WorkUID, "SupplierCodes")
        comboSuppliers.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Suppliers", "Name")
    End Sub

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        Select Case TempObjectName
            Case ""

        End Select
    End Sub
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    Public Sub New(Optional ByRef TempProductMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        If Not IsNothing(TempProductMonitor) Then
            CurrentProductMonitor = TempProductMonitor
            CurrentProduct = CurrentProductMonitor.MonitoredObject
            TabPanel = TempTabPanel
        End If
    End Sub

    Private Sub bAddCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddCost.Click
        ' Reserves exactly one new WorkUID and creates a Cost with it in the product's Costs
        ' collection.
        Dim NewWorkUID As Long = Prg.DB.RequestNewWorkUIDs(1)
        If IsNothing(NewWorkUID) Then Exit Sub
        Prg.DB.AddObject(CurrentProduct.WorkUID, "Cost", "Costs", NewWorkUID, 0)
    End Sub

    Private Sub bAddSupplierCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddSupplierCode.Click
        Dim NewWorkUID As Long
        Dim TempSupplierWorkUID As Long = -1
        ' The supplier chosen in the combo, attached to the new code below.
        TempSupplierWorkUID = comboSuppliers.SelectedItemWorkUID

        NewWorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If IsNothing(NewWorkUID) Then Exit Sub
        Prg.DB.AddObject(CurrentProduct.WorkUID, "SupplierCode", "SupplierCodes", NewWorkUID, 0)

        ' Runs after AddObject so the SupplierCode with NewWorkUID exists before the supplier is
        ' attached to it.
        Prg.DB.AttachSingleObject(TempSupplierWorkUID, "Supplier", NewWorkUID)
    End Sub

    ''' <summary>
    ''' Cost rows use the same lock, confirm and remove steps as supplier code rows.
    ''' </summary>
    Private Sub GridCostsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridCosts.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' Locks before asking, so no other user can take the item while the question is
                ' shown; answering No releases the lock, while Yes goes straight to removal.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Objects are not set to zero before being removed. This is so that the client can use the
                        'zero value to check whether to disable or enable buttons
                        Prg.DB.RemoveObject(CurrentProduct.WorkUID, "Costs", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    ' Lock failed, so nothing is asked or removed.
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub

    Private Sub GridSupplierCodesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridSupplierCodes.ButtonClicked
        Select Case TempColName
            Case "colEdit"
                UI.StartFlowEdit(Me, TempWorkUID)
            Case "colRemove"
                ' Same steps as the cost grid, applied to the SupplierCodes collection.
                If Prg.DB.Lock(TempWorkUID) Then
                    If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Objects are not set to zero before being removed. This is so that the client can use the
                        'zero value to check whether to disable or enable buttons
                        Prg.DB.RemoveObject(CurrentProduct.WorkUID, "SupplierCodes", TempWorkUID, DBClass.eRemoveMode.Simple)
                    Else
                        Prg.DB.UnLock(TempWorkUID)
                    End If
                Else
                    MsgBox("Can't lock this item. This item is currently being used by another user.")
                End If
        End Select
    End Sub
End Class

Imports DBClasses

Public Class conProductHistory

#Region " Declarations "

    Private Initialised As Boolean = False                                          'Has this control been initialised?

#Region " Properties "

    Private WithEvents UI As UIClass = Prg.UI                                       'UI class for current data manipulation
    Private WithEvents DB As DBClass = Prg.DB                                       'DB class for current data access
    Private CurrentProduct As ProductClass                                          'Current product class selected
    Private CurrentProductMonitor As ObjectMonitorClass = Nothing                   'Current monitor for the object being shown
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing             'A reference to the tab panel to handle custom tabs and buttons

#End Region

#End Region

#Region " Events "

#Region " Object Edited "

    Public Event ObjectEditClicked(ByVal TempObject As Object)

#End Region

#End Region

#Region " Methods "

    Public Sub Initialise()
        'Initialise variables
        If Initialised = False Then
            ' Set before the rest of the work so repeat calls do nothing, and a step that throws
            ' is not retried.
            Initialised = True

            ' Needs the constructor to have been given a monitor, since CurrentProductMonitor is
            ' only set there and is Nothing otherwise.
            CurrentProduct = CurrentProductMonitor.MonitoredObject

            'Add handlers
            EditModeChanged(Prg.EditMode)
            UI.AddSplitContainerHandler(Me)

            SetAccessUI(Prg.CurrentSalesRep.Access)

            AddMonitors()
            ShowProduct(CurrentProduct)
        End If
    End Sub

#Region " Set UI "

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

#End Region

#Region " Close "

    ''' <summary>
    ''' Runs for every tab removed from the shared panel, so the WorkUID match keeps other tabs from
    ''' closing this one.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        'Check if the UID matches a tab to be closed
        If TempTabTag = CurrentProduct.WorkUID.ToString Then
            'If so, remove all monitors and handlers
            EventMonitorClass.RemoveMonitors(Me)

            ' Pairs with AddSplitContainerHandler in Initialise.
            UI.RemoveSplitContainerHandler(Me)

            UI = Nothing
            DB = Nothing
            TabPanel = Nothing

            'Dispose if succesful
            Me.Dispose()
        End If
    End Sub

#End Region

#Region " Edit Mode "

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

#End Region

    Public Sub ShowProduct(ByRef TempProduct As ProductClass)
        CurrentProduct = TempProduct

        ' The text boxes carry the Tags SoldQuantity, SoldAmount and SoldProfit for this
        ' fill-by-tag call.
        General.FillTextControlsWithDataByTag(Me, CurrentProduct)
    End Sub

    Private Sub AddMonitors()
        ' Must follow setting CurrentProduct, whose WorkUID is read here; registered against Me so
        ' RemoveMonitors(Me) in Close drops it.
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentProduct.WorkUID, "CurrentProduct", True)
    End Sub

    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Private ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Int64, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

        ' Only product changes refresh the panel; other object names are ignored.
        Select Case TempObjectName
            Case "DBClasses.ProductClass"
                ShowProduct(TempData)
        End Select
    End Sub

#End Region

#Region " Sub New "

    ''' <param name="TempProductMonitor">Current product monitor</param>
    ''' <param name="TempTabPanel">this argument is only used to handle close</param>
    Public Sub New(Optional ByRef TempProductMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        'This call is required by the designer.
        InitializeComponent()

        If IsNothing(TempProductMonitor) = False Then
            'Set the necessary controls
            CurrentProductMonitor = TempProductMonitor
            CurrentProduct = CurrentProductMonitor.MonitoredObject
            TabPanel = TempTabPanel
        End If
    End Sub

#End Region

End Class

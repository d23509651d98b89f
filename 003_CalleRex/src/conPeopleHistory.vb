' Shows one person's invoices in a list box and keeps that list current. The constructor takes a
' monitor whose monitored object is cast to a person, plus the tab panel that hosts the control.
' Initialise then fills the list and registers a modified-object monitor keyed on the person's
' WorkUID. Later changes arrive through ModifiedObjectDelegate, which replaces CurrentPerson and
' refills the list. Removing the tab whose tag equals that WorkUID drops the monitors and handlers
' and disposes the control.
Option Explicit On
Imports System.Data.SqlClient
Public Class conPeopleHistory
    '-------------------------------------------------------------------------------------
    ' Class Name : conPeopleHistory
    ' Description: Control that holds the history
    ' Language   : Visual Basic .Net
    ' Date       : 20 APRIL 2011
    '-------------------------------------------------------------------------------------

    'Class Variable declarations
    'Public classes
    Private Initialised As Boolean = False
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    'Private classes
    Private CurrentPersonMonitor As ObjectMonitorClass = Nothing
    Private WithEvents TabPanel As tabControlWithCloseButtons = Nothing
    Dim ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, _
                ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)

#Region "Initialisation related"

    ''' <summary>
    ''' The body runs only once, guarded by Initialised, and needs the constructor to have been
    ''' given a monitor, because it reads CurrentPersonMonitor.MonitoredObject.
    ''' </summary>
    Public Sub Initialise()
        If Not Initialised Then
            Initialised = True
            CurrentPerson = CType(CurrentPersonMonitor.MonitoredObject, PersonClass)
            EditModeChanged(Prg.EditMode)
            UI.AddSplitContainerHandler(Me)
            SetAccessUI(Prg.CurrentSalesRep.Access)
            ShowPerson()
            ' The monitor is registered last, after the list has first been filled from the
            ' current person.
            AddPersonMonitors()
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    ''' <summary>
    ''' RemovedTab is raised for any tab on the panel, so the control closes only when the removed
    ''' tag matches its own person; for example, tag "12" matches WorkUID 12.
    ''' </summary>
    Private Sub Close(ByVal TempTabTag As String) Handles TabPanel.RemovedTab
        'Purpose: close the control
        If TempTabTag = (CurrentPerson.WorkUID).ToString Then
            EventMonitorClass.RemoveMonitors(Me)
            UI.RemoveSplitContainerHandler(Me)
            ' Setting the WithEvents fields to Nothing detaches their Handles subscriptions before
            ' the control is disposed.
            UI = Nothing
            DB = Nothing
            TabPanel = Nothing
            Me.Dispose()
        End If
    End Sub

#End Region

#Region "UI Procedures"

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
        'purpose: activate/deactivate com
    End Sub

#End Region

#Region "Property Monitors"

    Public CurrentPerson As PersonClass

    Private Sub AddPersonMonitors()
        'Purpose: add monitor for modified objects
        EventMonitorClass.AddModifiedEventMonitor(Me, ObjDelegate_ModifiedObjectDelegate, CurrentPerson.WorkUID, "CurrentPerson", True)
    End Sub

    ''' <summary>
    ''' Only notifications whose object name is "DBClasses.PersonClass" are acted on; every other
    ''' name is ignored.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, _
                                   ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        'Purpose: create a delegate to deal with updating properties if modified
        Select Case TempObjectName
            Case "DBClasses.PersonClass"
                ProcessModifiedObjectPerson(TempWorkUID, TempParentWorkUID, TempData)
        End Select
    End Sub

    ''' <summary>
    ''' The incoming data becomes the new CurrentPerson; DirectCast throws if it is not a
    ''' PersonClass.
    ''' </summary>
    Private Sub ProcessModifiedObjectPerson(ByVal TempWorkUID As Long, ByVal TempObjectAddedToWorkUID As Integer, ByRef TempData As Object)
        'Purpose: if there are updates then show them
        CurrentPerson = DirectCast(TempData, PersonClass)
        ShowPerson()
    End Sub

#End Region

#Region "Show related procedures"

    Private Sub ShowPerson()
        'Purpose: load the Person details
        General.FillListBoxWithList(CurrentPerson.Invoices, listInvoices, False)
    End Sub

#End Region

#Region "Control procedures"

    ''' <summary>
    ''' Without a monitor, CurrentPersonMonitor, CurrentPerson and TabPanel all stay Nothing.
    ''' </summary>
    Public Sub New(Optional ByRef TempPersonMonitor As ObjectMonitorClass = Nothing, Optional ByRef TempTabPanel As tabControlWithCloseButtons = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        If Not IsNothing(TempPersonMonitor) Then
            CurrentPersonMonitor = TempPersonMonitor
            CurrentPerson = DirectCast(TempPersonMonitor.MonitoredObject, PersonClass)
            TabPanel = TempTabPanel
        End If
    End Sub

    Private Sub listInvoices_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listInvoices.DoubleClick
        ' The selected invoice item is passed as it stands to UI.UIShowInvoice.
        UI.UIShowInvoice(listInvoices.SelectedItem)
    End Sub

    Private Sub GridDepositsButtonClicked(ByVal TempColZeroValue As Object, ByVal TempColName As String)
    End Sub

#End Region

End Class

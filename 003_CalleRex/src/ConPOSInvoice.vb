' Holds the designer-managed half of a point-of-sale invoice user control: the child controls the
' form designer creates, disposal of the designer's component container, and the per-instance
' state the control keeps. The invoice being built lives in CurrentInvoice, alongside the selected
' store, shipping location and person. Results from searches, edit dialogs and message boxes come
' back through typed delegate fields, each created once per control and bound with AddressOf to a
' handler method. A disabled 200 ms Forms timer and a record of the payments panel's original
' colour are also kept here. The Option lines make string comparison case-sensitive and force
' declared, explicitly converted variables.
Option Compare Binary
Option Explicit On
Option Strict On

Imports System.Threading
Imports DBClasses
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class conPOSInvoice
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is disposed only when disposing is True, meaning an explicit Dispose
            ' call rather than finalization. It is also skipped when it is Nothing, which is the
            ' case if the designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally, the base call always releases the control's handle and child
            ' controls, whatever happened above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the children WithEvents lets handlers attach with Handles clauses. Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents panelPayments As System.Windows.Forms.Panel
    Friend WithEvents lChange As System.Windows.Forms.Label
    Friend WithEvents lPaidAmount As System.Windows.Forms.Label
    Friend WithEvents lTotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tCode As System.Windows.Forms.TextBox
    Friend WithEvents comboStores As DataCombo
    Friend WithEvents panelTop As System.Windows.Forms.Panel
    Friend WithEvents bProductSearch As System.Windows.Forms.Button
    Friend WithEvents comboLocations As DataCombo
    Friend WithEvents bAddPerson As System.Windows.Forms.Button
    Friend WithEvents comboLanguage As DataCombo
    Friend WithEvents panelQuantity As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents flowBundles As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents tQuantityToAdd As System.Windows.Forms.TextBox
    Friend WithEvents comboTemplates As DataCombo
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents flowInvoiceItems As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tProductName As System.Windows.Forms.TextBox
    Friend WithEvents comboPreviousFlowBundles As System.Windows.Forms.ComboBox
    Friend WithEvents panelTotalBeforeTaxes As System.Windows.Forms.Panel
    Friend WithEvents lTotalBeforeTaxes As System.Windows.Forms.Label
    Friend WithEvents lTotalBeforeShipping As System.Windows.Forms.Label
    Friend WithEvents panelShipping As System.Windows.Forms.Panel
    Friend WithEvents lShipping As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tID As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents panelTaxes As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents panelTotal As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents bConfirmInvoice As System.Windows.Forms.Button
    Friend WithEvents datetimeInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chAutomaticallyUpdateDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents panelConfirm As System.Windows.Forms.Panel
    Friend WithEvents bPayments As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents bAddShippingInfos As System.Windows.Forms.Button
    Friend WithEvents lPersonName As System.Windows.Forms.Label
    Friend WithEvents bShowPerson As System.Windows.Forms.Button
    Friend WithEvents flowAdditionnalInfos As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents panelPerson As System.Windows.Forms.Panel
    Friend WithEvents bRemovePerson As System.Windows.Forms.Button
    Friend WithEvents panelShippingInfos As System.Windows.Forms.Panel
    Friend WithEvents bRemoveShippingInfos As System.Windows.Forms.Button
    Friend WithEvents lShippingInfos As System.Windows.Forms.Label
    Friend WithEvents bEditShippingInfos As System.Windows.Forms.Button
    Friend WithEvents bDiscounts As System.Windows.Forms.Button
    Friend WithEvents panelDiscounts As System.Windows.Forms.Panel
    Friend WithEvents lDiscounts As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lTotalBeforeDiscounts As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents bAddDeposit As System.Windows.Forms.Button
    Friend WithEvents panelDeposit As System.Windows.Forms.Panel
    Friend WithEvents bRemoveDeposit As System.Windows.Forms.Button
    Friend WithEvents lDeposit As System.Windows.Forms.Label
    Friend WithEvents bEditDeposit As System.Windows.Forms.Button
    Friend WithEvents bRefund As System.Windows.Forms.Button
    Friend WithEvents bAddGenericItem As System.Windows.Forms.Button

#Region " Controls UI and DB "
    ''' <summary>
    ''' These fields copy the references held in Prg when the instance is constructed. If Prg later
    ''' points elsewhere, these fields keep the old objects, and WithEvents handlers stay attached
    ''' to those.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
#End Region

#Region " Load & Initialize "

    ''' <summary>
    ''' InitializeComponent must run before anything touches the designer fields, which are Nothing
    ''' until then. Field initializers below, such as CurrentInvoice, the timer and the delegate
    ''' objects, have already run by this point.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' These selections start as Nothing, so any code reading them has to handle the case where
    ''' nothing is selected yet.
    ''' </summary>
    Private CurrentStore As StoreClass = Nothing
    Private CurrentLocation As ShippingLocationClass = Nothing
    Private CurrentPerson As PersonClass = Nothing
    ''' <summary>
    ''' Starts False. No code here sets it, so it stays False until other code of the class changes
    ''' it.
    ''' </summary>
    Private Initialised As Boolean = False
    Private MyMouseDown As Boolean = False
    ''' <summary>
    ''' A Dictionary does not promise any enumeration order, so the separate key list is the only
    ''' place order can be recorded. Nothing here ties the two collections together; adding or
    ''' removing a key in one does not touch the other.
    ''' </summary>
    Private PreviousFlowBundlesButtons As New Dictionary(Of String, List(Of DataButton))
    Private PreviousFlowBundlesButtonsKeys As New List(Of String)

#End Region

    ''' <summary>
    ''' Without explicit values, eCode is 0 and eID is 1. SearchFrom below starts at eCode.
    ''' </summary>
    Enum eSearchFrom
        eCode
        eID
    End Enum
    ''' <summary>
    ''' Passed ByVal to the shared OK and Cancel message box handlers, so one handler can tell which
    ''' prompt was answered.
    ''' </summary>
    Enum eMsgBoxEvent
        ConfirmedInvoice
        RequestPrintInvoice
    End Enum
    ''' <summary>
    ''' TempData is ByRef As Object, so a handler can replace the caller's variable. Because of
    ''' Option Strict On, handlers must convert it explicitly before using its members.
    ''' </summary>
    Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_GotPersonSearchResultDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_DiscountsEditOKDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_DiscountsEditCancelDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_PaymentsEditOKDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_PaymentsEditCancelDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_ShippingInfosEditOKDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_ShippingInfosEditCancelDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_DepositEditOKDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_DepositEditCancelDelegate(ByRef TempData As Object)
    Delegate Sub Delegate_MsgBoxOKDelegate(ByVal TempMsgboxEvent As eMsgBoxEvent)
    Delegate Sub Delegate_MsgBoxCancelDelegate(ByVal TempMsgboxEvent As eMsgBoxEvent)
    ''' <summary>
    ''' Each control instance starts with its own new InvoiceClass, created before the constructor
    ''' body runs.
    ''' </summary>
    Private CurrentInvoice As New InvoiceClass
    Private SearchFrom As eSearchFrom = eSearchFrom.eCode
    ''' <summary>
    ''' Starts False, so SearchFrom alone selects code or ID searching until this is set.
    ''' </summary>
    Private OverrideSearchFromForID As Boolean = False
    Private AddedItem As Boolean = False
    ''' <summary>
    ''' The timer raises no Tick until it is enabled. As a Forms timer, its Tick runs on the UI
    ''' thread, so the handler can touch controls directly. The 200 ms interval means at most five
    ''' ticks a second.
    ''' </summary>
    Private DateTimeUpdaterTimer As New System.Windows.Forms.Timer With {.Enabled = False, .Interval = 200}
    ''' <summary>
    ''' Assigning Nothing to the Color structure gives its default value, which equals Color.Empty.
    ''' IsEmpty can therefore tell whether the original colour has been recorded yet.
    ''' </summary>
    Private PanelPaymentsOriginalBackColor As Color = Nothing

    ''' <summary>
    ''' Creating each delegate once means the same instance is handed out every time instead of
    ''' being built again at each call site.
    ''' </summary>
    Private ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf GotSearchResultDelegate)
    Private ObjDelegate_GotPersonSearchResultDelegate As New Delegate_GotPersonSearchResultDelegate(AddressOf GotPersonSearchResultDelegate)
    Private ObjDelegate_DiscountsEditOKDelegate As New Delegate_DiscountsEditOKDelegate(AddressOf DiscountsEditOKDelegate)
    Private ObjDelegate_DiscountsEditCancelDelegate As New Delegate_DiscountsEditCancelDelegate(AddressOf DiscountsEditCancelDelegate)
    Private ObjDelegate_PaymentsEditOKDelegate As New Delegate_PaymentsEditOKDelegate(AddressOf PaymentsEditOKDelegate)
    Private ObjDelegate_PaymentsEditCancelDelegate As New Delegate_PaymentsEditCancelDelegate(AddressOf PaymentsEditCancelDelegate)
    Private ObjDelegate_ShippingInfosEditOKDelegate As New Delegate_ShippingInfosEditOKDelegate(AddressOf ShippingInfosEditOKDelegate)
    Private ObjDelegate_ShippingInfosEditCancelDelegate As New Delegate_ShippingInfosEditCancelDelegate(AddressOf ShippingInfosEditCancelDelegate)
    Private ObjDelegate_DepositEditOKDelegate As New Delegate_DepositEditOKDelegate(AddressOf DepositEditOKDelegate)
    Private ObjDelegate_DepositEditCancelDelegate As New Delegate_DepositEditCancelDelegate(AddressOf DepositEditCancelDelegate)
    Private ObjDelegate_MsgBoxOKDelegate As New Delegate_MsgBoxOKDelegate(AddressOf MsgBoxOKDelegate)
    ''' <summary>
    ''' VB resolves names case-insensitively, so MsgboxCancelDelegate binds to the handler even
    ''' though its casing differs from MsgBoxCancelDelegate.
    ''' </summary>
    Private ObjDelegate_MsgBoxCancelDelegate As New Delegate_MsgBoxCancelDelegate(AddressOf MsgboxCancelDelegate)

End Class

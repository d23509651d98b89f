' Declares the store-management user control, with tabs and grids for invoice templates, payment
' methods and shipping services, combos for picking store defaults, and columns for daily opening
' and closing times. Controls are WithEvents fields, so handler methods can attach to them with
' Handles clauses. The constructor builds them through InitializeComponent, and Dispose releases
' the component container. References to the program's UI and database objects come from Prg when
' an instance is created.
Option Explicit On 

Imports CalleRex.DBTables
Imports CalleRex.DBClasses
Imports CalleRex.ModGeneral

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class conManagementStores
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base control is still disposed if releasing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose. On the finalizer path, where
            ' disposing is False, managed objects are left alone. The null check covers a control
            ' that has no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are button and text columns for address, phone and email data. The trailing 1 keeps
    ''' names such as colRemove1 apart from colRemove further down.
    ''' </summary>
    Friend WithEvents colRemove1 As CalleRex.ButtonColumn
    Friend WithEvents colAddToBasket1 As CalleRex.ButtonColumn
    Friend WithEvents colShow1 As CalleRex.ButtonColumn
    Friend WithEvents Address_Street1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_City1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_State1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address_Country1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phones_Phone1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emails_Email1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The invoice-template DBGrid sits in a group box with a toolbar panel whose button adds a
    ''' template.
    ''' </summary>
    Friend WithEvents groupInvoiceTemplates As System.Windows.Forms.GroupBox
    Friend WithEvents gridInvoiceTemplates As CalleRex.DBGrid
    Friend WithEvents FlowLayoutPanel9 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents bAddInvoiceTemplate As System.Windows.Forms.Button
    Friend WithEvents tabInvoiceTemplates As System.Windows.Forms.TabPage
    Friend WithEvents lDefaultLocation As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The payment-method tab lists the store's methods and has a combo with its own edit button
    ''' for setting the store default.
    ''' </summary>
    Friend WithEvents tabPaymentMethods As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel10 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bEditPaymentMethods As System.Windows.Forms.Button
    Friend WithEvents listPaymentMethods As CalleRex.DataListSimple
    Friend WithEvents comboDefaultPaymentMethod As CalleRex.DataComboSimple
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bEditStoreDefaultPaymentMethod As System.Windows.Forms.Button
    ''' <summary>
    ''' The shipping-service tab is laid out the same way as the payment-method tab.
    ''' </summary>
    Friend WithEvents tabShippingServices As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents bEditStoreDefaultShippingService As System.Windows.Forms.Button
    Friend WithEvents comboDefaultShippingService As CalleRex.DataComboSimple
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents listShippingServices As CalleRex.DataListSimple
    Friend WithEvents FlowLayoutPanel11 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bEditStoreShippingServices As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Invoice-template grid columns have remove, edit and print buttons, followed by the default
    ''' printer and four page margins.
    ''' </summary>
    Friend WithEvents WorkUID9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemove As CalleRex.ButtonColumn
    Friend WithEvents colEdit As CalleRex.ButtonColumn
    Friend WithEvents colPrint As CalleRex.ButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDefaultPrinter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMarginTop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMarginBottom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMarginLeft As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMarginRight As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Each day is paired with an opening and a closing time.
    ''' </summary>
    Friend WithEvents colDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents comboDefaultInvoiceTemplate As CalleRex.DataComboSimple
    Friend WithEvents bEditStoreSetInvoiceDefault As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Initialized As Boolean = False
    ''' <summary>
    ''' Because UI and DB are declared WithEvents, this control can handle events they raise. Each
    ''' field is read from Prg once per instance, at construction.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    ' Store our ObjectEditClicked event

    Private CurrentStore As StoreClass = Nothing ' When loading Store options, we store the current store here so any change is refrenced to it

    ' For receiving async. INotification about changed objects (and have them feed back into here)
    Dim ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)

    ''' <summary>
    ''' Field initializers, including UI, DB and the delegate wrapping ModifiedObjectDelegate, run
    ''' before this body. They are already set when InitializeComponent creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' Declares part of the main Windows form, covering its disposal of designer components and its
' debug and state fields. It also holds two event-raising helper objects, a list of cancellable
' processes, and delegate objects pre-bound to the form's own methods. Every field initializer
' runs when the form is constructed, before the constructor calls InitializeComponent.
Imports System.Web
Imports System.Management
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Imports DBClasses.BusinessClass
Imports DBClasses.ClassDescriptor
Imports DBClasses.PropertyDescriptor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), and only when
            ' the designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'Mode Debbug
    Dim DebugMode As Boolean = False

    ''' <summary>
    ''' The debug fields identify this form, with the routine and step names starting empty.
    ''' </summary>
    Dim DebugForm As String = "fMain"
    Dim DebugRoutine As String = ""
    Dim DebugStep As String = ""

    Dim ForceRestart As Boolean = False

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on this form receive events from this object;
    ''' the object exists before any control is built.
    ''' </summary>
    Private WithEvents ClientEvent As ClientClass = New ClientClass

    Private WithEvents PrivaVan As PrivaVanClass = New PrivaVanClass

    ''' <summary>
    ''' The list starts empty, never Nothing.
    ''' </summary>
    Dim CurrentProcesses As List(Of CancelProcessClass) = New List(Of CancelProcessClass)

    Dim MenuRequestedClose As Boolean = False
    Dim TempLoadingShown As Boolean = False

    Dim MyIcon As System.Drawing.Icon = Nothing

    ''' <summary>
    ''' Each delegate is created once per form instance and is bound to this instance's method.
    ''' </summary>
    Dim ObjDelegate_ShowPreloadingLabel As New Delegate_ShowPreloadingLabel(AddressOf ShowPreloadingLabel)
    Dim ObjDelegate_AddTrace As New Delegate_AddTrace(AddressOf AddTrace)
    Dim ObjDelegate_Initialise As New Delegate_Initialise(AddressOf Initialise)
    Dim ObjDelegate_ReConnect As New Delegate_ReConnect(AddressOf ReConnect)
    Dim ObjDelegate_RemoveDBUserDelegate As New Delegate_RemoveDBUserDelegate(AddressOf RemoveDBUserDelegate)
    Dim ObjDelegate_VerifyDBUserPasswordDelegate As New Delegate_VerifyDBUserPasswordDelegate(AddressOf VerifyDBUserPasswordDelegate)
    Dim ObjDelegate_ProcessDBUnLockRequestDelegate As New Delegate_ProcessDBUnLockRequestDelegate(AddressOf ProcessDBUnLockRequestDelegate)
    Dim ObjDelegate_ProcessRequestDBDataDelegate As New Delegate_ProcessRequestDBDataDelegate(AddressOf ProcessRequestDBDataDelegate)
    Dim ObjDelegate_ProcessRequestDBFiles As New Delegate_ProcessRequestDBFiles(AddressOf ProcessRequestDBFiles)
    Dim ObjDelegate_ProcessDBModifyDelegate As New Delegate_ProcessDBModifyDelegate(AddressOf ProcessDBModifyDelegate)
    Dim ObjDelegate_ProcessDBCreateCouponsDelegate As New Delegate_ProcessDBCreateCouponsDelegate(AddressOf ProcessDBCreateCouponsDelegate)
    Dim ObjDelegate_ProcessDBTransferObjectToObjectDelegate As New Delegate_ProcessDBTransferObjectToObjectDelegate(AddressOf ProcessDBTransferObjectToObjectDelegate)
    Dim ObjDelegate_EventDBFileUpdatedRecords As New Delegate_EventDBFileUpdatedRecords(AddressOf EventDBFileUpdatedRecords)

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

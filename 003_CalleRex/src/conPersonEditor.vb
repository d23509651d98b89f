' A control that shows a person's name, business, title and notes in text boxes and, on OK,
' reports only the fields that changed. The constructor keeps the person, Load fills the boxes
' from it, and OK raises EditOK with the person's WorkUID and a flat list of changes. Cancel
' raises EditCanceled with the same id, and the person object is never modified here.
Imports System.Windows.Forms
Imports DBClasses

Public Class conPersonEditor
    Private ItemToEdit As PersonClass

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)


    Public Sub New(ByRef TempItemToEdit As PersonClass)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Call Prg.SetCulture()


        Me.ItemToEdit = TempItemToEdit
    End Sub


    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        With Me.ItemToEdit
            Me.tName.Text = .Name
            Me.tBusiness.Text = .Business
            Me.tTitle.Text = .Title
            Me.tNotes.Text = .Notes
        End With
    End Sub

    Private Sub bOK_Click(sender As Object, e As System.EventArgs) Handles bOK.Click
        Dim TempList As New List(Of String)
        Dim TempCollection As Collection = Nothing

        ' Each changed field adds two strings, "=" plus its entry here looked up by property name,
        ' then the new text, so editing only Title and Notes yields four entries.
        TempCollection = DBClasses.DBClasses.GetShortProperties(Me.ItemToEdit)

        If Me.ItemToEdit.Name <> Me.tName.Text Then
            TempList.Add("=" & TempCollection("Name").ToString)
            TempList.Add(CStr(Me.tName.Text))
        End If

        If Me.ItemToEdit.Business <> Me.tBusiness.Text Then
            TempList.Add("=" & TempCollection("Business").ToString)
            TempList.Add(CStr(Me.tBusiness.Text))
        End If

        If Me.ItemToEdit.Title <> Me.tTitle.Text Then
            TempList.Add("=" & TempCollection("Title").ToString)
            TempList.Add(CStr(Me.tTitle.Text))
        End If

        If Me.ItemToEdit.Notes <> Me.tNotes.Text Then
            TempList.Add("=" & TempCollection("Notes").ToString)
            TempList.Add(CStr(Me.tNotes.Text))
        End If

        ' The list is raised even when empty, if nothing changed.
        RaiseEvent EditOK(Me.ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(Me.ItemToEdit.WorkUID)
    End Sub

End Class

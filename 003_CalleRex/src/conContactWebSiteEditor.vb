' Edits a contact website's address and description and reports only what changed. Load copies the
' item's values into the text boxes, and the constructor also fills panelModifyLater with a
' conModifyLater control. OK raises EditOK with the item's WorkUID and a list of changes, while
' Cancel raises EditCanceled.
Imports DBClasses

Public Class conContactWebSiteEditor

#Region "CodeEditor"

    Private ItemEdit As ContactWebSiteClass
    Private ModifyLaterControl As conModifyLater = Nothing

    Public Sub New(ByRef TempItem As ContactWebSiteClass)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()
        ItemEdit = TempItem

        ModifyLaterControl = New conModifyLater
        ModifyLaterControl.Dock = DockStyle.Fill
        panelModifyLater.Controls.Add(ModifyLaterControl)

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        tAddress.Text = ItemEdit.Address
        tDescription.Text = ItemEdit.Description
    End Sub

    Private Sub bOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim List As New List(Of String)
        Dim tempCollection As Collection = Nothing
        tempCollection = DBClasses.DBClasses.GetShortProperties(ItemEdit)


        ' Each changed field adds two entries: "=" plus its key from tempCollection, then the new
        ' text. Editing only the address therefore yields two items. With no changes the list is
        ' empty, but EditOK is still raised.
        If ItemEdit.Address <> tAddress.Text Then
            List.Add("=" & tempCollection("Address").ToString)
            List.Add(tAddress.Text)
        End If

        If ItemEdit.Description <> tDescription.Text Then
            List.Add("=" & tempCollection("Description").ToString)
            List.Add(tDescription.Text)
        End If

        RaiseEvent EditOK(ItemEdit.WorkUID, List)
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemEdit.WorkUID)
    End Sub

    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

#End Region

   
End Class

Imports StatementBuilderBP
Imports DBClasses
Imports ModGeneral

Public Class conSalesRepEditor
#Region " Delegates & Events "

    'Delegates:
    Public Delegate Sub EditCanceledEventHandler(ByVal TempWorkUID As Object)
    Public Delegate Sub EditOKEventHandler(ByVal TempWorkUID As Int64, ByVal TempList As Object)

#End Region

#Region "Declarations"
    Private ItemToEdit As SalesRepClass
    Public Event EditCanceled As EditCanceledEventHandler
    Public Event EditOK As EditOKEventHandler

#End Region

#Region " Constructor "
    Public Sub New(ByRef TempItemToEdit As SalesRepClass)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ' This object is only read here; edits go back through EditOK and are never written to it.
        ItemToEdit = TempItemToEdit
    End Sub
#End Region

#Region " Form Level Logic "
    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim TempStr As String

        'Put the data in the form (based on the ItemToEdit).
        tID.Text = ItemToEdit.ID
        tPassword.Text = ItemToEdit.Password

        'Make sure that the list is empty.
        listAccess.Items.Clear()

        'Add each of the access entries currently assigned.
        TempStr = ""
        For Each TempStr In ItemToEdit.Access
            listAccess.Items.Add(TempStr)
        Next
    End Sub
#End Region

#Region " Button Logic "
    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        Dim TempList As New List(Of String)
        Dim TempShortProperties As Collection = Nothing
        Dim TempStr As String
        Dim IsRemove As Boolean

        'The transfer of values from the form to the object...
        'You need to have the SAME NUMBER of properties as the short property list.
        TempShortProperties = GetShortProperties(ItemToEdit)

        'ONLY updated the values which WERE UPDATED!!!
        If ItemToEdit.ID <> tID.Text Then
            ' TempList holds pairs: an "=" tagged short property key followed by its new value.
            ' The caller depends on this order.
            TempList.Add("=" & TempShortProperties("ID").ToString())
            TempList.Add(tID.Text)
        End If

        'ONLY updated the values which WERE UPDATED!!!
        If ItemToEdit.Password <> tPassword.Text Then
            TempList.Add("=" & TempShortProperties("Password").ToString())
            TempList.Add(tPassword.Text)
        End If

        'Need to verify if something has been removed!!!
        TempStr = ""
        IsRemove = False
        For Each TempStr In ItemToEdit.Access
            If Not listAccess.Items.Contains(TempStr) Then
                IsRemove = True
            End If
        Next
        ' The second pass catches entries added to the list. Together with the first pass, any
        ' difference either way sets IsRemove, while a change of order alone does not.
        For Each TempStr In listAccess.Items
            If Not ItemToEdit.Access.Contains(TempStr) Then
                IsRemove = True
            End If
        Next
        'NEED TO HAVE STUFF, because you have GROUPED VALUES
        If IsRemove Then
            Dim TempCommitList As New List(Of String)
            For Each TempStr In listAccess.Items
                TempCommitList.Add(TempStr)
            Next
            ' The whole current list is sent, not just the difference, so the caller gets the full
            ' access set. Since listAccess is sorted, it goes out in sorted order.
            TempList.Add("=" & TempShortProperties("Access").ToString())
            TempList.Add(General.EncodeMessage(TempCommitList))
        End If

        ' Raised even when nothing changed; TempList is then empty.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

#End Region

#Region " Other Text Box / Controls Logic "
    Private Sub bAllAccess_Click(sender As Object, e As EventArgs) Handles bAllAccess.Click
        'If the list does not currently contain "All" add it.
        If Not listAccess.Items.Contains("All") Then
            ' The check keeps "All" from appearing twice.
            listAccess.Items.Add("All")
        End If
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        'If there is a selected index, then remove it.
        If listAccess.SelectedIndex > -1 Then
            ' SelectedIndex is -1 when nothing is selected.
            listAccess.Items.RemoveAt(listAccess.SelectedIndex)
        End If
    End Sub

#End Region

End Class

' Edits a state's per-language names and abbreviation. On load it fills one tab per tongue from
' the item and shows the abbreviation. OK raises EditOK with only the changed fields as
' marker/value pairs, and Cancel raises EditCanceled; both events carry the item's WorkUID.
Imports DBClasses

Public Class conStateEditor

    Private ItemToEdit As StateClass

    Public Event EditCanceled(ByVal TempWorkUID As Long)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(ByRef TempItemToEdit As StateClass)

        InitializeComponent()

        Prg.SetCulture()

        Me.ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        General.MakeCount(Me.ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")

        Me.tabTongues.Initialise((New conNameEditorLanguage).GetType(), False, Nothing)

        Me.tabTongues.FillTabs(Me.ItemToEdit)

        Me.tAbbreviation.Text = Me.ItemToEdit.Abbreviation

    End Sub

    Private Sub bOK_Click(sender As System.Object, e As System.EventArgs) Handles bOK.Click

        Dim DBLanguage As String
        Dim SendData As New List(Of String)
        Dim ShortProperties As Collection = Nothing
        Dim RawData As Object

        ShortProperties = GetShortProperties(Me.ItemToEdit)
        RawData = Me.tabTongues.GetValues("tName", "Text")

        DBLanguage = General.EncodeMessage(RawData)
        ' Both sides go through EncodeMessage, so unchanged tab values compare equal to the stored
        ' names and are not sent.
        If DBLanguage <> General.EncodeMessage(Me.ItemToEdit.Name) Then

            ' Each change adds two entries: "=" plus the property's short key, then the new value.
            ' An abbreviation-only edit gives a two-item list.
            SendData.Add("=" & ShortProperties("Name").ToString)
            SendData.Add(DBLanguage)

        End If

        If Me.tAbbreviation.Text <> Me.ItemToEdit.Abbreviation Then

            SendData.Add("=" & ShortProperties("Abbreviation").ToString)
            SendData.Add(Me.tAbbreviation.Text)

        End If

        ' The event is raised even when SendData is empty because nothing changed.
        RaiseEvent EditOK(Me.ItemToEdit.WorkUID, SendData)

    End Sub

    Private Sub bCancel_Click(sender As System.Object, e As System.EventArgs) Handles bCancel.Click

        RaiseEvent EditCanceled(Me.ItemToEdit.WorkUID)

    End Sub

End Class

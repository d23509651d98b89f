' Lets the user edit a contact email's address and description, with a modify-later panel docked
' beside them. OK raises EditOK with the item's WorkUID and a list of only the changed fields;
' Cancel raises EditCanceled. The item itself is never written here.
Imports DBClasses
Imports ModGeneral

Public Class conContactEmailEditor
    Private ItemEditObject As DBClasses.ContactEmailClass
    Private ModifyLaterControl As conModifyLater = Nothing


    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)


    Public Sub New(ByRef TempItemObject As DBClasses.ContactEmailClass)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        ' Me_Load reads this item to fill the text boxes.
        ItemEditObject = TempItemObject

        ' Create an instance of a User Control.
        ModifyLaterControl = New conModifyLater()

        ' Add other initialization code here.
        ModifyLaterControl.Dock = DockStyle.Fill

        ' Add this UserControl to the Panel control's Control.Controls
        ' collection.
        panelModifyLater.Controls.Add(ModifyLaterControl)
    End Sub

    Private Sub Me_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tEmail.Text = ItemEditObject.Email
        tDescription.Text = ItemEditObject.Description

    End Sub

    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        ' Entries come in pairs: "=" plus the field's short property name, then the new text, so
        ' editing only the email gives two entries. An unedited form sends an empty list.
        Dim List As List(Of String) = New List(Of String)
        Dim ShortProperties As Collection = Nothing

        ShortProperties = DBClasses.DBClasses.GetShortProperties(ItemEditObject)

        If ItemEditObject.Email <> tEmail.Text Then
            List.Add("=" & ShortProperties("Email").ToString)
            List.Add(tEmail.Text)
        End If
        If ItemEditObject.Description <> tDescription.Text Then
            List.Add("=" & ShortProperties("Description").ToString)
            List.Add(tDescription.Text)
        End If

        RaiseEvent EditOK(ItemEditObject.WorkUID, List)
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemEditObject.WorkUID)

    End Sub
End Class

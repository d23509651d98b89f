' Edits a person's login name, password and activation flag. Load fills the controls from the
' person given to the constructor. OK builds a flat list in which each key from
' GetShortProperties, prefixed with "=", is followed by its new value, then raises EditOK with the
' person's WorkUID; Cancel raises EditCanceled. With no person passed, Load and both buttons fail.
Imports DBClasses.DBClasses
Imports DBClasses.ClientServerGeneralClass

Public Class conLoginInfoEditor


#Region " Windows Form Designer generated code "

  Public Sub New(Optional ByRef TempItemToEdit As DBClasses.PersonClass = Nothing, Optional ByVal TempGroupType As String = "")
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    Prg.SetCulture()

    ItemToEdit = TempItemToEdit
  End Sub

#End Region
  Private ItemToEdit As DBClasses.PersonClass

#Region "Events"

#Region " Me "
  Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    General.FillTextControlsWithDataByTag(Me, ItemToEdit)

    chActive.Checked = ItemToEdit.LoginActivated
  End Sub
#End Region

#Region " Buttons "

  Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
    Dim TempAttributesToReturn As New List(Of String)
    Dim II As Collection = Nothing
    II = GetShortProperties(ItemToEdit)
    ' Name and password are sent only when they differ from the stored values, so an unchanged
    ' field adds no pair.
    If ItemToEdit.LoginName <> tName.Text Then
      TempAttributesToReturn.Add("=" & II("LoginName").ToString)
      TempAttributesToReturn.Add(tName.Text)
    End If
    If ItemToEdit.LoginPassword <> tPassword.Text Then
      TempAttributesToReturn.Add("=" & II("loginPassword").ToString)
      TempAttributesToReturn.Add(tPassword.Text)
    End If
    ' Activation is always sent, as "1" or "0".
    TempAttributesToReturn.Add("=" & II("LoginActivated").ToString)
    If chActive.Checked Then TempAttributesToReturn.Add("1") Else TempAttributesToReturn.Add("0")

    ' The list goes to the listener of EditOK, and nothing in this class assigns to ItemToEdit's
    ' properties.
    RaiseEvent EditOK(ItemToEdit.WorkUID, TempAttributesToReturn)
  End Sub
  Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
    RaiseEvent EditCanceled(ItemToEdit.WorkUID)
  End Sub

#End Region

#End Region


#Region " Methods "

#End Region


#Region "Delegates"


#End Region
#Region "Events"
  Public Event EditCanceled(ByVal TempWorkUID As Object)
  Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

#End Region
End Class

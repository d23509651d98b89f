' Edits the price and quantity of one CostClass item: Load fills tagged controls from the item, OK
' raises EditOK with the item's WorkUID and a list of only the changed fields, and Cancel raises
' EditCanceled. Copy and Paste pass price and quantity through Prg.MyClipboard, keyed by this
' control's Name.
Imports DBClasses

Public Class conCostEditor

#Region "Properties"

    ''' <summary>
    ''' Set only by the constructor and read by every handler, so it must not be Nothing when the
    ''' control loads or a button is clicked.
    ''' </summary>
    Dim ItemToEdit As CostClass

#End Region

#Region "Always Needed"

    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Int64, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As CostClass = Nothing)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


        'Set language and direction
        Prg.SetCulture()

        ItemToEdit = TempItemToEdit


    End Sub

#End Region

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        General.FillTextControlsWithDataByTag(Me, ItemToEdit)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim LocalItemToSave As New List(Of String)

        Dim LocalShortItemProperties As Collection = Nothing

        LocalShortItemProperties = GetShortProperties(ItemToEdit)
        Dim CurrentPrice As Decimal = 0

        ' Val takes the leading number and gives 0 for text without one, so "12abc" compares as
        ' 12.
        CurrentPrice = Val(tPrice.Text)

        If ItemToEdit.Price <> CurrentPrice Then
            ' Each changed field adds two entries: "=" plus the name GetShortProperties returns
            ' for it, then the raw text. A price changed from 5 to 7 adds that name entry and "7".
            ' If nothing changed, the list stays empty.
            LocalItemToSave.Add("=" & LocalShortItemProperties("Price").ToString)
            LocalItemToSave.Add(tPrice.Text)
        End If

        If ItemToEdit.Quantity <> Val(tQuantity.Text) Then
            LocalItemToSave.Add("=" & LocalShortItemProperties("Quantity").ToString)
            LocalItemToSave.Add(tQuantity.Text)
        End If


        RaiseEvent EditOK(ItemToEdit.WorkUID, LocalItemToSave)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click

        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click

        Dim LocalTempCollection As New Collection
        Dim TempPrice As Decimal = 0
        TempPrice = Val(tPrice.Text)
        LocalTempCollection.Add(TempPrice, "Price")
        LocalTempCollection.Add(Val(tQuantity.Text), "Quantity")
        Prg.MyClipboard.SetData(LocalTempCollection, Me.Name)

    End Sub
    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click

        Dim LocalTempCollection As Collection = Nothing
        ' Only data stored under this control's Name is read; when the result is Nothing, both
        ' boxes keep their text.
        LocalTempCollection = CType(Prg.MyClipboard.GetData(Me.Name), Collection)

        If Not IsNothing(LocalTempCollection) Then
            tPrice.Text = LocalTempCollection("Price").ToString
            tQuantity.Text = LocalTempCollection("Quantity").ToString

        End If

    End Sub
End Class

' Edits one coupon in a user control. Load copies the coupon's fields into the inputs. OK compares
' the inputs with the coupon and raises EditOK with only the changed fields. Cancel raises
' EditCanceled. Both events carry the coupon's WorkUID so the handler can tell which edit ended.
' The coupon object itself is never written here, so applying the changes is left to the EditOK
' handler. Copy and Paste move the value, percentage flag, minimum order and date between editors
' through Prg.MyClipboard, keyed by the control's Name.
Imports ModGeneral

Public Class conCouponEditor

    Private ItemToEdit As DBClasses.CouponClass
    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.CouponClass = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Prg.SetCulture()

        ' The coupon must be set before Load fires, because Load and every button handler read its
        ' members directly.
        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tValue.Text = ItemToEdit.Value.ToString
        chIsPercentage.Checked = ItemToEdit.IsPercentage
        tMinOrder.Text = ItemToEdit.MinimumOrder.ToString
        datepickerExpirationDate.Value = ItemToEdit.ExpirationDate
        tCode.Text = ItemToEdit.Code
        tNotes.Text = ItemToEdit.Notes

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click

        Dim MyList As New List(Of String)
        Dim ShortP As Collection = Nothing
        Dim ValueDecimal As Decimal

        ' ShortP is looked up by full property name to get the short key that prefixes each
        ' change.
        ShortP = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ValueDecimal = Nothing
        ' Val reads only the leading number and uses a period as the decimal point, so "12.5x"
        ' gives 12.5 and "abc" gives 0.
        ValueDecimal = Val(tValue.Text)
        If ItemToEdit.Value <> ValueDecimal Then
            ' Changes go into the list as pairs: "=" plus the short key, then the new value as
            ' text. If nothing changed, EditOK is raised with an empty list.
            MyList.Add("=" & ShortP("Value").ToString)
            MyList.Add(tValue.Text)
        End If

        If ItemToEdit.MinimumOrder <> Val(tMinOrder.Text) Then
            MyList.Add("=" & ShortP("MinimumOrder").ToString)
            MyList.Add(tMinOrder.Text)
        End If

        If chIsPercentage.Checked <> ItemToEdit.IsPercentage Then
            If chIsPercentage.Checked = True Then
                MyList.Add("=" & ShortP("IsPercentage").ToString)
                ' The flag is sent as "1" or "0" rather than True or False.
                MyList.Add("1")
            Else
                MyList.Add("=" & ShortP("IsPercentage").ToString)
                MyList.Add("0")
            End If
        End If

        If datepickerExpirationDate.Value <> ItemToEdit.ExpirationDate Then
            MyList.Add("=" & ShortP("ExpirationDate").ToString)
            MyList.Add(General.GetStandardStringFromObject(datepickerExpirationDate.Value, datepickerExpirationDate.Value))
        End If

        If ItemToEdit.Code <> tCode.Text Then
            MyList.Add("=" & ShortP("Code").ToString)
            MyList.Add(tCode.Text)
        End If

        If ItemToEdit.Notes <> tNotes.Text Then
            MyList.Add("=" & ShortP("Notes").ToString)
            MyList.Add(tNotes.Text)
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, MyList)

    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click

        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click

        Dim MyCollection As New Collection
        Dim ValueDecimal As Decimal

        ValueDecimal = Nothing
        ValueDecimal = Val(tValue.Text)
        MyCollection.Add(ValueDecimal, "Value")
        MyCollection.Add(chIsPercentage.Checked, "IsPercentage")
        ' Code and Notes are not copied, so pasting leaves them unchanged.
        MyCollection.Add(Val(tMinOrder.Text), "MinimumOrder")
        MyCollection.Add(datepickerExpirationDate.Value, "ExpirationDate")

        Prg.MyClipboard.SetData(MyCollection, Me.Name)

    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click

        Dim MyCollection As Collection = Nothing

        MyCollection = CType(Prg.MyClipboard.GetData(Me.Name), Collection)

        ' If the clipboard holds nothing under this control's Name, the inputs are left untouched.
        If IsNothing(MyCollection) = True Then Exit Sub

        tValue.Text = MyCollection.Item("Value").ToString
        chIsPercentage.Checked = CBool(MyCollection.Item("IsPercentage"))
        tMinOrder.Text = MyCollection.Item("MinimumOrder").ToString
        datepickerExpirationDate.Value = CDate(MyCollection.Item("ExpirationDate"))

    End Sub

End Class

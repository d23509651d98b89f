Imports DBClasses

Public Class conBusinessEditor

    Dim BusinessEdit As BusinessClass
    Dim PickerFallbackDate As Nullable(Of Date)

    Public Event EditCanceled(ByVal TempWorkUID)
    Public Event EditOK(ByVal TempWorkUID As Int64, ByVal TempList As Object)

    Public Sub New(ByRef TempBusiness As BusinessClass)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        ' Imposto correttamente la cultura dell'applicazione
        Prg.SetCulture()

        BusinessEdit = TempBusiness

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        tName.Text = BusinessEdit.Name
        Try
            ' Throws for dates before the picker's 1900 minimum. The picker then keeps its own
            ' value, which OK does not report as a change unless the user edits it.
            datepickerFoundationDate.Value = BusinessEdit.FoundationDate
        Catch ex As Exception
            PickerFallbackDate = datepickerFoundationDate.Value
        End Try

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' Filled in pairs: "=" plus the short property name, then the new value. If nothing
        ' changed, the list stays empty and EditOK is still raised.
        Dim Updates As New List(Of String)
        Dim TempProperties As Collection = Nothing
        TempProperties = DBClasses.DBClasses.GetShortProperties(BusinessEdit)

        If BusinessEdit.Name <> tName.Text Then
            Updates.Add("=" & TempProperties("Name").ToString)
            Updates.Add(tName.Text)
        End If

        If BusinessEdit.FoundationDate <> datepickerFoundationDate.Value AndAlso Not (PickerFallbackDate.HasValue AndAlso PickerFallbackDate.Value = datepickerFoundationDate.Value) Then
            Updates.Add("=" & TempProperties("FoundationDate").ToString)
            Updates.Add(General.GetStandardStringFromObject(datepickerFoundationDate.Value, datepickerFoundationDate.Value))
        End If

        RaiseEvent EditOK(BusinessEdit.WorkUID, Updates)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(BusinessEdit.WorkUID)
    End Sub
End Class

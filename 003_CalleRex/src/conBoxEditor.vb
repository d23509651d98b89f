''' <summary>
''' Edits a box record: Load fills the controls from the box given to the constructor, and OK
''' gathers only the changed fields into a flat list of pairs, an "=" plus short field name followed
''' by the new value. The box itself is never modified here; the list and the box's WorkUID go out
''' through EditOK, while Cancel sends just the WorkUID.
''' </summary>
Public Class conBoxEditor
#Region "Event Handlers"
    Event EditCanceled(ByVal TempWorkUID)
    Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
#End Region
#Region "Public Variables"
    Private ItemToEdit As DBClasses.BoxClass
#End Region
#Region "Public Subroutines And Functions"

#End Region
#Region "Private Variables"

#End Region
#Region "Private Subroutines And Functions"

#End Region
    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.BoxClass = Nothing)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Prg.SetCulture()
        ItemToEdit = TempItemToEdit
    End Sub

    ''' <summary>
    ''' Reads ItemToEdit directly, so a box must have been passed to the constructor.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tName.Text = ItemToEdit.Name
        tMaxTotalDimension.Text = ItemToEdit.MaxTotalDimension.ToString
        rMetric.Checked = ItemToEdit.IsMetric
        rImperial.Checked = Not (ItemToEdit.IsMetric)
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim List As New List(Of String)
        Dim ListOfFields As Collection = Nothing

        ListOfFields = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        If ItemToEdit.Name <> tName.Text Then
            List.Add("=" & ListOfFields("Name").ToString)
            List.Add(tName.Text)
        End If
        ' Compared as text, so any difference in how the value is typed counts as an edit.
        If ItemToEdit.MaxTotalDimension.ToString <> tMaxTotalDimension.Text Then
            List.Add("=" & ListOfFields("MaxTotalDimension").ToString)
            List.Add(tMaxTotalDimension.Text)
        End If
        ' Stored as "1" for metric and "0" for imperial.
        If rMetric.Checked <> ItemToEdit.IsMetric Then
            If rMetric.Checked = True Then
                List.Add("=" & ListOfFields("IsMetric").ToString)
                List.Add("1")
            Else
                List.Add("=" & ListOfFields("IsMetric").ToString)
                List.Add("0")
            End If
        End If

        ' Raised even when nothing changed, in which case the list is empty.
        RaiseEvent EditOK(CType(ItemToEdit, DBClasses.StandardClassProceduresClass).WorkUID, List)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(CType(ItemToEdit, DBClasses.StandardClassProceduresClass).WorkUID)
    End Sub
End Class

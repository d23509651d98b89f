''' <summary>
''' Edits whether a business-preferences item uses metric or imperial units. The constructor stores
''' the item, Load sets the radio buttons from UseMetric, and OK raises EditOK with the item's
''' WorkUID and a list of changed values. Cancel raises EditCanceled with only the WorkUID. The item
''' is optional in the constructor but is read by Load, OK and Cancel.
''' </summary>
Public Class conBusinessPreferences
    Private ItemToEdit As DBClasses.BusinessPreferencesClass

#Region "Event Delegates"
    Public Delegate Sub EditCanceledEventHandler(ByVal TempWorkUID As Object)
    Public Event EditCanceled As EditCanceledEventHandler

    Public Delegate Sub EditOKEventHandler(ByVal TempWorkUID As Long, ByVal TempList As Object)
    Public Event EditOK As EditOKEventHandler
#End Region

    Public Sub New(Optional ByRef TempItemToEdit As DBClasses.BusinessPreferencesClass = Nothing)
        InitializeComponent()

        ModGeneral.Prg.SetCulture()

        ItemToEdit = TempItemToEdit
    End Sub

#Region "Form Load"
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If ItemToEdit.UseMetric Then
            rMetric.Checked = True
        Else
            rImperial.Checked = True
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim tempList As New List(Of String)
        Dim tempSampleCollection As Collection = Nothing

        tempSampleCollection = DBClasses.DBClasses.GetShortProperties(ItemToEdit)

        ' Entries are added only when the selected unit differs from the stored UseMetric. When
        ' nothing changed, EditOK still fires, but with an empty list.
        If rMetric.Checked <> ItemToEdit.UseMetric Then
            If rMetric.Checked Then
                ' Entries go in pairs: "=" followed by the "UseMetric" entry, then "1" for metric
                ' or "0" for imperial.
                tempList.Add("=" & tempSampleCollection.Item("UseMetric").ToString)
                tempList.Add("1")
            Else
                tempList.Add("=" & tempSampleCollection.Item("UseMetric").ToString)
                tempList.Add("0")
            End If
        End If

        RaiseEvent EditOK(ItemToEdit.WorkUID, tempList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub

#End Region
End Class

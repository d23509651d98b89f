Imports DBClasses
Imports DBClasses.DBClasses

Public Class conCountryEditor
    Dim ItemToEdit As CountryClass
    Public Event EditCanceled(ByVal TempWorkUID As Object)
    Public Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)

    Public Sub New(ByRef TempItemToEdit As CountryClass)

        ' This call is required by the designer.
        InitializeComponent()
        Call Prg.SetCulture()

        ' Add any initialization after the InitializeComponent() call.
        ItemToEdit = TempItemToEdit
    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'checks the to see if the names of the product has been created then 
        'check to make sure the names are in sync
        Call General.MakeCount(ItemToEdit.Name, Prg.DB.Business.Tongues.Count, "")

        'Create language tabs before we get to Languages Class, then fill it when we get to the language class
        tabTongues.Initialise((New conCountryEditorLanguage()).GetType(), False, Nothing)
        tabTongues.FillTabs(ItemToEdit)

        tMailFormat.Text = ItemToEdit.MailFormat

        ComboStates.SetObjectToMonitor(ItemToEdit.WorkUID, "States", "Name")
        If Not IsNothing(ItemToEdit.DefaultState) Then
            ' The combo lists states by Name, so the default state is matched on its first name
            ' entry.
            ComboStates.SelectedItem = ItemToEdit.DefaultState.Name(0)
        End If

    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        Dim TempList As New List(Of String)
        Dim tProperty As Collection = Nothing 'this will be filled by the countyr propertise list
        tProperty = GetShortProperties(ItemToEdit)
        Dim messagetotranslate As Object = tabTongues.GetValues("tName", "Text")
        Dim NewMessageToTranslate As String = General.EncodeMessage(messagetotranslate)

        ' Both name lists are encoded the same way, so all languages compare as one string.
        If NewMessageToTranslate <> General.EncodeMessage(ItemToEdit.Name) Then
            ' Each change adds two entries in this order, key first, value second.
            TempList.Add("=" & tProperty.Item("Name").ToString)
            TempList.Add(NewMessageToTranslate)

        End If

        If tMailFormat.Text <> ItemToEdit.MailFormat Then
            TempList.Add("=" & tProperty.Item("MailFormat").ToString)
            TempList.Add(tMailFormat.Text)
        End If

        Dim ISNewState As Boolean = False
        Dim TempState As StateClass = Nothing
        TempState = ItemToEdit.FindStateByName(ComboStates.SelectedItem)
        If Not IsNothing(ItemToEdit.DefaultState) Then
            If TempState.WorkUID <> ItemToEdit.DefaultState.WorkUID Then
                ISNewState = True
            End If
        Else
            ' With no existing default state, any selected state counts as a change.
            ISNewState = Not IsNothing(TempState)
        End If

        If ISNewState Then
            TempList.Add("=" & tProperty.Item("DefaultState").ToString)
            TempList.Add(TempState.WorkUID.ToString)
        End If

        ' Raised even when nothing changed, in which case TempList is empty. Otherwise it holds
        ' pairs: a property key prefixed with "=", then that property's new value.
        RaiseEvent EditOK(ItemToEdit.WorkUID, TempList)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)

    End Sub
End Class

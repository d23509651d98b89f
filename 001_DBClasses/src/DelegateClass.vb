''' <summary>
''' Each public delegate field wraps a private routine. Other classes can pass it to Control.Invoke
''' so the UI change runs on the thread that owns the control.
''' </summary>
Public Class DelegateClass

    'Enum para transmitir varios tipos de dados para actualizar a UI
    Public Enum eObjectProperty
        ''' <summary>
        ''' Numbering starts at 1, so the default value 0 matches no member.
        ''' </summary>
        Text = 1
        Enabled = 2
        SelectedItem = 3
    End Enum

#Region "Delegados de Objectos"

    'Funçao de transmissao de funçoes que modificam objectos na UI
    Public Delegate Sub Delegate_UpdateObject(ByRef TempObject As Object, ByVal TempProperty As String, ByVal TempValue As Object)
    'Variavel que recebe a funçao para a poder passar para as outras classes
    Public ObjDelegate_UpdateObject As New Delegate_UpdateObject(AddressOf UpdateObjectDelegate)
    'Funçao que desencadeia a acçao
    Private Sub UpdateObjectDelegate(ByRef TempObject As Object, ByVal TempProperty As String, ByVal TempValue As Object)
        ' The property is chosen by name at run time, so its name is not checked when compiling.
        General.SetPropertyValue(TempObject, TempProperty, TempValue)
    End Sub


    'Delegado e declaraçao da funçao para adicção de itens de String a um control de lista
    Public Delegate Sub Delegate_ListItemsAddString(ByRef TempList As Object, ByRef TempItem As String,
                                        ByVal TempRepositionToLastItem As Boolean)
    Public ObjDelegate_ListItemsAddString As New Delegate_ListItemsAddString(AddressOf ListItemsAddString)
    Private Sub ListItemsAddString(ByRef TempList As Object, ByRef TempItem As String,
                                        ByVal TempRepositionToLastItem As Boolean)
        ' TempList is late-bound, so any control exposing Items and SelectedIndex works, such as a
        ' ListBox or ComboBox.
        TempList.Items.Add(TempItem)
        If TempRepositionToLastItem Then
            ' Selects the item just added. With three items the index becomes 2.
            TempList.SelectedIndex = TempList.Items.Count - 1
        End If
    End Sub

    'Delegado e declaraçao da funçao para adicção de itens de Lista a um control de lista
    Public Delegate Sub Delegate_ListItemsAddList(ByRef TempList As Object, ByRef TempItems As List(Of String),
                                        ByVal TempRepositionToLastItem As Boolean)
    Public ObjDelegate_ListItemsAddList As New Delegate_ListItemsAddList(AddressOf ListItemsAddList)
    Private Sub ListItemsAddList(ByRef TempList As Object, ByRef TempItems As List(Of String),
                                        ByVal TempRepositionToLastItem As Boolean)
        For Each TempItem In TempItems
            TempList.Items.Add(TempItem)
        Next
        If TempRepositionToLastItem Then
            ' If the list passed in and the control are both empty, Count - 1 is -1, which leaves
            ' nothing selected.
            TempList.SelectedIndex = TempList.Items.Count - 1
        End If
    End Sub

#End Region

#Region "Funçoes Generaliza"

    'Delegate para mostrar um formulario
    Public Delegate Sub Delegate_ShowForm(ByRef TempForm As Form)
    Public ObjDelegate_ShowForm As New Delegate_ShowForm(AddressOf ShowForm)
    'Funçao 
    Private Sub ShowForm(ByRef TempForm As Form)
        TempForm.Show()
    End Sub

    'Delegate para Mostrar um formulario com Parent
    Public Delegate Sub Delegate_ShowFormWithParent(ByRef TempForm As Form, ByRef TempParentForm As Form)
    Public ObjDelegate_ShowFormWithParent As New Delegate_ShowFormWithParent(AddressOf ShowFormWithParent)
    'Funçao 
    Private Sub ShowFormWithParent(ByRef TempForm As Form, ByRef TempParentForm As Form)
        ' With no parent the form is shown without an owner instead of raising an error.
        If IsNothing(TempParentForm) Then
            TempForm.Show()
            Exit Sub
        End If
        TempForm.Show(TempParentForm)
    End Sub

    'Delegate para Mostrar um formulario em dialogo
    Public Delegate Sub Delegate_ShowDialog(ByRef TempForm As Form)
    Public ObjDelegate_ShowDialog As New Delegate_ShowDialog(AddressOf ShowDialog)
    'Funçao
    Private Sub ShowDialog(ByRef TempForm As Form)
        ' ShowDialog blocks until the form closes, and a caller using Control.Invoke waits for it
        ' too.
        TempForm.ShowDialog()
    End Sub

    'Delegate para Fechar um formulario
    Public Delegate Sub Delegate_CloseForm(ByRef TempForm As Form)
    Public ObjDelegate_CloseForm As New Delegate_CloseForm(AddressOf CloseForm)
    'Funçao
    Private Sub CloseForm(ByRef TempForm As Form)
        ' Closing a form that was never created does nothing.
        If IsNothing(TempForm) Then
            Exit Sub
        End If
        TempForm.Close()
    End Sub

    Public Delegate Function Delegate_GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String) As Object
    Public ObjDelegate_GetPropertyValue As New Delegate_GetPropertyValue(AddressOf GetPropertyValue)
    Private Function GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String) As Object
        Return General.GetPropertyValue(TempObject, TempPropertyName, False, False)
    End Function

#End Region

End Class

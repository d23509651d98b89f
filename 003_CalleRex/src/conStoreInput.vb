' Shows a StoreClass's address as a single button in a flow panel, fills a business-hours grid
' with translated weekday names, and passes the address-edit button's click on to the host as this
' control's own event. Assigning Store rebuilds the address panel at once. The reflection helpers
' copy readable public properties from a source object onto a new instance of bAddress's type,
' which lets a control be duplicated.
Imports DBClasses

Public Class conStoreInput
    Dim _Store As StoreClass
    Public Event bManagementGeneralAddressEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Property Store() As StoreClass
        Get
            Store = _Store
        End Get
        Set(ByVal value As StoreClass)
            _Store = value
            ' Every assignment, including Nothing, redraws the panel immediately.
            Me.ShowStore(_Store)
        End Set
    End Property

    Public Sub ShowStore(ByRef TempStore As StoreClass)
        Dim TempButton As Object

        Dim TempOldControls As New List(Of System.Windows.Forms.Control)
        ' Controls are gathered first and disposed after Clear, because disposing a child removes
        ' it from the collection being enumerated; bAddress is spared since it is passed to
        ' GetButtonWithData.
        For Each TempControl As System.Windows.Forms.Control In flowAddresses.Controls
            If TempControl IsNot bAddress Then TempOldControls.Add(TempControl)
        Next
        flowAddresses.Controls.Clear()
        For Each TempControl As System.Windows.Forms.Control In TempOldControls
            TempControl.Dispose()
        Next

        If Not IsNothing(TempStore) Then
            ' The returned button is made visible and becomes the panel's only child.
            TempButton = TempStore.Address.GetButtonWithData(bAddress)
            TempButton.Visible = True
            flowAddresses.Controls.Add(TempButton)
        End If
    End Sub
    Public Function GetClone(ByRef TempSource As Object) As Object
        Dim TempTarget As Object = Nothing
        ' The clone's type comes from bAddress, not from TempSource, so the source's own type is
        ' ignored.
        TempTarget = Activator.CreateInstance(bAddress.GetType())
        Dim TempList As New List(Of String)
        TempList = GetProperties(TempSource)
        Dim TempObject As Object = Nothing
        Dim TempError As Boolean = False
        For Each TempString As String In TempList
            ' These properties are left out; copying Parent, for example, would place the clone
            ' inside the source's container.
            If TempString <> "Name" And TempString <> "DialogResult" And TempString <> "Parent" And TempString <> "TabIndex" And TempString <> "WindowTarget" Then
                TempObject = GetPropertyValue(TempSource, TempString, TempError)
                ' Properties that are missing or unreadable on the source are skipped.
                If Not (TempError) Then SetPropertyValue(TempTarget, TempString, TempObject)
            End If
        Next

        GetClone = TempTarget

    End Function
    Public Function GetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, Optional ByRef TempError As Boolean = False) As Object
        Dim TempValue As Object = Nothing
        Dim TempPropertyInfo As Reflection.PropertyInfo

        ' The flag starts True and is cleared only when a readable property is found, so a missing
        ' name returns Nothing with TempError True.
        TempError = True

        TempPropertyInfo = TempObject.GetType().GetProperty(TempPropertyName)

        If Not IsNothing(TempPropertyInfo) Then
            If TempPropertyInfo.CanRead Then
                TempValue = TempPropertyInfo.GetValue(TempObject, Nothing)
                TempError = False
            End If
        End If

        GetPropertyValue = TempValue

    End Function
    Public Function GetProperties(ByRef TempObject As Object) As List(Of String)
        GetProperties = New List(Of String)
        Dim TempPropertyInfo As Reflection.PropertyInfo
        ' Only public instance properties are listed.
        For Each TempPropertyInfo In TempObject.GetType().GetProperties
            If TempPropertyInfo.CanRead Then GetProperties.Add(TempPropertyInfo.Name)
        Next
    End Function
    Public Sub SetPropertyValue(ByRef TempObject As Object, ByVal TempPropertyName As String, ByRef TempValue As Object)
        Dim TempPropertyInfo As Reflection.PropertyInfo = TempObject.GetType().GetProperty(TempPropertyName)

        If Not IsNothing(TempPropertyInfo) Then
            If TempPropertyInfo.CanWrite Then
                ' A failing setter is logged and swallowed, so GetClone's loop carries on with the
                ' remaining properties.
                Try
                    TempPropertyInfo.SetValue(TempObject, TempValue, Nothing)
                Catch ex As Exception
                    Prg.ErrorManager.AddError("conStoreInput->SetPropertyValue: " & ex.Message)
                End Try
            End If
        End If
    End Sub
    Private Sub _bManagementGeneralAddressEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bManagementGeneralAddressEdit.Click
        RaiseEvent bManagementGeneralAddressEdit_Click(sender, e)
    End Sub
    Public Sub InitialiseManagementBusinessHoursGrid()
        Dim TempWeek As New List(Of String)

        ' WeekdayName uses the system's first day of week, so row one is that day.
        For n As Integer = 1 To 7
            TempWeek.Add(Prg.Language.Translate(WeekdayName(n)))
        Next

        General.GridFillColumn(gridBusinessHours, 0, TempWeek)
End Sub
End Class

' Wraps one basket entry, an arbitrary object plus its creator's name, and makes buttons for it: a
' template button is cloned, and clicking the clone raises the shared ButtonClicked event with
' this item as the third argument. Because the event is shared, one subscriber hears clicks from
' every item's buttons.
Imports System.Windows.Forms

<Serializable()> _
Public Class BasketItemClass
    Inherits StandardClassProceduresClass

    Public Shared Event ButtonClicked(sender As Object, e As System.EventArgs, ByRef TempBasketItem As Object)

    Public Property CreatorName As String
    Public Property Item As Object = Nothing

    Public Sub New()

        WorkUIDCount += 1
        WorkUID = WorkUIDCount

    End Sub

    Public Overrides Function ToString() As String

        Dim Temp As String = ""

        Return Temp

    End Function

    ''' <summary>
    ''' This item's click handler goes on the returned clone, not on TempButtonTemplate.
    ''' </summary>
    Function GetButtonWithData(ByVal TempButtonTemplate As Object) As Button

        Dim Temp As Button
        Temp = General.GetClone(TempButtonTemplate)
        AddHandler Temp.Click, AddressOf Button_Clicked

        Return Temp

    End Function

    Function GetText() As String

        Dim Temp As String = ""

        Return Temp

    End Function

    Private Sub Button_Clicked(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ButtonClicked(sender, e, Me)
    End Sub


End Class

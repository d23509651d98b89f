''' <summary>
''' Holds references to a parent, a BackButton and a previous control, and clicking bOK raises
''' CloseMe, passing itself and MyParent by reference to handlers.
''' </summary>
Public Class conListViewer
    Public MyParent As Object
    Public MyFlowButton As BackButton = Nothing
    Public MyOldControl As Control = Nothing

    Public Event CloseMe(ByRef TempControl As conListViewer, ByRef TempParent As Object)

#Region "Buttons"
    Private Sub bOK_Click(sender As Object, e As EventArgs) Handles bOK.Click
        RaiseEvent CloseMe(Me, MyParent)
    End Sub
#End Region
End Class

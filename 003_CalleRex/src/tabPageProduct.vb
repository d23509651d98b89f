Imports DBClasses
''' <summary>
''' The page of one product in conProductsProduct: its values.
''' </summary>
Public Class tabPageProduct
    Inherits UserControl
    Public CurrentProduct As ProductClass = Nothing
    Private TabPageParent As TabPage = Nothing
    Private WithEvents TabPageParentParent As tabControlWithCloseButtons = Nothing

    Public Sub New(ByRef TempTabPage As TabPage, ByRef TempTabControl As tabControlWithCloseButtons, ByRef TempProduct As ProductClass)
        TabPageParent = TempTabPage
        TabPageParentParent = TempTabControl
        CurrentProduct = TempProduct
        Controls.Add(New PropertyGrid With {.Dock = DockStyle.Fill, .SelectedObject = TempProduct, .ToolbarVisible = False, .Enabled = False})
    End Sub

    Private Sub Close(ByVal TempTabTag As String) Handles TabPageParentParent.RemovedTab
        If TempTabTag = TabPageParent.Tag Then Me.Dispose()
    End Sub
End Class

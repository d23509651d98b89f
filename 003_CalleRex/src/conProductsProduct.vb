' Shows products as tabs in tabControlProduct, one tab per product. Each tab's tag is the
' product's WorkUID string, which is how the tab is found again. ShowProduct looks for an existing
' tab and creates one through AddProductTab only when none is found. AddProductTab builds a
' tabPageProduct and passes it to UI.TabAddTabPage. Closing the last tab returns the UI to the
' Products Search section.
Imports DBClasses

Public Class conProductsProduct
    Private Initialised As Boolean = False
#Region "Public Properties"
    Private WithEvents UI As UIClass = Prg.UI
#End Region

#Region "Public Procedures"
    Public Sub Initialise()
        If Me.Initialised = False Then
            Me.Initialised = True

        End If
    End Sub

    Public Sub ShowProduct(ByRef TempProduct As ProductClass, Optional ByVal TempShowProductTab As Boolean = True)
        If TempShowProductTab = True Then
            ' When the tab is to be shown, the lookup goes through SelectTabByTag, and a new tab
            ' is built only when that returns Nothing.
            Dim myExistingTabPage As TabPage = General.SelectTabByTag(Me.tabControlProduct, TempProduct.WorkUID.ToString)
            If IsNothing(myExistingTabPage) Then
                Me.AddProductTab(TempProduct, TempShowProductTab)
                With CType(General.FindTabByTag(Me.tabControlProduct, TempProduct.WorkUID.ToString).Controls(0), tabPageProduct)
                End With
            End If
        Else
            ' Without showing, the lookup uses FindTabByTag. False is passed on, so a new tab is
            ' added but not selected.
            Dim myExistingTabPage As TabPage = General.FindTabByTag(Me.tabControlProduct, TempProduct.WorkUID.ToString)
            If IsNothing(myExistingTabPage) Then
                Me.AddProductTab(TempProduct, TempShowProductTab)
                With CType(General.FindTabByTag(Me.tabControlProduct, TempProduct.WorkUID.ToString).Controls(0), tabPageProduct)
                End With
            End If
        End If
    End Sub

    Private Sub AddProductTab(ByRef TempProduct As ProductClass, ByVal TempSelectTab As Boolean)
        Dim MyNewTabPage As New TabPage
        Dim MyTabPageProduct As tabPageProduct

        ' The local Cursor keeps the previous cursor so it can be restored after the tab page is
        ' built and added.
        Dim Cursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        MyTabPageProduct = Nothing
        'Create new tab Page
        MyTabPageProduct = New tabPageProduct(MyNewTabPage, Me.tabControlProduct, TempProduct)

        ' The first entry of Name becomes the tab text, and WorkUID becomes the tag that
        ' ShowProduct searches for.
        UI.TabAddTabPage(MyNewTabPage, TempProduct.Name(0), TempProduct.WorkUID.ToString, Me.tabControlProduct, TempProduct, MyTabPageProduct)
        Me.Cursor = Cursor

        If TempSelectTab = True Then
            Me.tabControlProduct.SelectTab(MyNewTabPage)
        End If
    End Sub
#End Region

#Region "Private Properties"

#End Region

#Region "Private Procedures"
    Private Sub LastTabClosed() Handles tabControlProduct.LastTabClosed
        Me.UI.UIShowSection("Products", "Search")
    End Sub

    Private Sub conProductsProduct_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Clears any tabs present at load, so the control starts empty before products are added.
        Me.tabControlProduct.TabPages.Clear()
        Me.tabControlProduct.ImageList = Me.TabProductsImages
    End Sub
#End Region

End Class

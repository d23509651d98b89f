''' <summary>
''' Hosts one tab per purchase in tabControl, with each tab tagged by the purchase ID so it can be
''' found again. ShowPurchase looks up a purchase's tab by that ID and calls AddTab only when none
''' exists, so repeat calls reuse the same tab. UI and DB are the shared Prg instances.
''' </summary>
Public Class conPurchasesTabs

    Private Initialised As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Public Sub Initialise()

        ' A second call returns early; the flag sets nothing else.
        If Initialised = True Then
            Exit Sub
        End If

        Initialised = True

    End Sub

    Public Sub ShowPurchase(ByRef TempObject As DBClasses.PurchaseClass, _
                            Optional ByVal TempShowTab As Boolean = True)

        Dim TempTabPage As TabPage
        Dim TempTabPagePurchase As tabPagePurchase

        ' A Nothing purchase is ignored.
        If IsNothing(TempObject) = True Then
            Exit Sub
        End If

        ' With TempShowTab True the lookup goes through SelectTabByTag, otherwise through
        ' FindTabByTag; in both branches a missing tab is built by AddTab and then looked up again
        ' by ID.
        If TempShowTab = True Then
            TempTabPage = General.SelectTabByTag(tabControl, TempObject.ID)
            If IsNothing(TempTabPage) = True Then
                AddTab(TempObject, TempShowTab)
                TempTabPage = General.FindTabByTag(tabControl, TempObject.ID)
                TempTabPagePurchase = TempTabPage.Controls(0)
            End If
        Else
            TempTabPage = General.FindTabByTag(tabControl, TempObject.ID)
            If IsNothing(TempTabPage) = True Then
                AddTab(TempObject, TempShowTab)
                TempTabPage = General.FindTabByTag(tabControl, TempObject.ID)
                TempTabPagePurchase = TempTabPage.Controls(0)
            End If
        End If

    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    Private Sub AddTab(ByRef TempObject As DBClasses.PurchaseClass, ByVal TempSelectTab As Boolean)

        Dim TempTab As TabPage = New TabPage
        Dim TempForm As tabPagePurchase = Nothing
        Dim TempCursor As Cursor

        TempCursor = Me.Cursor
        ' The previous cursor is kept and restored once the page is built.
        Me.Cursor = Cursors.WaitCursor
        TempForm = Nothing
        TempForm = New tabPagePurchase(TempTab, tabControl, TempObject)
        ' The caption joins ID and supplier name, so ID 42 with supplier X shows "42 X"; the ID
        ' also becomes the tag ShowPurchase searches on.
        UI.TabAddTabPage(TempTab, (TempObject.ID & " " & TempObject.SupplierName), TempObject.ID, tabControl, TempObject, TempForm)

        Me.Cursor = TempCursor

        If TempSelectTab = True Then
            tabControl.SelectTab(TempTab)
        End If

    End Sub

    Private Sub con_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clears any pages present at load so only purchase tabs appear.
        tabControl.TabPages.Clear()
        tabControl.ImageList = TabImages

    End Sub

End Class

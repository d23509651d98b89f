' Shows one tab per supplier in tabControl, looked up by the supplier's ID. ShowSupplier searches
' for a tab with that ID and calls AddSupplierTab only when none is found; AddSupplierTab builds a
' tabPageSupplier and passes it to the shared UI object to add. UI and DB come from Prg and are
' declared WithEvents, so their events reach this control's handlers. The Load handler empties
' tabControl before any supplier tab is added.
Imports DBClasses
Public Class conSuppliersTabs


    Private Initialised As Boolean = False

    Public Sub Initialise()
        ' Later calls return at once, so setup here runs once per instance.
        If Initialised Then Exit Sub
        Initialised = True
    End Sub

    ''' <summary>
    ''' A Nothing supplier is ignored. TempShowTab decides whether an existing tab is brought
    ''' forward and whether a new tab is selected.
    ''' </summary>
    Public Sub ShowSupplier(ByRef TempSupplier As SupplierClass, Optional ByVal TempShowTab As Boolean = True)
        '
        Dim Temp_TabPage As TabPage
        Dim Temp_Supplier_TabPage As tabPageSupplier
        '
        If Not IsNothing(TempSupplier) Then
            '
            If TempShowTab Then
                '
                ' Check return value.
                Temp_TabPage = General.SelectTabByTag(tabControl, TempSupplier.ID)
                '
                If IsNothing(Temp_TabPage) Then
                    ' Add Tab and Form
                    AddSupplierTab(TempSupplier, TempShowTab)
                    '
                    Temp_TabPage = General.FindTabByTag(tabControl, TempSupplier.ID)
                    '
                    Temp_Supplier_TabPage = Temp_TabPage.Controls(0)
                End If
            Else
                '
                Temp_TabPage = General.FindTabByTag(tabControl, TempSupplier.ID)
                '
                If IsNothing(Temp_TabPage) Then
                    ' Add Tab and Form
                    AddSupplierTab(TempSupplier, TempShowTab)
                    '
                    Temp_TabPage = General.FindTabByTag(tabControl, TempSupplier.ID)
                    '
                    Temp_Supplier_TabPage = Temp_TabPage.Controls(0)
                End If
            End If
        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
        '
    End Sub

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    Private Sub AddSupplierTab(ByRef TempSupplier As SupplierClass, ByVal TempSelectTab As Boolean)
        Dim Temp_TabPage = New TabPage
        Dim Cursor As Cursor
        Dim Temp_SupplierTabPage As tabPageSupplier
        ' The current cursor is saved and a wait cursor is shown while the page is built, then the
        ' saved cursor is restored.
        Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Temp_SupplierTabPage = Nothing
        Temp_SupplierTabPage = New tabPageSupplier(Temp_TabPage, tabControl, TempSupplier)
        UI.TabAddTabPage(Temp_TabPage, TempSupplier.Name, TempSupplier.ID, tabControl, TempSupplier, Temp_SupplierTabPage)
        Me.Cursor = Cursor
        If TempSelectTab = True Then tabControl.SelectTab(Temp_TabPage)
    End Sub

    ''' <summary>
    ''' Clearing removes any pages already present, so lookups by ID meet only supplier tabs.
    ''' </summary>
    Private Sub conInvoicessInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        tabControl.TabPages.Clear()

        tabControl.ImageList = TabImages
        '
    End Sub

End Class

''' <summary>
''' A user control that lets the user choose a tax year and open a "Totals" or "Difference" report
''' tab for that year. Initialise must run once before use: it clears the tab control, attaches the
''' tab images, applies access and edit mode, sets the current year to today's year and fills the
''' year combo from invoice data. The chosen year is kept in CurrentYear and shown in a label. Each
''' report button builds a tag from that year and either reselects the tab carrying that tag or adds
''' and selects a new one.
''' </summary>
Public Class conManagementReportsTaxes

    ''' <summary>
    ''' Makes repeated Initialise calls do nothing, so tabs and the year list are set up only once.
    ''' </summary>
    Private Initialized As Boolean = False

    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB

    ''' <summary>
    ''' Holds the selected year as text. It stays empty until Initialise or bSetYear sets it.
    ''' </summary>
    Dim CurrentYear = ""
    Public Sub Initialise()
        If Not Initialized Then
            Initialized = True

            tabControl.TabPages.Clear()
            tabControl.ImageList = TabImages

            SetAccessUI(Prg.CurrentSalesRep.Access)
            EditModeChanged(Prg.EditMode)

            ' The "0000" format pads the year to four digits, so year 987 would become "0987".
            SetCurrentDate(Format(Now.Year, "0000"))

            GetYears()
        End If
    End Sub


    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    Private Sub GetYears()
        Dim TempResults As New List(Of String)

        ' Asks for the years with the "[GetYears]" request and no argument, then reverses the list
        ' so the combo shows them in the opposite order.
        TempResults = Prg.DB.RequestInvoicesData("[GetYears]", "")
        TempResults = General.InverseList(TempResults)

        General.FillListBoxWithList(TempResults, comboYears, True)
    End Sub

    Private Sub SetCurrentDate(ByVal TempYear As String)

        ' The field and the label are updated together, so the shown year is always the year the
        ' report buttons use.
        CurrentYear = TempYear
        lCurrentDate.Text = CurrentYear
    End Sub

#Region "Child Tabs"
    Private Sub AddTabReportsTaxesYear(ByVal TempYear As String, ByVal TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim TempTabReportsTaxesYear As tabReportsTaxesYear

        ' Keeps the caller's cursor so it can be restored once the report control is built.
        Dim TempCurrentCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        TempTabReportsTaxesYear = Nothing
        TempTabReportsTaxesYear = New tabReportsTaxesYear(TempTabPage, tabControl, Nothing)
        TempTabReportsTaxesYear.CurrentYear = TempYear

        ' The visible caption is translated, but the tag stays in plain "Totals " plus year form.
        ' bGetTaxesReport_Click searches for exactly this tag.
        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Totals") & " " & TempYear, "Totals " & TempYear, tabControl, Nothing, TempTabReportsTaxesYear)

        Me.Cursor = TempCurrentCursor

        If TempSelectTab Then
            tabControl.SelectTab(TempTabPage)
        End If

        ' Split positions are loaded only after the control has been placed on its tab page.
        General.LoadControlSplitPositions(TempTabReportsTaxesYear)
    End Sub

    Private Sub AddTabReportsTaxesDifferenceYear(ByVal TempYear As String, ByVal TempSelectTab As Boolean)

        Dim TempTabPage As New TabPage
        Dim TempTabReportsTaxesDifference As tabReportsTaxesDifference

        Dim TempCurrentCursor As Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor

        TempTabReportsTaxesDifference = Nothing
        TempTabReportsTaxesDifference = New tabReportsTaxesDifference(TempTabPage, tabControl, Nothing)
        TempTabReportsTaxesDifference.CurrentYear = TempYear

        ' The tag "Difference " plus year must match the tag that bGetTaxesDifferenceReport_Click
        ' looks for.
        UI.TabAddTabPage(TempTabPage, Prg.Language.Translate("Difference") & " " & TempYear, "Difference " & TempYear, tabControl, Nothing, TempTabReportsTaxesDifference)

        Me.Cursor = TempCurrentCursor

        If TempSelectTab Then
            tabControl.SelectTab(TempTabPage)
        End If

        General.LoadControlSplitPositions(TempTabReportsTaxesDifference)
    End Sub
#End Region

    Private Sub conManagementReportsTaxes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        EditModeChanged(Prg.EditMode)
    End Sub

    Private Sub bSetYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSetYear.Click
        ' Choosing an item in the combo does not change the year by itself; it takes effect only
        ' when this button is clicked.
        SetCurrentDate(comboYears.SelectedItem)
    End Sub

    Private Sub bGetTaxesReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetTaxesReport.Click
        Dim TempTag As String = "Totals " + CurrentYear
        Dim TempTabReportsTaxesYear As tabReportsTaxesYear

        ' If a tab with this tag already exists it is selected and nothing new is built. A Nothing
        ' result means no such tab, so one is created and selected.
        Dim TempTabPage As TabPage = General.SelectTabByTag(tabControl, TempTag)
        If IsNothing(TempTabPage) Then
            AddTabReportsTaxesYear(CurrentYear, True)

            TempTabPage = General.FindTabByTag(tabControl, TempTag)
            TempTabReportsTaxesYear = TempTabPage.Controls(0)
        End If
    End Sub

    Private Sub bGetTaxesDifferenceReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetTaxesDifferenceReport.Click
        Dim TempTag As String = "Difference " + CurrentYear
        Dim TempTabReportsTaxesDifference As tabReportsTaxesDifference

        ' Same reuse rule as the totals report, but keyed on the "Difference " tag.
        Dim TempTabPage As TabPage = General.SelectTabByTag(tabControl, TempTag)
        If IsNothing(TempTabPage) Then
            AddTabReportsTaxesDifferenceYear(CurrentYear, True)

            TempTabPage = General.FindTabByTag(tabControl, TempTag)
            TempTabReportsTaxesDifference = TempTabPage.Controls(0)
        End If
    End Sub

End Class

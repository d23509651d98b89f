''' <summary>
''' A user control for finding persons. On load it builds a statement-builder control listing
''' searchable person fields, each with its own comparers, plus "and"/"or" linkers. The "get all"
''' button and the statement search button each send a SearchClass request for the "Persons"
''' collection to Prg.DB. Both requests carry this control and a delegate that wraps
''' GotSearchResultDelegate, the same method that handles UI.ShowPersonSearchResults, and that
''' method fills gridResults. Input in the builder is cleaned as it is typed and again when the
''' statement is finalised. Buttons in result rows add the person to the basket, open the person,
''' add it to an invoice or drop the row.
''' </summary>
Public Class conPeopleSearch

    ''' <summary>
    ''' Set to True by Initialise; repeated calls leave it True.
    ''' </summary>
    Private Initialized As Boolean = False
    ''' <summary>
    ''' Bound to the shared Prg objects when the control is constructed, so the Handles clauses
    ''' below receive their events; Prg.UI and Prg.DB must already exist by then.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    ''' <summary>
    ''' Stays Nothing until AddSearchStatementBuilder runs from the Load handler; the Handles
    ''' clauses on this field attach only once it is assigned.
    ''' </summary>
    Private WithEvents SearchStatementBuilder As StatementBuilderBP.conSB = Nothing
    Public Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Collection)
    ''' <summary>
    ''' The target takes Object while the delegate declares Collection, which VB allows by relaxed
    ''' delegate conversion; this instance is the result callback handed to Prg.DB.Search.
    ''' </summary>
    Private ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf GotSearchResultDelegate)

    Public Sub Initialise()
        If Initialized = False Then
            Initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Empty body, so access updates from DB have no effect on this control.
    ''' </summary>
    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess
    End Sub

    ''' <summary>
    ''' Empty body; the Load handler calls it with Prg.EditMode, which currently changes nothing.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged
    End Sub

    ''' <summary>
    ''' TempData must be indexable by the key "Data" and yield a collection with Count; for 250
    ''' results the label shows "250". The cursor is saved and restored around the fill, and hiding
    ''' the grid plus DoEvents lets the wait cursor and the hidden grid repaint before a possibly
    ''' long FillGrid.
    ''' </summary>
    Private Sub GotSearchResultDelegate(ByRef TempData As Object) Handles UI.ShowPersonSearchResults
        Dim TempCursor As Cursor
        lTotalItemsFound.Text = TempData("Data").Count
        TempCursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        gridResults.Visible = False
        Application.DoEvents()
        gridResults.FillGrid(TempData("Data"))
        gridResults.Visible = True
        Me.Cursor = TempCursor
    End Sub

    ''' <summary>
    ''' Forwards the grid's fill progress to the progress bar; a ProgressBar throws if Value falls
    ''' outside its Minimum..Maximum range.
    ''' </summary>
    Private Sub FillingGrid(ByVal TempPercent As Integer) Handles gridResults.FillingGrid
        progressFillGrid.Value = TempPercent
    End Sub

    'Statement Builder
    Private Sub AddSearchStatementBuilder()
        Dim TempStatementBuilder As New StatementBuilderBP.StatementBuilderBPClass
        Dim TempStatementItemDescriptions As List(Of StatementBuilderBP.StatementItemDescriptionClass)
        Dim TempSubItemDescriptions As New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        ' The builder object only hands out the control; the control is what is kept, docked and
        ' later added to Panel3.
        SearchStatementBuilder = TempStatementBuilder.GetNewControl()
        SearchStatementBuilder.Dock = DockStyle.Fill
        TempStatementItemDescriptions = New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        ' Each entry pairs a translated display text with the property path placed in the
        ' statement.
        AddSearchStatementText(TempStatementItemDescriptions, "Name", "NameForSearch")
        ' DefaultToEquals puts "=" ahead of "contains" for ID.
        AddSearchStatementText(TempStatementItemDescriptions, "ID", "ID", , True)
        AddSearchStatementText(TempStatementItemDescriptions, "Business Name", "BusinessForSearch")
        AddSearchStatementText(TempStatementItemDescriptions, "Title", "TitleForSearch")
        AddSearchStatementText(TempStatementItemDescriptions, "Notes", "NotesForSearch")
        'eMail
        TempSubItemDescriptions = New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "eMail address", .StatementValue = "Email"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Description", .StatementValue = "DescriptionForSearch"})
        ' Collection properties use the "[SubObject]" path with a sub-item list naming the
        ' properties inside each email entry; phones, addresses and web sites below follow the
        ' same pattern.
        AddSearchStatementText(TempStatementItemDescriptions, "eMail", "Emails.[SubObject]", TempSubItemDescriptions)
        'Phone
        TempSubItemDescriptions = New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Phone number", .StatementValue = "Phone"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Description", .StatementValue = "DescriptionForSearch"})
        AddSearchStatementText(TempStatementItemDescriptions, "Phone", "Phones.[SubObject]", TempSubItemDescriptions)
        'Address
        TempSubItemDescriptions = New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Name", .StatementValue = "NameForSearch"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Street", .StatementValue = "StreetForSearch"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "City", .StatementValue = "CityForSearch"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "State / Prov.", .StatementValue = "StateForSearch"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Country", .StatementValue = "CountryForSearch"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Postal code", .StatementValue = "PostalCode"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Description", .StatementValue = "DescriptionForSearch"})
        AddSearchStatementText(TempStatementItemDescriptions, "Address", "Addresses.[SubObject]", TempSubItemDescriptions)
        'WebSites
        TempSubItemDescriptions = New List(Of StatementBuilderBP.StatementItemDescriptionClass)
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Web address", .StatementValue = "Address"})
        TempSubItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = "Description", .StatementValue = "DescriptionForSearch"})
        AddSearchStatementText(TempStatementItemDescriptions, "Web site", "WebSites.[SubObject]", TempSubItemDescriptions)
        ' Only the amount gets numeric comparers; the other deposit properties are offered as
        ' text.
        AddSearchStatementNumber(TempStatementItemDescriptions, "Deposits (Amount)", "Deposits.Amount")
        AddSearchStatementText(TempStatementItemDescriptions, "Deposits (Emitted)", "Deposits.Emitted")
        AddSearchStatementText(TempStatementItemDescriptions, "Deposits (Used)", "Deposits.Used")
        AddSearchStatementText(TempStatementItemDescriptions, "Deposits (Note)", "Deposits.Note")
        'Login
        AddSearchStatementText(TempStatementItemDescriptions, "Login name", "LoginName")
        AddSearchStatementYesNo(TempStatementItemDescriptions, "Login activated", "LoginActivated")
        'Dates
        AddSearchStatementDate(TempStatementItemDescriptions, "Date created", "DateCreated")
        AddSearchStatementDate(TempStatementItemDescriptions, "Date modified", "DateModified")
        'Add Statement Items to Statement Builder
        SearchStatementBuilder.StatementItemDescriptions = TempStatementItemDescriptions
        ' The linker values " [AND] " and " [OR] " are the tokens written into the statement
        ' between conditions.
        SearchStatementBuilder.Linkers.Add(New StatementBuilderBP.StatementItemLinkerClass With {.Text = Prg.Language.Translate("and"), .Value = " [AND] "})
        SearchStatementBuilder.Linkers.Add(New StatementBuilderBP.StatementItemLinkerClass With {.Text = Prg.Language.Translate("or"), .Value = " [OR] "})
        ' The control is placed on Panel3 before Start is called.
        Panel3.Controls.Add(SearchStatementBuilder)
        SearchStatementBuilder.Start()
    End Sub

    ''' <summary>
    ''' Both branches create the same four comparers and differ only in order: "contains" (" == ")
    ''' comes first for ordinary text, while "=" (" = ") comes first when DefaultToEquals is set. "
    ''' != " is "excludes" and " &lt;&gt; " is "≠".
    ''' </summary>
    Private Sub AddSearchStatementText(ByRef TempStatementItemDescriptions As List(Of StatementBuilderBP.StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String, Optional ByRef TempSubItems As List(Of StatementBuilderBP.StatementItemDescriptionClass) = Nothing, Optional ByVal DefaultToEquals As Boolean = False)
        Dim TempComparers As New List(Of StatementBuilderBP.StatementItemComparerClass)
        If DefaultToEquals = True Then ' This is Id field or some other field that almost always is searched with =
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("excludes"), .StatementValue = " != "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        Else
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("excludes"), .StatementValue = " != "})
            TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        End If
        ' SubItems is set only when a list is passed; otherwise the description keeps its own
        ' default.
        If IsNothing(TempSubItems) Then
            TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers})
        Else
            TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .SubItems = TempSubItems})
        End If
    End Sub

    ''' <summary>
    ''' Numeric fields get =, &lt;, &gt; and ≠, but no "contains"; SubItems is handled as in
    ''' AddSearchStatementText.
    ''' </summary>
    Private Sub AddSearchStatementNumber(ByRef TempStatementItemDescriptions As List(Of StatementBuilderBP.StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String, Optional ByRef TempSubItems As List(Of StatementBuilderBP.StatementItemDescriptionClass) = Nothing)
        Dim TempComparers As New List(Of StatementBuilderBP.StatementItemComparerClass)
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "<", .StatementValue = " < "})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = ">", .StatementValue = " > "})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        If IsNothing(TempSubItems) Then
            TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers})
        Else
            TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .SubItems = TempSubItems})
        End If
    End Sub

    Private Sub AddSearchStatementYesNo(ByRef TempStatementItemDescriptions As List(Of StatementBuilderBP.StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String)
        Dim TempComparers As New List(Of StatementBuilderBP.StatementItemComparerClass)
        ' Each comparer carries the whole right-hand side (" = True" / " = False"), and the
        ' ioYesNo input type selects the builder's yes/no input.
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("= Yes"), .StatementValue = " = True"})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = Prg.Language.Translate("= No"), .StatementValue = " = False"})
        TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .InputObject = StatementBuilderBP.StatementItemDescriptionClass.eInputObjectType.ioYesNo})
    End Sub

    ''' <summary>
    ''' Dates offer =, &lt; and &gt;, with no ≠, and use the builder's ioDate input.
    ''' </summary>
    Private Sub AddSearchStatementDate(ByRef TempStatementItemDescriptions As List(Of StatementBuilderBP.StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String)
        Dim TempComparers As New List(Of StatementBuilderBP.StatementItemComparerClass)
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = "<", .StatementValue = " < "})
        TempComparers.Add(New StatementBuilderBP.StatementItemComparerClass With {.Text = ">", .StatementValue = " > "})
        TempStatementItemDescriptions.Add(New StatementBuilderBP.StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .InputObject = StatementBuilderBP.StatementItemDescriptionClass.eInputObjectType.ioDate})
    End Sub

    ''' <summary>
    ''' Called by the builder with the input TextBox as sender; TempMainText is compared with
    ''' statement values, not display texts.
    ''' </summary>
    Private Sub SearchFinalFilterHandler(ByRef sender As Object, ByVal TempMainText As String, ByVal TempSubText As String) Handles SearchStatementBuilder.FinalFilter
        Select Case TempMainText
            Case "NameForSearch", "BusinessForSearch", "TitleForSearch", "NotesForSearch"
                'Remove accented characters when searching in name, title, business, notes
                With CType(sender, TextBox)
                    ' Rewrites the TextBox contents in place, so the statement built from it
                    ' carries the text with accents removed; other fields keep the typed text.
                    .Text = General.RemoveAccentedCharacters(.Text)
                End With
        End Select
    End Sub

    Private Sub conPeopleSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run first so SearchStatementBuilder exists before either search button can use it.
        AddSearchStatementBuilder()
        Call EditModeChanged(Prg.EditMode)
        lTotalItemsFound.Text = "0"
    End Sub

    ''' <summary>
    ''' Requests the same property list as the statement search but with a filter that matches every
    ''' object.
    ''' </summary>
    Private Sub bGetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetAll.Click
        Dim TempSearch As New DBClasses.SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Street")
        TempSearch.PropertiesToGet.Add("ShippingAddress.City")
        TempSearch.PropertiesToGet.Add("ShippingAddress.State")
        TempSearch.PropertiesToGet.Add("ShippingAddress.Country")
        TempSearch.PropertiesToGet.Add("Phones.Phone")
        TempSearch.PropertiesToGet.Add("Emails.Email")
        TempSearch.PropertiesToGet.Add("DateCreated")
        TempSearch.PropertiesToGet.Add("DateModified")
        ' One new WorkUID is requested for this search; if none comes back, the click does
        ' nothing.
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.SearchFilters.Add(New DBClasses.SearchFilterGetAllObjects)
            ' The search runs under the business WorkUID against "Persons", and the results arrive
            ' through ObjDelegate_GotSearchResultDelegate.
            Prg.DB.Search(Prg.DB.Business.WorkUID, "Persons", TempSearch, Me, Me.ObjDelegate_GotSearchResultDelegate)
        End If
    End Sub

    Private Sub bSearchStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchStatement.Click
        Dim TempStatement As String = ""
        ' The builder is Nothing until Load has run, so the click is ignored before then.
        If IsNothing(SearchStatementBuilder) = False Then
            TempStatement = SearchStatementBuilder.GetStatement()
            Dim TempSearch As New DBClasses.SearchClass
            TempSearch.PropertiesToGet.Add("WorkUID")
            TempSearch.PropertiesToGet.Add("ID")
            TempSearch.PropertiesToGet.Add("Name")
            TempSearch.PropertiesToGet.Add("ShippingAddress.Street")
            TempSearch.PropertiesToGet.Add("ShippingAddress.City")
            TempSearch.PropertiesToGet.Add("ShippingAddress.State")
            TempSearch.PropertiesToGet.Add("ShippingAddress.Country")
            TempSearch.PropertiesToGet.Add("Phones.Phone")
            TempSearch.PropertiesToGet.Add("Emails.Email")
            TempSearch.PropertiesToGet.Add("DateCreated")
            TempSearch.PropertiesToGet.Add("DateModified")
            TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
            If Not IsNothing(TempSearch.WorkUID) Then
                ' The builder's statement text is passed unchanged inside a statement filter.
                Dim TempSearchFilterWithStatement As New DBClasses.SearchFilterWithStatementClass
                TempSearchFilterWithStatement.Statement = TempStatement
                TempSearch.SearchFilters.Add(TempSearchFilterWithStatement)
                Prg.DB.Search(Prg.DB.Business.WorkUID, "Persons", TempSearch, Me, Me.ObjDelegate_GotSearchResultDelegate)
            End If
        End If
    End Sub

    Private Sub SearchTextBoxEnterPressed() Handles SearchStatementBuilder.EnterKeyPressed
        ' Pressing Enter in a builder input runs the same path as clicking the statement search
        ' button.
        bSearchStatement.PerformClick()
    End Sub

    ''' <summary>
    ''' Cleans the input as it is typed for two fields, recognised by their translated display
    ''' names.
    ''' </summary>
    Private Sub SearchTextBoxChangedHandler(ByRef sender As TextBox, ByVal TempMainText As String, ByVal TempSubText As String) Handles SearchStatementBuilder.InputTextChanged
        Dim TempCleanText As String
        Dim TempCleanPointNumber As Integer
        Dim TempCursorPosition As Integer
        Dim TempCleanNumber As String
        Dim i As Integer
        With sender
            ' Keeps digits and only the first ".", counting dots seen so far; for "1.2.3a" the
            ' second dot and the "a" are dropped, giving "1.23".
            If TempMainText = Prg.Language.Translate("Price") Then
                TempCleanText = ""
                TempCleanPointNumber = 0
                For i = 0 To .Text.Length - 1
                    If .Text.Substring(i, 1) = "." Then
                        TempCleanPointNumber += 1
                    End If
                    If "0123456789.".Contains(.Text.Substring(i, 1)) Then
                        If .Text.Substring(i, 1) <> "." Then
                            TempCleanText &= .Text.Substring(i, 1)
                        ElseIf TempCleanPointNumber <= 1 Then
                            TempCleanText &= .Text.Substring(i, 1)
                        End If
                    End If
                Next
                If TempCleanText <> .Text Then
                    ' The text is rewritten only when something was removed, and the caret steps
                    ' back one place on the assumption that a single character was dropped: typing
                    ' "a" into "1|2" leaves "1a2" with the caret at 2, the cleaned "12" has length
                    ' 2, and the caret moves to 1.
                    TempCursorPosition = .SelectionStart
                    .Text = TempCleanText
                    If TempCursorPosition <= .Text.Length Then
                        .SelectionStart = TempCursorPosition - 1
                    Else
                        ' If the old caret position lies beyond the shortened text, as when "a" is
                        ' typed at the end of "12" (caret 3, length 2), the caret goes to the end.
                        .SelectionStart = .Text.Length
                    End If
                End If
            ElseIf TempMainText = Prg.Language.Translate("In stock qty") Then
                TempCleanNumber = ""
                For i = 0 To .Text.Length - 1
                    If "0123456789".Contains(.Text.Substring(i, 1)) Then
                        TempCleanNumber &= .Text.Substring(i, 1)
                    End If
                Next
                If TempCleanNumber <> .Text Then
                    TempCursorPosition = .SelectionStart
                    .Text = TempCleanNumber
                    If TempCursorPosition <= .Text.Length Then
                        .SelectionStart = TempCursorPosition - 1
                    Else
                        .SelectionStart = .Text.Length
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' TempColName identifies which button column was clicked in the row for TempWorkUID.
    ''' </summary>
    Private Sub GridResultsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colAddToBasket"
                ' The person is added only when its WorkUID string is not already in the basket,
                ' and the confirmation form is shown in both cases.
                If Prg.DB.Basket.Contains(TempWorkUID.ToString) = False Then
                    Prg.DB.AddItemToBasket(0, True, TempWorkUID)
                    Dim TempForm As New fAddedToBasket
                    TempForm.Show()
                Else
                    Dim TempForm As New fAddedToBasket
                    TempForm.Show()
                End If
            Case "colShow"
                UI.UIShowPerson(TempWorkUID, True)
            Case "colAddToInvoice"
                UI.UIAddPersonToInvoice(TempWorkUID)
            Case "colClose"
                ' Removes only the current row from the grid; nothing is sent to Prg.DB.
                gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select
    End Sub

End Class

' A product search control: the user composes a filter in a statement-builder control, sends it to
' the database layer, and sees the matching products in a grid. The builder is created and
' configured when the control loads. After that, the two search buttons and the Enter key send a
' SearchClass request to Prg.DB.Search, passing a delegate. Results come back through
' GotSearchResultDelegate, which also handles UI.ShowProductSearchResults, and it refills the
' grid. Grid row buttons then open products, add them to the basket or an invoice, or drop rows,
' and the visible ID, Name and Price columns can be exported to a CSV file.
Imports StatementBuilderBP
Imports DBClasses
Public Class conProductsSearch

    ''' <summary>
    ''' Checked and set only by Initialise, so the body of Initialise runs at most once per
    ''' instance.
    ''' </summary>
    Private Initialized As Boolean = False
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to the shared UI and DB objects, which are
    ''' read from Prg when the control is constructed.
    ''' </summary>
    Private WithEvents UI As UIClass = Prg.UI
    Private WithEvents DB As DBClass = Prg.DB
    ''' <summary>
    ''' Stays Nothing until AddSearchStatementBuilder runs during Load. Because it is WithEvents,
    ''' that assignment attaches the FinalFilter, EnterKeyPressed and InputTextChanged handlers.
    ''' bSearchStatement_Click checks it for Nothing before use.
    ''' </summary>
    Private WithEvents SearchStatementBuilder As conSB = Nothing

    ''' <summary>
    ''' Both search buttons pass this delegate to Prg.DB.Search, so their results land in
    ''' GotSearchResultDelegate, the same method that handles UI.ShowProductSearchResults.
    ''' </summary>
    Private ObjDelegate_GotSearchResultDelegate As New Delegate_GotSearchResultDelegate(AddressOf Me.GotSearchResultDelegate)

    Public Sub Initialise()
        If Not Initialized Then

            Initialized = True

        End If
    End Sub

    Private Sub SetAccessUI(ByRef TempAccess As List(Of String)) Handles DB.UpdateAccess

    End Sub

    ''' <summary>
    ''' Called directly from Load with Prg.EditMode, as well as being raised by UI.
    ''' </summary>
    Private Sub EditModeChanged(ByVal TempEnabled As Boolean) Handles UI.EditModeChanged

    End Sub

    ''' <summary>
    ''' TempData is read as an indexed object whose "Data" entry has a Count. The count label is
    ''' updated first, then the grid is hidden behind a wait cursor while it fills, and the caller's
    ''' cursor is restored at the end.
    ''' </summary>
    Private Sub GotSearchResultDelegate(ByRef TempData As Object) Handles UI.ShowProductSearchResults
        lTotalItemsFound.Text = TempData("Data").Count
        Dim TempCursor As Cursor = Me.Cursor
        Cursor = Cursors.WaitCursor
        gridResults.Visible = False
        ' Processes pending window messages so the hidden grid and wait cursor are painted before
        ' the fill, which may be long, starts.
        Application.DoEvents()
        gridResults.FillGrid(TempData("Data"), "", True)
        gridResults.Visible = True
        Me.Cursor = TempCursor
    End Sub

    ''' <summary>
    ''' Receives the percentage that gridResults reports while FillGrid runs.
    ''' </summary>
    Private Sub FillingGrid(ByVal TempPercent As Integer) Handles gridResults.FillingGrid
        progressFillGrid.Value = TempPercent
    End Sub

    ''' <summary>
    ''' Order matters: the description list is fully built, then assigned to the builder, then the
    ''' linkers are added, then the control is docked into Panel3, and only then is Start called.
    ''' </summary>
    Private Sub AddSearchStatementBuilder()

        Dim TempStatement As New StatementBuilderBPClass
        Dim TempSubItems As New List(Of StatementItemDescriptionClass)
        SearchStatementBuilder = TempStatement.GetNewControl
        SearchStatementBuilder.Dock = DockStyle.Fill
        Dim TempStatementItemDescriptions As New List(Of StatementItemDescriptionClass)
        AddSearchStatementText(TempStatementItemDescriptions, "Name", "NameForSearch")
        ' The empty argument skips the sub-items. True makes "=" the first comparer for this
        ' field, instead of "contains".
        AddSearchStatementText(TempStatementItemDescriptions, "ID", "ID", , True)
        AddSearchStatementText(TempStatementItemDescriptions, "Scan Codes", "ScanCodesAll", , True)
        AddSearchStatementNumber(TempStatementItemDescriptions, "Price", "Price.Price")
        AddSearchStatementYesNo(TempStatementItemDescriptions, "Weight based price", "Price.UseWeightBasedPrice")
        AddSearchStatementNumber(TempStatementItemDescriptions, "Discounted Price", "Price.FinalPrice")
        AddSearchStatementNumber(TempStatementItemDescriptions, "In stock qty", "TotalInStock")
        AddSearchStatementText(TempStatementItemDescriptions, "Supplier code", "SupplierCodes.Code", , True)
        AddSearchStatementText(TempStatementItemDescriptions, "Description", "DescriptionForSearch")
        AddSearchStatementText(TempStatementItemDescriptions, "Notes", "NotesForSearch")
        AddSearchStatementText(TempStatementItemDescriptions, "Invoice notes", "InvoiceNotesForSearch")
        ' A fresh list is made for each group because the helper translates the sub-item texts in
        ' place and stores the list itself as SubItems.
        TempSubItems = New List(Of StatementItemDescriptionClass)
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Length", .StatementValue = "Length"})
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Width", .StatementValue = "Width"})
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Height", .StatementValue = "Height"})
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Weight", .StatementValue = "Weight"})
        ' The value path keeps the [SubObject] marker, and each sub-item pairs a label such as
        ' Length with its own StatementValue.
        AddSearchStatementNumber(TempStatementItemDescriptions, "Dimensions", "Dimensions.[SubObject]", TempSubItems)
        TempSubItems = New List(Of StatementItemDescriptionClass)
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Name", .StatementValue = "NameForSearch"})
        TempSubItems.Add(New StatementItemDescriptionClass With {.Text = "Scan code", .StatementValue = "ScanCode"})
        AddSearchStatementText(TempStatementItemDescriptions, "Location", "Locations.[SubObject]", TempSubItems)
        AddSearchStatementNumber(TempStatementItemDescriptions, "Sold qty", "SoldQuantity")
        AddSearchStatementNumber(TempStatementItemDescriptions, "Sold amount", "SoldAmount")
        AddSearchStatementNumber(TempStatementItemDescriptions, "Sold profit", "SoldProfit")
        AddSearchStatementYesNo(TempStatementItemDescriptions, "Show on web site", "ShowOnWebSite")
        AddSearchStatementYesNo(TempStatementItemDescriptions, "Sold only in store", "SoldOnlyInStore")
        AddSearchStatementDate(TempStatementItemDescriptions, "Date created", "DateCreated")
        AddSearchStatementDate(TempStatementItemDescriptions, "Date modified", "DateModified")

        Dim TempPropertyDefinitionsItems As New List(Of PropertyDefinitionClass)
        ' Replaces the empty list with the business's stored property definitions, which are
        ' looked up by the business WorkUID.
        TempPropertyDefinitionsItems = Prg.DB.GetPropertyValue("Business", Prg.DB.Business.WorkUID, "PropertyDefinitions")

        Dim TempPropertyValuesYesNo As New List(Of String)
        Dim TempPropertyValuesNumber As New List(Of String)
        ' Takes the first entry of each definition's Name collection. A definition whose Name
        ' collection is empty would throw at this point.
        For Each item In TempPropertyDefinitionsItems
            TempPropertyValuesYesNo.Add(item.Name.Item(0))
        Next
        ' Only TempPropertyValuesYesNo is filled, so it is the list that feeds the Property Value
        ' sub-items below.
        General.SortListOfString(TempPropertyValuesYesNo)
        General.SortListOfString(TempPropertyValuesNumber)
        TempSubItems = New List(Of StatementItemDescriptionClass)
        For Each item In TempPropertyValuesYesNo
            TempSubItems.Add(New StatementItemDescriptionClass With {.Text = item, .StatementValue = item})
        Next
        ' The doubled quotes are VB escaping, so the path holds literal quotes around the chosen
        ' property name. Each sub-item's text and value start out equal, and the helper then
        ' translates the text.
        AddSearchStatementText(TempStatementItemDescriptions, "Property Value", "PropertyValues(Name=""[SubObject]"").Value", TempSubItems)

        SearchStatementBuilder.StatementItemDescriptions = TempStatementItemDescriptions
        ' Each linker pairs a translated label with the token carried in Value.
        SearchStatementBuilder.Linkers.Add(New StatementItemLinkerClass With {.Text = Prg.Language.Translate("and"), .Value = " [AND] "})
        SearchStatementBuilder.Linkers.Add(New StatementItemLinkerClass With {.Text = Prg.Language.Translate("or"), .Value = " [OR] "})
        ' Appends to the same list instance that was assigned to StatementItemDescriptions above.
        AddSearchStatementSimpleText(TempStatementItemDescriptions, "Property name", "PropertyValues.NameForSearch")
        Panel3.Controls.Add(SearchStatementBuilder)
        SearchStatementBuilder.Start()
    End Sub

    ''' <summary>
    ''' Text fields get four comparers, with statement values " = " (equals), " == " (contains), "
    ''' != " (excludes) and " &lt;&gt; " (not equal). DefaultToEquals only swaps which of the first
    ''' two comes first. Any sub-item texts are translated in place before the list is stored.
    ''' </summary>
    Private Sub AddSearchStatementText(ByRef TempStatementItemDescriptions As List(Of StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String, Optional ByRef TempSubItems As List(Of StatementItemDescriptionClass) = Nothing, Optional ByVal DefaultToEquals As Boolean = False)
        Dim TempComparers As New List(Of StatementItemComparerClass)

        If DefaultToEquals Then
            TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("excludes"), .StatementValue = " != "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        Else
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("excludes"), .StatementValue = " != "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        End If


        ' Without sub-items, the description is added with no SubItems set.
        If IsNothing(TempSubItems) Then
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers})
        Else
            For Each NewSubitem In TempSubItems
                NewSubitem.Text = Prg.Language.Translate(NewSubitem.Text)
            Next
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .SubItems = TempSubItems})
        End If

    End Sub

    ''' <summary>
    ''' Same shape as AddSearchStatementText, but it offers only the equals and contains comparers.
    ''' </summary>
    Private Sub AddSearchStatementSimpleText(ByRef TempStatementItemDescriptions As List(Of StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String, Optional ByRef TempSubItems As List(Of StatementItemDescriptionClass) = Nothing, Optional ByVal DefaultToEquals As Boolean = False)
        Dim TempComparers As New List(Of StatementItemComparerClass)
        If DefaultToEquals Then
            TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
        Else
            TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("contains"), .StatementValue = " == "})
            TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
        End If
        If IsNothing(TempSubItems) Then
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers})
        Else
            For Each NewSubitem In TempSubItems
                NewSubitem.Text = Prg.Language.Translate(NewSubitem.Text)
            Next
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .SubItems = TempSubItems})
        End If
    End Sub

    ''' <summary>
    ''' Numeric fields always get =, &lt;, &gt; and ≠. There is no DefaultToEquals option, so "="
    ''' always comes first.
    ''' </summary>
    Private Sub AddSearchStatementNumber(ByRef TempStatementItemDescriptions As List(Of StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String, Optional ByRef TempSubItems As List(Of StatementItemDescriptionClass) = Nothing)
        Dim TempComparers As New List(Of StatementItemComparerClass)
        TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
        TempComparers.Add(New StatementItemComparerClass With {.Text = "<", .StatementValue = " < "})
        TempComparers.Add(New StatementItemComparerClass With {.Text = ">", .StatementValue = " > "})
        TempComparers.Add(New StatementItemComparerClass With {.Text = "≠", .StatementValue = " <> "})
        If IsNothing(TempSubItems) Then
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers})
        Else
            For Each NewSubitem In TempSubItems
                NewSubitem.Text = Prg.Language.Translate(NewSubitem.Text)
            Next
            TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .SubItems = TempSubItems})
        End If
    End Sub

    ''' <summary>
    ''' Each comparer's statement value carries the whole condition (" = True" or " = False"), and
    ''' InputObject is set to YesNo.
    ''' </summary>
    Private Sub AddSearchStatementYesNo(ByRef TempStatementItemDescriptions As List(Of StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String)
        Dim TempComparers As New List(Of StatementItemComparerClass)
        TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("= Yes"), .StatementValue = " = True"})
        TempComparers.Add(New StatementItemComparerClass With {.Text = Prg.Language.Translate("= No"), .StatementValue = " = False"})
        TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .InputObject = StatementBuilderBP.StatementItemDescriptionClass.eInputObjectType.YesNo})
    End Sub

    ''' <summary>
    ''' Dates get =, &lt; and &gt; only, with InputObject set to Date.
    ''' </summary>
    Private Sub AddSearchStatementDate(ByRef TempStatementItemDescriptions As List(Of StatementItemDescriptionClass), ByVal TempText As String, ByVal TempValue As String)
        Dim TempComparers As New List(Of StatementItemComparerClass)
        TempComparers.Add(New StatementItemComparerClass With {.Text = "=", .StatementValue = " = "})
        TempComparers.Add(New StatementItemComparerClass With {.Text = "<", .StatementValue = " < "})
        TempComparers.Add(New StatementItemComparerClass With {.Text = ">", .StatementValue = " > "})
        TempStatementItemDescriptions.Add(New StatementItemDescriptionClass With {.Text = Prg.Language.Translate(TempText), .StatementValue = TempValue, .Comparers = TempComparers, .InputObject = StatementBuilderBP.StatementItemDescriptionClass.eInputObjectType.[Date]})
    End Sub


    ''' <summary>
    ''' Strips accented characters from the sender's text only for the listed search paths; other
    ''' paths keep their text unchanged. The sender is cast to TextBox, so a sender of any other
    ''' type would fail the cast.
    ''' </summary>
    Private Sub SearchFinalFilterHandler(ByRef sender As Object, ByVal TempMainText As String, ByVal TempSubText As String) Handles SearchStatementBuilder.FinalFilter
        Select Case TempMainText
            Case "NameForSearch", "Locations.NameForSearch", "DescriptionForSearch", "NotesForSearch"
                Dim TempSender As TextBox = sender
                TempSender.Text = ModGeneral.General.RemoveAccentedCharacters(TempSender.Text)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the search builder first, then applies the current edit mode, then resets the result
    ''' count to zero.
    ''' </summary>
    Private Sub conProductsSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddSearchStatementBuilder()

        EditModeChanged(Prg.EditMode)
        lTotalItemsFound.Text = "0"
    End Sub

    ''' <summary>
    ''' Requests every product with a fixed set of properties. The same set is used by
    ''' bSearchStatement_Click, so the grid columns match whichever button ran the search.
    ''' </summary>
    Private Sub bGetAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetAll.Click
        Dim TempSearch As New SearchClass
        TempSearch.PropertiesToGet.Add("WorkUID")
        TempSearch.PropertiesToGet.Add("Name")
        TempSearch.PropertiesToGet.Add("ID")
        TempSearch.PropertiesToGet.Add("Price.Price")
        TempSearch.PropertiesToGet.Add("TotalInStock")
        TempSearch.PropertiesToGet.Add("DateCreated")
        TempSearch.PropertiesToGet.Add("DateModified")
        ' Reserves one WorkUID for this search. When Nothing comes back, no search is sent.
        TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
        If Not IsNothing(TempSearch.WorkUID) Then
            TempSearch.SearchFilters.Add(New SearchFilterGetAllObjects)
            Prg.DB.Search(Prg.DB.Business.WorkUID, "Products", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)
        End If
    End Sub

    ''' <summary>
    ''' Row limits: with more than 20 rows, only a message is shown; with 11 to 20 rows, the user
    ''' must confirm; with 10 or fewer, rows open directly. For example, 15 rows asks first, while
    ''' 25 rows opens nothing.
    ''' </summary>
    Private Sub bShowAllResults_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles bShowAllResults.Click
        Dim TempContinue As Boolean = True
        If gridResults.RowCount > 20 Then
            MsgBox(Prg.Language.Translate("The limit is 20 items, please reduce the number of items."))
            TempContinue = False
        End If
        ' And evaluates both operands, but TempContinue is already False when the 20-row limit was
        ' hit, so no second prompt appears.
        If gridResults.RowCount > 10 And TempContinue Then
            If MsgBox(Prg.Language.Translate("Warning, showing all the items can take a long time, do you wish to show them?"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                TempContinue = False
            End If
        End If
        If TempContinue Then
            For TempCount As Integer = 0 To gridResults.RowCount - 1
                ' Column 0 of each row holds the product WorkUID, and each product is opened
                ' through UI.UIShowProduct.
                Dim TempWorkUID As Long = gridResults.Item(0, TempCount).Value
                UI.UIShowProduct(TempWorkUID, True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Exports the grid's colID, Name and colPrice columns as comma-joined lines in an ANSI file.
    ''' </summary>
    Private Sub bSaveResultsAsCommaDelimited_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles bSaveResultsAsCommaDelimited.Click

        Dim TempSaveFileDialog As New SaveFileDialog
        TempSaveFileDialog.AddExtension = True
        TempSaveFileDialog.CheckFileExists = False
        TempSaveFileDialog.CheckPathExists = True
        TempSaveFileDialog.DefaultExt = "csv"
        TempSaveFileDialog.Filter = "(*.csv)|*.csv"
        TempSaveFileDialog.OverwritePrompt = True
        TempSaveFileDialog.Title = Prg.Language.Translate("Export to comma delimited file")
        TempSaveFileDialog.ShowDialog()

        ' A new SaveFileDialog starts with an empty FileName, which stays empty when the user
        ' cancels, so a cancel writes nothing.
        If TempSaveFileDialog.FileName <> "" Then
            Dim TempData As List(Of List(Of String)) = gridResults.GetData(New String() {"colID", "Name", "colPrice"})
            Dim TempList As New List(Of String)
            ' Fields are joined with a comma.
            TempList = General.ConvertToDelimited(TempData, ",")
            General.SaveListToANSIFile(TempSaveFileDialog.FileName, TempList, "")
        End If

    End Sub

    ''' <summary>
    ''' Wraps the builder's GetStatement text in a SearchFilterWithStatementClass and otherwise
    ''' builds the same request as bGetAll_Click.
    ''' </summary>
    Private Sub bSearchStatement_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles bSearchStatement.Click
        If Not IsNothing(SearchStatementBuilder) Then
            Dim TempStatement As String = ""
            TempStatement = SearchStatementBuilder.GetStatement()
            Dim TempSearch As New SearchClass
            TempSearch.PropertiesToGet.Add("WorkUID")
            TempSearch.PropertiesToGet.Add("Name")
            TempSearch.PropertiesToGet.Add("ID")
            TempSearch.PropertiesToGet.Add("Price.Price")
            TempSearch.PropertiesToGet.Add("TotalInStock")
            TempSearch.PropertiesToGet.Add("DateCreated")
            TempSearch.PropertiesToGet.Add("DateModified")
            TempSearch.WorkUID = Prg.DB.RequestNewWorkUIDs(1)
            If Not IsNothing(TempSearch.WorkUID) Then
                Dim TempFilter As New SearchFilterWithStatementClass
                TempFilter.Statement = TempStatement
                TempSearch.SearchFilters.Add(TempFilter)
                Prg.DB.Search(Prg.DB.Business.WorkUID, "Products", TempSearch, Me, ObjDelegate_GotSearchResultDelegate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Type of ObjDelegate_GotSearchResultDelegate. Its signature must match the target method for
    ''' the delegate to be created.
    ''' </summary>
    Public Delegate Sub Delegate_GotSearchResultDelegate(ByRef TempData As Collection)

    ''' <summary>
    ''' Enter inside the builder runs the same path as clicking the search button.
    ''' </summary>
    Private Sub SearchTextBoxEnterPressed() Handles SearchStatementBuilder.EnterKeyPressed
        bSearchStatement.PerformClick()
    End Sub

    ''' <summary>
    ''' Filters typed input by field. The main text is compared against translated labels, so these
    ''' cases depend on matching the translated "Price" and "In stock qty" texts.
    ''' </summary>
    Private Sub SearchTextBoxChangedHandler(ByRef sender As TextBox, ByVal TempMainText As String, ByVal TempSubText As String) Handles SearchStatementBuilder.InputTextChanged
        Dim TempSender As TextBox = sender
        Select Case TempMainText
            Case Prg.Language.Translate("Price")
                Dim TempText As String = ""
                Dim TempDotsCount As Integer = 0
                ' TempDotsCount counts every dot seen so far, so only the first dot is kept. For
                ' example, "1.2.3a" becomes "1.23".
                For TempCount As Integer = 0 To TempSender.Text.Length - 1
                    If TempSender.Text.Substring(TempCount, 1) = "." Then
                        TempDotsCount = TempDotsCount + 1
                    End If
                    If "0123456789.".Contains(TempSender.Text.Substring(TempCount, 1)) Then
                        If TempSender.Text.Substring(TempCount, 1) <> "." Then
                            TempText = TempText & TempSender.Text.Substring(TempCount, 1)
                        ElseIf TempDotsCount <= 1 Then
                            TempText = TempText & TempSender.Text.Substring(TempCount, 1)
                        End If
                    End If
                Next
                ' The text is replaced only when a character was removed. The caret then moves one
                ' place left of where it was. For example, typing x so that "12x" has the caret at
                ' 3 yields "12" with the caret at 2.
                If TempText <> TempSender.Text Then
                    Dim TempPosition As Integer = TempSender.SelectionStart
                    TempSender.Text = TempText
                    If TempPosition <= TempSender.Text.Length Then
                        TempSender.SelectionStart = TempPosition - 1
                    Else
                        TempSender.SelectionStart = TempSender.Text.Length
                    End If
                End If
            ' Quantity input keeps digits only, so "12a" becomes "12".
            Case Prg.Language.Translate("In stock qty")
                Dim TempText As String = ""
                For TempCount As Integer = 0 To TempSender.Text.Length - 1
                    If "0123456789".Contains(TempSender.Text.Substring(TempCount, 1)) Then
                        TempText = TempText & TempSender.Text.Substring(TempCount, 1)
                    End If
                Next
                ' Same caret handling as the Price case: one place left of the old position, or
                ' the end of the text if the old position lies past it.
                If TempText <> TempSender.Text Then
                    Dim TempPosition As Integer = TempSender.SelectionStart
                    TempSender.Text = TempText
                    If TempPosition <= TempSender.Text.Length Then
                        TempSender.SelectionStart = TempPosition - 1
                    Else
                        TempSender.SelectionStart = TempSender.Text.Length
                    End If
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Dispatches on the grid button column that was clicked, with the row's product WorkUID.
    ''' </summary>
    Private Sub GridResultsButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridResults.ButtonClicked
        Select Case TempColName
            Case "colShow"
                UI.UIShowProduct(TempWorkUID, True)
            Case "colAddToBasket"
                ' The basket is checked by the WorkUID as a string, and an item is added only when
                ' it is absent. The added-to-basket form opens in both cases.
                If Not Prg.DB.Basket.Contains(TempWorkUID.ToString) Then
                    Prg.DB.AddItemToBasket(0, True, TempWorkUID)
                    Dim TempAddedToBasket As New fAddedToBasket
                    TempAddedToBasket.Show()
                Else
                    Dim TempAddedToBasket As New fAddedToBasket
                    TempAddedToBasket.Show()
                End If
            Case "colAddToInvoice"
                UI.UIAddProductToInvoice(TempWorkUID)
            Case "colClose"
                ' Removes the grid's current row, which is the selected row rather than one looked
                ' up by WorkUID.
                gridResults.Rows.Remove(gridResults.CurrentRow)
        End Select
    End Sub

End Class

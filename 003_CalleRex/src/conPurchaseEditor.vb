Imports DBClasses
Public Class conPurchaseEditor

#Region " Inherited  "
    ''' <summary>
    ''' Raised with the item's WorkUID when the edit is dropped; the item's fields are left
    ''' unchanged.
    ''' </summary>
    Public Shadows Event EditCanceled(ByVal TempWorkUID As Object)
    Public Shadows Event EditOK(ByVal TempWorkUID As Long, ByVal TempList As Object)
#End Region

#Region " Variables and Constants "
    Dim ItemToEdit As PurchaseClass 'Holds the purchase we are editing

#End Region

#Region " Form  "
    ''' <summary>
    ''' The item is kept by reference and used on Load and OK, so a purchase must be passed in.
    ''' </summary>
    Public Sub New(Optional ByRef TempItemToEdit As PurchaseClass = Nothing, Optional ByVal TempGroupType As String = "")
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Prg.SetCulture()

        'Save a reference to the passed values
        ItemToEdit = TempItemToEdit

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load the supplier list before the supplier name is set below, so the name can match an
        ' entry in the drop-down list.
        comboSuppliers.SetObjectToMonitor(Prg.DB.Business.WorkUID, "Suppliers", "Name")

        'Enter the passed details
        With ItemToEdit
            ' Fills the boxes whose Tag names a property, then the amount boxes are overwritten
            ' below with formatted text, so this call must come first.
            General.FillTextControlsWithDataByTag(Me, ItemToEdit)

            ' Shows two decimals with thousands separators, for example 1234.5 becomes "1,234.50".
            tAmount.Text = Format(.Amount, "###,##0.00")
            tShippingHandling.Text = Format(.ShippingHandling, "###,##0.00")
            tOtherFees.Text = Format(.OtherFees, "###,##0.00")
            dateTimeInvoice.Value = .InvoiceDate
            comboSuppliers.Text = .SupplierName
            gridTaxes.FillGrid(.Taxes, "", False)
        End With

    End Sub

#End Region

#Region " Taxes "
    Private Sub bAddTaxName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddTaxName.Click
        'Adds a new row to the tax grid
        gridTaxes.RowCount += 1
        ' Only the new last row needs its buttons and tooltips set up.
        gridTaxes.PrepareGrid(gridTaxes.RowCount - 1, Prg.GridButtonImagesCollection, Prg.GridToolTipTexts)
    End Sub
#End Region

#Region "Buttons "
    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        'Compares the original records with the ones created by the user, then returns the item to be saved

        With ItemToEdit
            If .InvoiceNumber <> tInvoiceNumber.Text Then
                .InvoiceNumber = tInvoiceNumber.Text
            End If

            If .Category <> tCategory.Text Then
                .Category = tCategory.Text
            End If

            If .InvoiceDate <> dateTimeInvoice.Value Then
                .InvoiceDate = dateTimeInvoice.Value
            End If

            If .Amount <> Val(tAmount.Text) Then
                .Amount = Val(tAmount.Text)
            End If

            If .ShippingHandling <> Val(tShippingHandling.Text) Then
                .ShippingHandling = Val(tShippingHandling.Text)
            End If

            If .OtherFees <> Val(tOtherFees.Text) Then
                .OtherFees = Val(tOtherFees.Text)
            End If

            If .Notes <> tInvoiceNotes.Text Then
                .Notes = tInvoiceNotes.Text
            End If

            Dim TempInt, TempIntDesc, TempIntAmount As Integer
            Dim TempString As String

            If .SupplierName <> comboSuppliers.Text Then

                ' Supplier ID and name are only replaced when the shown name differs from the
                ' stored one.
                Dim TempSupp As SupplierClass = comboSuppliers.SelectedItemObject
                .SupplierID = TempSupp.ID
                .SupplierName = TempSupp.Name
            End If

            'TAXES
            'Create an original list
            Dim TempTaxStr As String
            Dim TempTaxList As New List(Of String)
            Dim NewList As New List(Of String) 'Holding the new data

            'Process the original taxes list
            Dim TempSub1 As List(Of String)

            For Each T In .Taxes
                TempSub1 = New List(Of String)

                TempSub1.Add(T.Description)
                TempSub1.Add(T.Amount.ToString)
                TempTaxList.Add(General.EncodeMessage(TempSub1))
            Next
            TempTaxStr = General.EncodeMessage(TempTaxList)


            TempInt = -1
            TempIntDesc = -1
            TempIntAmount = -1
            TempIntDesc = gridTaxes.FindColumnByName("Description")
            TempIntAmount = gridTaxes.FindColumnByName("Amount")
            Dim TempCell1, TempCell2 As String
            Dim TempCol As List(Of String)

            For TempInt = 0 To gridTaxes.RowCount - 1
                TempCell1 = "" : TempCell2 = ""
                TempCell1 = gridTaxes.Item(TempIntDesc, TempInt).Value
                TempCell2 = gridTaxes.Item(TempIntAmount, TempInt).Value

                TempCol = New List(Of String)
                TempCol.Add(TempCell1)
                TempCol.Add(TempCell2)

                NewList.Add(General.EncodeMessage(TempCol))
            Next
            TempString = General.EncodeMessage(NewList)

            ' Both tax lists are encoded the same way, so any change in a description, an amount
            ' or the row order rebuilds the whole list. An unchanged grid leaves the original tax
            ' objects in place.
            If TempString <> TempTaxStr Then 'Only proceed if the taxes have changed
                ' The old lines are dropped and one new line is added per grid row, so removed
                ' rows disappear and added rows are appended.
                .Taxes.Clear()
                For TempInt = 0 To gridTaxes.RowCount - 1
                    Dim TheTax As New InvoiceTaxItemClass
                    TheTax.Description = gridTaxes.Item(TempIntDesc, TempInt).Value
                    Dim NewValue As New Decimal
                    ' A blank amount cell becomes zero.
                    NewValue = Val(gridTaxes.Item(TempIntAmount, TempInt).Value)
                    TheTax.Amount = NewValue

                    'Store in line object
                    .Taxes.Add(TheTax)
                Next

            End If

            ' The caller gets the same purchase object, already changed in place.
            RaiseEvent EditOK(.WorkUID, ItemToEdit)

        End With
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        'User decided to cancel the changes
        RaiseEvent EditCanceled(ItemToEdit.WorkUID)
    End Sub
#End Region

#Region " Copy Paste "

    Private Sub bCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCopy.Click
        'Add the basic info to the collection

        Dim x As New Collection
        x.Add(tInvoiceNumber.Text, "InvoiceNumber")

        'Set clipboard data
        Prg.MyClipboard.SetData(x, "conPurchaseEditor")

    End Sub

    Private Sub bPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bPaste.Click

        'Gets the data from the clipboard and returns Nothing if nothing is found
        Dim x As Collection = Nothing
        x = Prg.MyClipboard.GetData("conPriceEditor")

        'If there is data, then paste it
        If Not IsNothing(x) Then
            tInvoiceNumber.Text = x.Item("InvoiceNumber")
        End If

    End Sub


#End Region

#Region " Grid Control "

    Private Sub GridTaxesButtonClicked(ByVal TempWorkUID As Long, ByVal TempColName As String) Handles gridTaxes.ButtonClicked
        'What happens when any of the buttons are clicked in the grid

        Select Case TempColName
            Case Is = "colRemove"
                'Remove a line
                If MsgBox(Prg.Language.Translate("[Confirm Remove]"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Removes the row holding the current cell.
                    gridTaxes.Rows.RemoveAt(gridTaxes.CurrentCell.RowIndex)
                End If

        End Select
    End Sub

#End Region

End Class

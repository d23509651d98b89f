Namespace Global.StatementBuilderBP
    ''' <summary>
    ''' The search bar: a field (and sub-field), a comparer and a value make one condition; the
    ''' linker after it adds a further condition. GetStatement returns them as the statement that
    ''' GetObjectsByCondition reads, e.g. "NameForSearch == smith [AND] Emails.Email == shop": the
    ''' sub-field's value takes the place of "[SubObject]" in the field's value.
    ''' </summary>
    Public Class conSB
        Inherits UserControl
        Public StatementItemDescriptions As New List(Of StatementItemDescriptionClass)
        Public Linkers As New List(Of StatementItemLinkerClass)
        ''' <summary>
        ''' Raised for each condition as the statement is built, with the value's box and the
        ''' field's statement value, so that the caller can clean the value (e.g. accents).
        ''' </summary>
        Public Event FinalFilter(ByRef sender As Object, ByVal TempMainText As String, ByVal TempSubText As String)
        Public Event EnterKeyPressed()
        ''' <summary>
        ''' Raised as the value is typed, with the field's and sub-field's texts.
        ''' </summary>
        Public Event InputTextChanged(ByRef sender As TextBox, ByVal TempMainText As String, ByVal TempSubText As String)
        Friend flowConditions As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}

        Public Sub New()
            Controls.Add(flowConditions)
        End Sub

        Public Sub Start()
            flowConditions.Controls.Clear()
            AddCondition(Nothing)
        End Sub

#Region "Conditions"
        ''' <summary>
        ''' Each condition is 7 controls in the flow: linker (hidden on the first), field,
        ''' sub-field, comparer, text value, date value, and the linker that adds the next one.
        ''' </summary>
        Private Sub AddCondition(ByVal TempLinker As StatementItemLinkerClass)
            Dim TempLinkerCombo As New ComboBox With {.Name = "comboLinker", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 60, .Visible = Not IsNothing(TempLinker)}
            Dim TempField As New ComboBox With {.Name = "comboField", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 130}
            Dim TempSubField As New ComboBox With {.Name = "comboSubField", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110, .Visible = False}
            Dim TempComparer As New ComboBox With {.Name = "comboComparer", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 80}
            Dim TempInput As New TextBox With {.Name = "tValue", .Width = 150}
            Dim TempDate As New DateTimePicker With {.Name = "dateValue", .Format = DateTimePickerFormat.Short, .Width = 110, .Visible = False}
            Dim TempAdd As New ComboBox With {.Name = "comboAdd", .DropDownStyle = ComboBoxStyle.DropDownList, .Width = 60}
            TempLinkerCombo.Items.AddRange(Linkers.ToArray)
            If Not IsNothing(TempLinker) Then TempLinkerCombo.SelectedItem = TempLinker
            TempField.Items.AddRange(StatementItemDescriptions.ToArray)
            TempAdd.Items.AddRange(Linkers.ToArray)
            AddHandler TempField.SelectedIndexChanged, Sub()
                                                           Dim TempItem As StatementItemDescriptionClass = TempField.SelectedItem
                                                           TempSubField.Items.Clear()
                                                           TempSubField.Visible = Not IsNothing(TempItem.SubItems)
                                                           If TempSubField.Visible AndAlso TempItem.SubItems.Count > 0 Then
                                                               TempSubField.Items.AddRange(TempItem.SubItems.ToArray)
                                                               TempSubField.SelectedIndex = 0
                                                           End If
                                                           TempComparer.Items.Clear()
                                                           TempComparer.Items.AddRange(TempItem.Comparers.ToArray)
                                                           If TempComparer.Items.Count > 0 Then TempComparer.SelectedIndex = 0
                                                           TempInput.Visible = (TempItem.InputObject = StatementItemDescriptionClass.eInputObjectType.Text)
                                                           TempDate.Visible = (TempItem.InputObject = StatementItemDescriptionClass.eInputObjectType.[Date])
                                                       End Sub
            AddHandler TempInput.TextChanged, Sub() RaiseEvent InputTextChanged(TempInput, GetText(TempField), GetText(TempSubField))
            AddHandler TempInput.KeyUp, Sub(sender As Object, e As KeyEventArgs)
                                            If e.KeyCode = Keys.Enter Then RaiseEvent EnterKeyPressed()
                                        End Sub
            AddHandler TempAdd.SelectedIndexChanged, Sub()
                                                         If IsNothing(TempAdd.SelectedItem) Then Exit Sub
                                                         TempAdd.Visible = False
                                                         AddCondition(TempAdd.SelectedItem)
                                                     End Sub
            flowConditions.Controls.AddRange(New Control() {TempLinkerCombo, TempField, TempSubField, TempComparer, TempInput, TempDate, TempAdd})
            If TempField.Items.Count > 0 Then TempField.SelectedIndex = 0
        End Sub

        Private Function GetText(ByVal TempCombo As ComboBox) As String
            If Not IsNothing(TempCombo.SelectedItem) Then Return TempCombo.SelectedItem.Text
            Return ""
        End Function

        Private Function GetValue(ByVal TempCombo As ComboBox) As String
            If Not IsNothing(TempCombo.SelectedItem) Then Return TempCombo.SelectedItem.StatementValue
            Return ""
        End Function
#End Region

        ''' <summary>
        ''' One "field comparer value" per condition, joined by the linkers' values. A Yes/No
        ''' comparer holds its value (" = True"); a date is written yyyy/MM/dd.
        ''' </summary>
        Public Function GetStatement() As String
            Dim TempStatement As String = ""
            Dim TempMain, TempSub, TempValue As String
            Dim TempItem As StatementItemDescriptionClass
            Dim TempIndex As Integer
            For TempIndex = 0 To flowConditions.Controls.Count - 1 Step 7
                With flowConditions.Controls
                    TempItem = CType(.Item(TempIndex + 1), ComboBox).SelectedItem
                    If IsNothing(TempItem) Then Continue For
                    If TempIndex > 0 Then TempStatement &= CType(.Item(TempIndex), ComboBox).SelectedItem.Value
                    TempSub = GetValue(.Item(TempIndex + 2))
                    TempMain = TempItem.StatementValue.Replace("[SubObject]", TempSub)
                    RaiseEvent FinalFilter(.Item(TempIndex + 4), TempMain, TempSub)
                    Select Case TempItem.InputObject
                        Case StatementItemDescriptionClass.eInputObjectType.Text
                            TempValue = .Item(TempIndex + 4).Text
                        Case StatementItemDescriptionClass.eInputObjectType.[Date]
                            TempValue = Format(CType(.Item(TempIndex + 5), DateTimePicker).Value, "yyyy/MM/dd")
                        Case Else
                            TempValue = ""
                    End Select
                    TempStatement &= TempMain & GetValue(.Item(TempIndex + 3)) & TempValue
                End With
            Next
            Return TempStatement
        End Function
    End Class
End Namespace

Namespace Global.StatementBuilderBP
    ''' <summary>
    ''' The search bar: a field (and sub-field), a comparer and a value make one condition; the
    ''' linker adds further conditions. GetStatement returns them as one statement, e.g.
    ''' "NameForSearch == smith [AND] Emails.[SubObject]Email == shop".
    ''' </summary>
    Public Class conSB
        Inherits UserControl
        Public StatementItemDescriptions As New List(Of StatementItemDescriptionClass)
        Public Linkers As New List(Of StatementItemLinkerClass)
        Public Event FinalFilter(ByRef sender As Object, ByVal TempMainText As String, ByVal TempSubText As String)
        Public Event EnterKeyPressed()
        Public Event InputTextChanged(ByRef sender As TextBox, ByVal TempMainText As String, ByVal TempSubText As String)
        Private flowConditions As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True}

        Public Sub New()
            Controls.Add(flowConditions)
        End Sub

        Public Sub Start()
            flowConditions.Controls.Clear()
            AddCondition(Nothing)
        End Sub

        Private Sub AddCondition(ByVal TempLinker As StatementItemLinkerClass)
            If IsNothing(TempLinker) Then
                flowConditions.Controls.Add(New Label With {.Visible = False})
            Else
                Dim TempLinkerCombo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 60}
                TempLinkerCombo.Items.AddRange(Linkers.ToArray)
                TempLinkerCombo.SelectedItem = TempLinker
                flowConditions.Controls.Add(TempLinkerCombo)
            End If
            Dim TempField As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 130}
            Dim TempSubField As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110, .Visible = False}
            Dim TempComparer As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 80}
            Dim TempInput As New TextBox With {.Width = 150}
            Dim TempAdd As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 60}
            TempField.Items.AddRange(StatementItemDescriptions.ToArray)
            TempAdd.Items.AddRange(Linkers.ToArray)
            AddHandler TempField.SelectedIndexChanged, Sub()
                                                           Dim TempItem As StatementItemDescriptionClass = TempField.SelectedItem
                                                           TempSubField.Items.Clear()
                                                           TempSubField.Visible = Not IsNothing(TempItem.SubItems)
                                                           If TempSubField.Visible Then
                                                               TempSubField.Items.AddRange(TempItem.SubItems.ToArray)
                                                               TempSubField.SelectedIndex = 0
                                                           End If
                                                           TempComparer.Items.Clear()
                                                           TempComparer.Items.AddRange(TempItem.Comparers.ToArray)
                                                           If TempComparer.Items.Count > 0 Then TempComparer.SelectedIndex = 0
                                                           TempInput.Visible = (TempItem.InputObject <> StatementItemDescriptionClass.eInputObjectType.YesNo)
                                                       End Sub
            AddHandler TempInput.TextChanged, Sub() RaiseEvent InputTextChanged(TempInput, GetValue(TempField), GetValue(TempSubField))
            AddHandler TempInput.KeyUp, Sub(sender As Object, e As KeyEventArgs)
                                            If e.KeyCode = Keys.Enter Then RaiseEvent EnterKeyPressed()
                                        End Sub
            AddHandler TempAdd.SelectedIndexChanged, Sub()
                                                         If flowConditions.Controls.IndexOf(TempAdd) = flowConditions.Controls.Count - 1 Then AddCondition(TempAdd.SelectedItem)
                                                         TempAdd.Visible = False
                                                     End Sub
            flowConditions.Controls.AddRange(New Control() {TempField, TempSubField, TempComparer, TempInput, TempAdd})
            If TempField.Items.Count > 0 Then TempField.SelectedIndex = 0
        End Sub

        Private Function GetValue(ByVal TempCombo As ComboBox) As String
            If TempCombo.Visible AndAlso Not IsNothing(TempCombo.SelectedItem) Then Return TempCombo.SelectedItem.StatementValue
            Return ""
        End Function

        ''' <summary>
        ''' FinalFilter lets the caller clean each value (e.g. accents) before it goes into the
        ''' statement.
        ''' </summary>
        Public Function GetStatement() As String
            Dim TempStatement As String = ""
            Dim TempMain As String = ""
            Dim TempSub As String = ""
            Dim TempComparer As String = ""
            For Each TempControl As Control In flowConditions.Controls
                Select Case flowConditions.Controls.IndexOf(TempControl) Mod 6
                    Case 0
                        If TempStatement <> "" Then TempStatement &= CType(TempControl, ComboBox).SelectedItem.Value
                    Case 1
                        TempMain = GetValue(TempControl)
                    Case 2
                        TempSub = GetValue(TempControl)
                    Case 3
                        TempComparer = GetValue(TempControl)
                    Case 4
                        RaiseEvent FinalFilter(TempControl, TempMain, TempSub)
                        TempStatement &= TempMain & TempSub & TempComparer & IIf(TempControl.Visible, TempControl.Text, "")
                End Select
            Next
            Return TempStatement
        End Function
    End Class
End Namespace

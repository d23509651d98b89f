''' <summary>
''' Collects the country and state or province step and reports it through InformationsFilled or
''' InformationsMissing. Load stacks groupState over lProvince and fills comboState from the
''' CanadaProvinces resource, splitting it on line breaks. SetProvinces, which also runs after a
''' language change, keeps the chosen province by untranslating and retranslating it. Picking
''' "United States" or "Canada", or editing tState, rebuilds CurrentDBData with untranslated keys.
''' The step then counts as filled if the text group is hidden or tState is not empty. Outside
''' Canada, TaxRate comes from Val, so "8.25abc" gives 8.25 and "" gives 0.
''' </summary>
Public Class conDBWizInitLocationInfos

    Public Event InformationsFilled()
    Public Event InformationsMissing()

    Public CurrentDBData As New Dictionary(Of String, Object)

    Dim CanadaProvinces() As String

    Private Sub TranslateForm()
        lCountry.Text = Prg.Language.Translate("Country")

        SetProvinces()
    End Sub

    Private Sub VerifyFilledInformations()
        If IsInformationsFilled() Then
            RaiseEvent InformationsFilled()
        Else
            RaiseEvent InformationsMissing()
        End If
    End Sub

    Private Function GetFilledData() As Dictionary(Of String, Object)
        Dim TempDictionary As New Dictionary(Of String, Object)

        Dim TempCountry As String = Prg.Language.UnTranslate(comboCountry.SelectedItem)
        TempDictionary.Add("Country", TempCountry)
        Select Case TempCountry
            Case "Canada"
                Dim TempState As String = Prg.Language.UnTranslate(comboState.SelectedItem)
                TempDictionary.Add("State", TempState)
            Case Else
                TempDictionary.Add("State", tState.Text)
                TempDictionary.Add("TaxName", tTaxName.Text)
                Dim TempTaxRate As Decimal = Val(tTaxRate.Text)
                TempDictionary.Add("TaxRate", TempTaxRate)
        End Select

        Return TempDictionary
    End Function

    Private Sub SetProvinces()
        Dim TempPreviousProvince As String = ""
        If comboState.SelectedIndex > -1 Then
            TempPreviousProvince = Prg.Language.UnTranslate(comboState.SelectedItem)
        End If

        comboState.Items.Clear()
        Dim TempString As String
        Dim TempProvinces As String = My.Resources.CanadaProvinces
        TempProvinces = TempProvinces.Replace(vbCrLf, vbCr)
        CanadaProvinces = TempProvinces.Split(vbCr)
        For Each TempString In CanadaProvinces
            comboState.Items.Add(Prg.Language.Translate(TempString))
        Next

        comboState.SelectedItem = Prg.Language.Translate(TempPreviousProvince)
    End Sub

    Public Sub LanguageModifiedHandler(ByVal TempLanguage As fDBWizInitialise.eLanguages)
        Call TranslateForm()
    End Sub

    Public Function IsInformationsFilled() As Boolean
        Dim bResult As Boolean = False

        CurrentDBData = GetFilledData()

        If groupState.Visible Then
            If tState.Text <> "" Then
                bResult = True
            End If
        Else
            bResult = True
        End If

        Return bResult
    End Function

    Private Sub conDBWizInitLocationInfos_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        groupState.Location = lProvince.Location

        Prg.SetCulture()

        Call SetProvinces()

        comboCountry.SelectedIndex = 0
        comboState.SelectedIndex = 0
    End Sub

    Private Sub comboCountry_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles comboCountry.SelectedIndexChanged
        Select Case comboCountry.SelectedItem
            Case "United States"
                comboState.Visible = False
                lProvince.Visible = False

                groupState.Visible = True

                VerifyFilledInformations()
            Case "Canada"
                groupState.Visible = False
                comboState.Visible = True
                lProvince.Visible = True

                VerifyFilledInformations()
        End Select
    End Sub

    Private Sub tState_TextChanged(sender As Object, e As System.EventArgs) Handles tState.TextChanged
        VerifyFilledInformations()
    End Sub
End Class

''' <summary>
''' Turns the two language radio buttons into LanguageModified events, English from rEnglish and
''' French from rFrench. A button raises its event whenever its checked state changes, including
''' when it is being cleared. IsInformationsFilled always returns True, so VerifyFilledInformations
''' always stores a dictionary whose only "IsEnglish" key holds rEnglish.Checked in CurrentDBData,
''' then raises InformationsFilled. Load applies Prg.SetCulture before the step is used.
''' </summary>
Public Class conDBWizInitLanguage

    Public Event InformationsFilled()
    Public Event InformationsMissing()

    Public Event LanguageModified(ByVal TempLanguage As fDBWizInitialise.eLanguages)

    Public CurrentDBData As New Dictionary(Of String, Object)

    Private Sub VerifyFilledInformations()
        If IsInformationsFilled() Then
            CurrentDBData = GetFilledData()
            RaiseEvent InformationsFilled()
        Else
            RaiseEvent InformationsMissing()
        End If
    End Sub

    Private Function GetFilledData() As Dictionary(Of String, Object)
        Dim TempDictionary As New Dictionary(Of String, Object)
        TempDictionary.Add("IsEnglish", rEnglish.Checked)
        Return TempDictionary
    End Function

    Public Sub LanguageModifiedHandler(ByVal TempLanguage As fDBWizInitialise.eLanguages)

    End Sub

    Public Function IsInformationsFilled() As Boolean
        Dim bResult As Boolean = False

        bResult = True

        Return bResult
    End Function

    Private Sub conDBWizInitLanguage_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Prg.SetCulture()
    End Sub

    Private Sub rEnglish_CheckedChanged(sender As Object, e As System.EventArgs) Handles rEnglish.CheckedChanged
        RaiseEvent LanguageModified(fDBWizInitialise.eLanguages.English)
    End Sub

    Private Sub rFrench_CheckedChanged(sender As Object, e As System.EventArgs) Handles rFrench.CheckedChanged
        RaiseEvent LanguageModified(fDBWizInitialise.eLanguages.French)
    End Sub
End Class

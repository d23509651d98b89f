''' <summary>
''' Collects the basic setup data for a new database: owner name, user ID, password, business name,
''' a unit choice and an ordered list of languages. Every change to one of the four text boxes
''' re-checks the form through IsInformationsFilled, which raises InformationsFilled or
''' InformationsMissing and, when the form is complete, copies the inputs into CurrentDBData. The
''' language buttons keep the list free of duplicates, never let it drop below one entry and let the
''' user reorder it. Labels are translated again each time the language-changed handler runs.
''' </summary>
Public Class conDBWizInitBasicInfos
#Region "Set Variables"
    ''' <summary>
    ''' Holds the last complete input under the keys OwnerName, UserID, UserPassword, BusinessName,
    ''' UseMetric (Boolean) and Languages (List(Of String)). While the form is incomplete it keeps
    ''' the previous values.
    ''' </summary>
    Public CurrentDBData As New Dictionary(Of String, Object)
#End Region

#Region "Set Events"

    Public Event InformationsFilled()
    Public Event InformationsMissing()
#End Region

#Region "Set Methods"

#Region "Private methods"
    ''' <summary>
    ''' TranslateForm
    ''' Translates the texts of the control.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TranslateForm()
        lOwnerName.Text = Prg.Language.Translate("Business owner name")
        lUserName.Text = Prg.Language.Translate("User name or ID")
        lPassword.Text = Prg.Language.Translate("Password")
        lBusinessName.Text = Prg.Language.Translate("Business or store name")
        lPreferredUnits.Text = Prg.Language.Translate("Preferred units")
        groupUnits.Text = Prg.Language.Translate("Units")
        rImperial.Text = Prg.Language.Translate("Inches / Pounds")
        lLanguages.Text = Prg.Language.Translate("Languages")
        chShowPassword.Text = Prg.Language.Translate("Show")
    End Sub


    ''' <summary>
    ''' VerifyFilledInformations
    ''' Verifies if everything is filled and raises the needed event
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerifyFilledInformations()
        ' IsInformationsFilled refreshes CurrentDBData before the event is raised, so a handler of
        ' InformationsFilled already sees the current values.
        If Me.IsInformationsFilled() Then
            RaiseEvent InformationsFilled()
        Else
            RaiseEvent InformationsMissing()
        End If
    End Sub

    ''' <summary>
    ''' Builds a new dictionary on each call instead of changing CurrentDBData in place, so an
    ''' earlier copy held elsewhere stays as it was.
    ''' </summary>
    Private Function GetFilledData() As Dictionary(Of String, Object)
        Dim TempData As New Dictionary(Of String, Object)
        TempData.Add("OwnerName", tOwnerName.Text)
        TempData.Add("UserID", tUserID.Text)
        TempData.Add("UserPassword", tPassword.Text)
        TempData.Add("BusinessName", tBusinessName.Text)
        ' Only the metric button is read, so UseMetric is False whenever rMetric is unchecked.
        TempData.Add("UseMetric", rMetric.Checked)

        'Set Languages
        Dim TempLang As New List(Of String)
        ' Items are copied in their displayed order, so the top entry of the list comes first.
        For Each TempString As String In listLanguages.Items
            TempLang.Add(TempString)
        Next
        TempData.Add("Languages", TempLang)

        Return TempData
    End Function

#End Region

#Region "Public methods"


    ''' <summary>
    ''' LanguageModifiedHandler
    ''' Handles the modified language event
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LanguageModifiedHandler(ByVal TempLanguage As fDBWizInitialise.eLanguages)
        ' The language argument is not used; every text is fetched again through
        ' Prg.Language.Translate.
        TranslateForm()
    End Sub

    ''' <summary>
    ''' IsInformationsFilled
    ''' Verifies if all the informations are filled.
    ''' </summary>
    ''' <returns>True if all informations are filled, false if not</returns>
    ''' <remarks></remarks>
    Public Function IsInformationsFilled() As Boolean
        Dim TempBool As Boolean = False

        ' All four text boxes must be non-empty and at least one language must be listed. Text
        ' made only of spaces counts as filled.
        If tOwnerName.Text <> "" And _
           tUserID.Text <> "" And _
           tPassword.Text <> "" And _
           tBusinessName.Text <> "" And _
           listLanguages.Items.Count > 0 Then

            CurrentDBData = GetFilledData()
            TempBool = True
        End If

        Return TempBool
    End Function

#End Region

#End Region

#Region "Set Handles"

    Private Sub conDBWizInitBasicInfos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Prg.SetCulture()
    End Sub

    Private Sub chShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles chShowPassword.CheckedChanged
        If chShowPassword.Checked Then
            ' Nothing converts to the null character, which shows the password unmasked;
            ' unchecking the box restores the asterisk mask.
            tPassword.PasswordChar = Nothing
        Else
            tPassword.PasswordChar = "*"
        End If
    End Sub

    Private Sub tOwnerName_TextChanged(sender As Object, e As EventArgs) Handles tOwnerName.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tUserID_TextChanged(sender As Object, e As EventArgs) Handles tUserID.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tPassword_TextChanged(sender As Object, e As EventArgs) Handles tPassword.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tBusinessName_TextChanged(sender As Object, e As EventArgs) Handles tBusinessName.TextChanged
        VerifyFilledInformations()

    End Sub

    Private Sub bAddLanguageEnglish_Click(sender As Object, e As EventArgs) Handles bAddLanguageEnglish.Click
        Dim TempString As String = "English"
        ' Contains compares the exact string, so a second click adds nothing and shows a
        ' translated message instead.
        If Not listLanguages.Items.Contains(TempString) Then
            listLanguages.Items.Add(TempString)
        Else
            MsgBox(Prg.Language.Translate("This item is already in the list."))
        End If
    End Sub

    Private Sub bAddLanguageFrench_Click(sender As Object, e As EventArgs) Handles bAddLanguageFrench.Click
        Dim TempString As String = "Français"
        If Not listLanguages.Items.Contains(TempString) Then
            listLanguages.Items.Add(TempString)
        Else
            MsgBox(Prg.Language.Translate("This item is already in the list."))
        End If
    End Sub

    Private Sub bRemoveLanguage_Click(sender As Object, e As EventArgs) Handles bRemoveLanguage.Click
        ' Removal needs a selection (SelectedIndex is -1 when there is none) and at least two
        ' items, so this button never empties the list.
        If listLanguages.SelectedIndex > -1 Then
            If listLanguages.Items.Count > 1 Then
                listLanguages.Items.RemoveAt(listLanguages.SelectedIndex)
            Else
                MsgBox(Prg.Language.Translate("There must be at least one language."))
            End If
        Else
            MsgBox(Prg.Language.Translate("Please select an item to remove first."))
        End If
    End Sub

    Private Sub bMoveUpLanguage_Click(sender As Object, e As EventArgs) Handles bMoveUpLanguage.Click
        ' This excludes both the top item (index 0) and no selection (-1). For example, with
        ' [English, Français] and Français selected at index 1, it is removed, inserted at index 0
        ' and selected again, giving [Français, English].
        If listLanguages.SelectedIndex > 0 Then
            Dim TempIndex As Integer = listLanguages.SelectedIndex
            Dim TempItem As String = listLanguages.SelectedItem
            listLanguages.Items.RemoveAt(TempIndex)
            listLanguages.Items.Insert(TempIndex - 1, TempItem)
            ' Selecting the item again keeps it highlighted, so repeated clicks keep moving it.
            listLanguages.SelectedItem = TempItem
        End If
    End Sub

    Private Sub bMoveDownLanguage_Click(sender As Object, e As EventArgs) Handles bMoveDownLanguage.Click
        ' The last index is Count - 1, so the bottom item and no selection are skipped; with two
        ' items, only index 0 can move down.
        If listLanguages.SelectedIndex > -1 AndAlso listLanguages.SelectedIndex < listLanguages.Items.Count - 1 Then
            Dim TempIndex As Integer = listLanguages.SelectedIndex
            Dim TempItem As String = listLanguages.SelectedItem
            listLanguages.Items.RemoveAt(TempIndex)
            listLanguages.Items.Insert(TempIndex + 1, TempItem)
            listLanguages.SelectedItem = TempItem
        End If
    End Sub
#End Region

End Class

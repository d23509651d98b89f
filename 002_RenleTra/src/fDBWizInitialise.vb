''' <summary>
''' The create-database wizard: shows the language, basic infos, location and web infos pages in
''' turn and hands their data to fMain.InitialiseDatabase through AllDBData.
''' </summary>
Public Class fDBWizInitialise

    ''' <summary>
    ''' The language chosen on the first page. Its value + 1 is the column of Language.txt, and it
    ''' ends the names of the help strings (BasicInfos0 is English, BasicInfos1 French).
    ''' </summary>
    Public Enum eLanguages
        English = 0
        French = 1
    End Enum

    ''' <summary>
    ''' Filled by Finish with the pages' data under "BasicInfos", "Location" and "WebInfos". It stays
    ''' empty when the wizard is canceled or closed.
    ''' </summary>
    Public AllDBData As New Collection

    Private WithEvents PageLanguage As New conDBWizInitLanguage
    Private WithEvents PageBasicInfos As New conDBWizInitBasicInfos
    Private WithEvents PageLocationInfos As New conDBWizInitLocationInfos
    Private WithEvents PageWebInfos As New conDBWizInitWebInfos

    Private Pages As New List(Of UserControl)
    Private HelpNames As New List(Of String)(New String() {"", "BasicInfos", "Location", "WebInfos"})
    Private CurrentPage As Integer = 0
    Private CurrentLanguage As eLanguages = eLanguages.English

    Private Sub fDBWizInitialise_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pages.AddRange(New UserControl() {PageLanguage, PageBasicInfos, PageLocationInfos, PageWebInfos})

        ' Joined after LanguageModifiedHandler of this form (Handles), so the language is set
        ' before the pages translate themselves.
        AddHandler PageLanguage.LanguageModified, AddressOf PageLanguage.LanguageModifiedHandler
        AddHandler PageLanguage.LanguageModified, AddressOf PageBasicInfos.LanguageModifiedHandler
        AddHandler PageLanguage.LanguageModified, AddressOf PageLocationInfos.LanguageModifiedHandler
        AddHandler PageLanguage.LanguageModified, AddressOf PageWebInfos.LanguageModifiedHandler

        TranslateForm()
        ShowPage(0)
    End Sub

    Private Sub TranslateForm()
        Me.Text = Prg.Language.Translate("New database")
        bBack.Text = Prg.Language.Translate("< Back")
        bNext.Text = Prg.Language.Translate("Next >")
        bFinish.Text = Prg.Language.Translate("Finish")
        bCancel.Text = Prg.Language.Translate("Cancel")
        ShowHelp()
    End Sub

    Private Sub ShowHelp()
        lHelp.Text = ""
        If HelpNames(CurrentPage) <> "" Then
            lHelp.Text = My.Resources.ResourceManager.GetString(HelpNames(CurrentPage) & CInt(CurrentLanguage).ToString, My.Resources.Culture)
        End If
    End Sub

    Private Sub ShowPage(ByVal TempPage As Integer)
        CurrentPage = TempPage
        panelPage.Controls.Clear()
        panelPage.Controls.Add(Pages(CurrentPage))
        bBack.Enabled = CurrentPage > 0
        UpdateButtons(CType(Pages(CurrentPage), Object).IsInformationsFilled())
        ShowHelp()
    End Sub

    Private Sub UpdateButtons(ByVal TempFilled As Boolean)
        bNext.Enabled = TempFilled And CurrentPage < Pages.Count - 1
        bFinish.Enabled = TempFilled And CurrentPage = Pages.Count - 1
    End Sub

    Public Sub LanguageModifiedHandler(ByVal TempLanguage As eLanguages) Handles PageLanguage.LanguageModified
        CurrentLanguage = TempLanguage
        Prg.Language.CurrentLanguageNo = CInt(TempLanguage) + 1
        TranslateForm()
    End Sub

    Private Sub PageInformationsFilled() Handles PageLanguage.InformationsFilled, PageBasicInfos.InformationsFilled, PageLocationInfos.InformationsFilled, PageWebInfos.InformationsFilled
        UpdateButtons(True)
    End Sub

    Private Sub PageInformationsMissing() Handles PageLanguage.InformationsMissing, PageBasicInfos.InformationsMissing, PageLocationInfos.InformationsMissing, PageWebInfos.InformationsMissing
        UpdateButtons(False)
    End Sub

    Private Sub bBack_Click(sender As Object, e As EventArgs) Handles bBack.Click
        ShowPage(CurrentPage - 1)
    End Sub

    Private Sub bNext_Click(sender As Object, e As EventArgs) Handles bNext.Click
        ' The page's check also refreshes its CurrentDBData.
        If CType(Pages(CurrentPage), Object).IsInformationsFilled() Then ShowPage(CurrentPage + 1)
    End Sub

    Private Sub bFinish_Click(sender As Object, e As EventArgs) Handles bFinish.Click
        If PageWebInfos.IsInformationsFilled() Then
            AllDBData.Add(PageBasicInfos.CurrentDBData, "BasicInfos")
            AllDBData.Add(PageLocationInfos.CurrentDBData, "Location")
            AllDBData.Add(PageWebInfos.CurrentDBData, "WebInfos")
            Me.Close()
        End If
    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

End Class

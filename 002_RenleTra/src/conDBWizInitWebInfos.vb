Public Class conDBWizInitWebInfos

#Region "Variables propres"
    Private Sub TranslateForm()
        lBaseAddress.Text = Prg.Language.Translate("Web site base address")
        lInfosEmail.Text = Prg.Language.Translate("Informations requests eMail")
        lWebFilesLocalPath.Text = Prg.Language.Translate("Web files local path")
        lOrdersEmail.Text = Prg.Language.Translate("Orders eMail")
        lRequireTracking.Text = Prg.Language.Translate("Require tracking for orders over")
        lPaypalEmail.Text = Prg.Language.Translate("Paypal eMail")
        chMemberLoginActivated.Text = Prg.Language.Translate("Activate member login")
    End Sub

    ''' <summary>
    ''' Informations contained in all textboxes, so using this informations, the wizard can decide to active the 'Next' button.
    ''' Display error/warning on missing mandatory fields.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub VerifyFilledInformations()
        ' This runs on every keystroke, so the wizard may get the same event many times in a row.
        If IsInformationsFilled() = True Then
            RaiseEvent InformationsFilled() 'yes informations are filled, so send an event to the main form
        Else
            RaiseEvent InformationsMissing()
        End If
    End Sub


    ''' <summary>
    ''' Get all informations filled by the user in all fields.
    ''' </summary>
    ''' <returns>A dictionary of informations.</returns>
    ''' <remarks></remarks>
    Private Function GetFilledData() As Generic.Dictionary(Of String, Object)
        Dim TempData As New Generic.Dictionary(Of String, Object)
        Dim TempAmount As Decimal

        ' The trailing separators are added to the stored values only, so the text boxes are not
        ' changed while the user is typing.
        Dim TempBaseAddress As String = tBaseAddress.Text
        Dim TempWebFilesLocalPath As String = tWebLocalFilesPath.Text
        If TempBaseAddress.EndsWith("/") = False Then TempBaseAddress &= "/"
        If TempWebFilesLocalPath.EndsWith("\") = False Then TempWebFilesLocalPath &= "\"

        TempData.Add("BaseAddress", TempBaseAddress)
        TempData.Add("WebFilesLocalPath", TempWebFilesLocalPath)
        TempData.Add("InfosRequestsEmail", tInfosRequestsEmail.Text)
        TempData.Add("OrdersEmail", tOrdersEmail.Text)
        ' Val reads only the leading number and always uses "." as the decimal mark: "12.5abc"
        ' gives 12.5, "1,5" gives 1, blank or text gives 0.
        TempAmount = Val(tTrackingRequiredAmount.Text)
        ' The key is spelled exactly as written here, and readers of CurrentDBData must use the
        ' same spelling.
        TempData.Add("TraskcingRequiredAmount", TempAmount)
        TempData.Add("PaypalEmail", tPaypalEmail.Text)
        TempData.Add("MemberLoginActivated", chMemberLoginActivated.Checked)

        Return TempData
    End Function
#End Region


#Region "Variables publiques"
    Public Event InformationsFilled()
    Public Event InformationsMissing()
    Public CurrentDBData As New Generic.Dictionary(Of String, Object)
#End Region


#Region "Méthodes"
    ''' <summary>
    ''' Handler to update this control language when updated.
    ''' </summary>
    ''' <param name="TempLanguage"></param>
    ''' <remarks></remarks>
    Public Sub LanguageModifiedHandler(ByVal TempLanguage As fDBWizInitialise.eLanguages)
        TranslateForm()
    End Sub


    ''' <summary>
    ''' Return true if informations are filled in all needed textboxes
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsInformationsFilled() As Boolean
        Dim IsFilled As Boolean = False
        ' Only these four fields are required; PayPal, amount and member login may stay empty. A
        ' field holding only spaces counts as filled.
        If tBaseAddress.Text <> "" And tWebLocalFilesPath.Text <> "" And tInfosRequestsEmail.Text <> "" And tOrdersEmail.Text <> "" Then
            ' CurrentDBData is refreshed only when the check passes; otherwise it keeps its
            ' earlier values.
            CurrentDBData = GetFilledData()
            IsFilled = True
        End If

        Return IsFilled
    End Function
#End Region


#Region "Evènements"
    Private Sub conDBWizInitWebInfos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Prg.SetCulture()
    End Sub

#Region "TextChanged"
    Private Sub tBaseAddress_TextChanged(sender As System.Object, e As System.EventArgs) Handles tBaseAddress.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tInfosRequestsEmail_TextChanged(sender As System.Object, e As System.EventArgs) Handles tInfosRequestsEmail.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tOrdersEmail_TextChanged(sender As System.Object, e As System.EventArgs) Handles tOrdersEmail.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tTrackingRequiredAmount_TextChanged(sender As System.Object, e As System.EventArgs) Handles tTrackingRequiredAmount.TextChanged
        VerifyFilledInformations()
    End Sub

    Private Sub tPaypalEmail_TextChanged(sender As System.Object, e As System.EventArgs) Handles tPaypalEmail.TextChanged
        VerifyFilledInformations()
    End Sub
#End Region

    Private Sub chMemberLoginActivated_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chMemberLoginActivated.CheckedChanged
        VerifyFilledInformations()
    End Sub

    Private Sub bBrowseWebLocalFilesPath_Click(sender As System.Object, e As System.EventArgs) Handles bBrowseWebLocalFilesPath.Click
        Dim TempPath As String = ""

        TempPath = General.GetDirectoryToOpen("")

		' An empty result leaves the current path untouched.
		If TempPath <> "" Then 
			If TempPath.EndsWith("\") = False Then TempPath &= "\"
			tWebLocalFilesPath.Text = TempPath
			' tWebLocalFilesPath has no TextChanged handler, so the check has to be raised here.
			VerifyFilledInformations()
		End If
    End Sub
#End Region

End Class

''' <summary>
''' The database program's settings: data path, language, web files path, preloaded invoice years
''' and the connection to the server. The controls edit working copies; Save copies them back to
''' Prg and writes the settings file.
''' </summary>
Public Class fConfigure
    ''' <summary>
    ''' Working copies that Load fills from Prg with CopyTo. The controls write only into these
    ''' copies. FormClosing compares them with Prg through IsDifferent, and bSave_Click copies the
    ''' changed ones back.
    ''' </summary>
    Private NewSettings As New SettingsClass
    Private NewLanguage As New LanguageClass
    Private NewClient As New ClientClass
    ''' <summary>
    ''' Set in bSave_Click when any of the three copies differs from Prg. It decides whether the
    ''' settings file is written or the no-change message is shown.
    ''' </summary>
    Private Modified As Boolean = False
    ''' <summary>
    ''' While True, language selection is ignored so filling the list in Load does not change
    ''' NewLanguage.
    ''' </summary>
    Private Loading As Boolean = True

    Private Sub fConfigure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set again on each Load, so the language list and its selection below do not reach
        ' NewLanguage; it is cleared at the end of Load.
        Loading = True
        Modified = False
        ' Cleared so that only a change saved from this form asks for a restart.
        Prg.Settings.Restart = False

        'Load current values
        Prg.Language.CopyTo(NewLanguage)
        ' The copies are taken before the controls are filled. Filling the controls fires their
        ' TextChanged and CheckedChanged handlers, which write the same values back into the
        ' copies, so the copies still equal Prg.
        Prg.Client.CopyTo(NewClient)
        Prg.Settings.CopyTo(NewSettings)

        'Set position
        General.LoadFormPosition(Me, True, False)

        'Translate 
        Call Prg.Language.TranslateForm(Me)

        'Paths
        tDataPath.Text = NewSettings.DataPath
        ' Tag keeps the path as it was at open, for the Escape key in tDataPath_KeyPress.
        tDataPath.Tag = tDataPath.Text
        tWebFilesPath.Text = NewSettings.WebFilesPath
        tPreloadInvoicesYears.Text = NewSettings.PreloadInvoicesYears.ToString

        'Client
        tClientName.Text = Prg.Client.Name
        tPassword.Text = Prg.Client.Password
        ' The port is shown as text here. tServerPort_TextChanged reads it back with Val, so "80a"
        ' gives 80 and "abc" gives 0.
        tServerPort.Text = Prg.Client.PortNo
        rbDirectConnection.Checked = Prg.Client.DirectConnect
        ' Both buttons are set, but only rbDirectConnection has a handler. Checking the web button
        ' unchecks it, which stores False.
        rbWebConnection.Checked = Not Prg.Client.DirectConnect
        chAutoConnect.Checked = Prg.Client.AutoConnect
        tConnectIPAddress.Text = Prg.Client.ServerIP
        tConnectWebAddress.Text = Prg.Client.ConnectWebAddress

        'Language
        General.FillListBoxWithList(Prg.Language.LanguageList, cbLanguage, False)
        ' Loading is still True, so this selection does not call SetLanguageByName.
        cbLanguage.SelectedItem = Prg.Language.CurrentLanguageName

        Loading = False
    End Sub

    Private Sub fConfigure_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' After Save the copies equal Prg, so no prompt appears.
        If Prg.Settings.IsDifferent(NewSettings) Or Prg.Language.IsDifferent(NewLanguage) Or Prg.Client.IsDifferent(NewClient) Then
            ' The prompt appears only when a copy differs from Prg. Yes lets the form close and
            ' drops the copies.
            If MsgBox(Prg.Language.Translate("Cancel the modifications?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                MsgBox(Prg.Language.Translate("The modifications have been canceled."))
            Else
                ' The close is refused and the form stays open with its edits. The position below
                ' is saved either way.
                e.Cancel = True
            End If
        End If

        'Save position
        General.SaveFormPosition(Me, True)
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        ' Nothing is saved unless the folder exists.
        If Not IO.Directory.Exists(NewSettings.DataPath) Then
            ' The path is selected and focused so it can be corrected at once.
            MsgBox(Prg.Language.Translate("[DirectoryNotFound]") & ":" & vbCrLf & NewSettings.DataPath)
            tDataPath.SelectionStart = 0
            tDataPath.SelectionLength = tDataPath.Text.Length
            tDataPath.Focus()
            Exit Sub
        End If

        'New data folder without settings file
        If NewSettings.DataPath <> Prg.Settings.DataPath Then
            ' Copies the current settings file only when the new folder has none, so an existing
            ' file there is never overwritten.
            If Not IO.File.Exists(NewSettings.DataPath & Prg.Settings.SettingsDataFile) Then
                IO.File.Copy(Prg.Settings.DataPath & Prg.Settings.SettingsDataFile, NewSettings.DataPath & Prg.Settings.SettingsDataFile)
            End If
        End If

        'Save Client
        If Prg.Client.IsDifferent(NewClient) Then
            Modified = True
            ' The change is stored in Prg now, but it reaches the disk only through Settings.Save
            ' below.
            NewClient.CopyTo(Prg.Client)
        End If

        'Save Language
        If Prg.Language.IsDifferent(NewLanguage) Then
            Modified = True
            NewLanguage.CopyTo(Prg.Language)
            ' A new language takes effect only after a restart.
            Prg.Settings.Restart = True
        End If

        'Save Settings
        If Prg.Settings.IsDifferent(NewSettings) Then
            Modified = True
            ' The data path and the preloaded years are read at start.
            Prg.Settings.Restart = True
            NewSettings.CopyTo(Prg.Settings)
            ' Runs after CopyTo, so it records the new data path.
            Prg.Settings.SaveDataPath()
        End If

        'Save Data
        If Modified Then
            ' A single write covers the client, language and settings changes together.
            Prg.Settings.Save(Prg.SettingObjects, "")
            MsgBox(Prg.Language.Translate("Configuration saved."))
            If Prg.Settings.Restart Then
                MsgBox(Prg.Language.Translate("[Restart Program for Changes]"))
            End If
        Else
            MsgBox(Prg.Language.Translate("[NoModification]") & vbCrLf & Prg.Language.Translate("File not saved."))
        End If
        ' The close runs FormClosing. There the copies equal Prg, or the user has already answered
        ' a prompt.
        Me.Close()
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub bSelectDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectDataPath.Click
        ' An empty answer leaves the box unchanged. Otherwise the new text passes through
        ' tDataPath_TextChanged, which adds the backslash and updates NewSettings.
        Dim TempPath As String = General.GetDirectoryToOpen(NewSettings.DataPath)
        If TempPath <> "" Then tDataPath.Text = TempPath
    End Sub

    Private Sub bSelectWebFilesPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectWebFilesPath.Click
        Dim TempPath As String = General.GetDirectoryToOpen(NewSettings.WebFilesPath)
        If TempPath <> "" Then tWebFilesPath.Text = TempPath
    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLanguage.SelectedIndexChanged
        If Not Loading Then
            ' The selection updates only the copy. Prg.Language changes on Save.
            NewLanguage.SetLanguageByName(cbLanguage.SelectedItem)
        End If
    End Sub

    Private Sub tDataPath_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDataPath.KeyPress
        ' Escape restores the path shown at open.
        If e.KeyChar = Chr(Keys.Escape) Then
            tDataPath.Text = tDataPath.Tag
            ' Puts the caret at the end of the restored path.
            tDataPath.SelectionStart = Len(tDataPath.Text)
        End If
    End Sub

    Private Sub tDataPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDataPath.TextChanged
        ' Keeps one trailing backslash, as the file names are appended to the path.
        If tDataPath.Text <> "" And Not tDataPath.Text.EndsWith("\") Then
            ' For example, "C:\Data" becomes "C:\Data\" and the caret stays where it was. The
            ' append fires this handler again; the text now ends with "\", so only the assignment
            ' below runs. An emptied box stores "".
            Dim iSelectionStart As Integer = tDataPath.SelectionStart
            tDataPath.Text &= "\"
            tDataPath.SelectionStart = iSelectionStart
        End If
        NewSettings.DataPath = tDataPath.Text
    End Sub

    Private Sub tWebFilesPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tWebFilesPath.TextChanged
        ' Same rule as the data path: one trailing backslash, and the caret is kept.
        If tWebFilesPath.Text <> "" And Not tWebFilesPath.Text.EndsWith("\") Then
            Dim iSelectionStart As Integer = tWebFilesPath.SelectionStart
            tWebFilesPath.Text &= "\"
            tWebFilesPath.SelectionStart = iSelectionStart
        End If
        NewSettings.WebFilesPath = tWebFilesPath.Text
    End Sub

    ''' <summary>
    ''' Val reads leading digits, so "5 years" gives 5 and text without digits gives 0.
    ''' </summary>
    Private Sub tPreloadInvoicesYears_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPreloadInvoicesYears.TextChanged
        ' 0 preloads every year.
        NewSettings.PreloadInvoicesYears = Val(tPreloadInvoicesYears.Text)
    End Sub

    Private Sub tClientName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tClientName.TextChanged
        NewClient.Name = tClientName.Text
    End Sub

    Private Sub tPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPassword.TextChanged
        NewClient.Password = tPassword.Text
    End Sub

    Private Sub tServerPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tServerPort.TextChanged
        ' The copy gets 0 when the box holds no leading digits.
        NewClient.PortNo = Val(tServerPort.Text)
    End Sub

    Private Sub tConnectWebAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tConnectWebAddress.TextChanged
        NewClient.ConnectWebAddress = tConnectWebAddress.Text
    End Sub

    Private Sub tConnectIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tConnectIPAddress.TextChanged
        NewClient.ServerIP = tConnectIPAddress.Text
    End Sub

    Private Sub rbDirectConnection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDirectConnection.CheckedChanged
        ' Fires on both check and uncheck, so DirectConnect follows whichever radio button the
        ' user picks.
        NewClient.DirectConnect = rbDirectConnection.Checked
    End Sub

    Private Sub chAutoConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAutoConnect.CheckedChanged
        ' AutoConnect is written back to Prg.Client only on Save.
        NewClient.AutoConnect = chAutoConnect.Checked
    End Sub

End Class

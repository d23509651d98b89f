''' <summary>
''' Lets the user edit copies of the program's settings, language, client and POS settings, and
''' writes only the changed copies back to the live objects in Prg. Load copies each live object
''' into its private copy and fills the controls, and each control's change handler then writes into
''' the copy, never into Prg. Save compares every copy with its live object through IsDifferent,
''' copies differences back, saves them once and closes the form. Closing compares the copies again
''' and asks before throwing away differences that were not saved.
''' </summary>
Public Class fConfigure
    Private NewSettings As New SettingsClass
    Private NewLanguage As New LanguageClass
    Private NewClient As New ClientClass
    Private NewPOSSettings As New POSSettingsClass
    ''' <summary>
    ''' Set by bSave_Click when any of the four copies differs; it decides between saving and the
    ''' no-modification message.
    ''' </summary>
    Private Modified As Boolean = False
    ''' <summary>
    ''' Stays True until Load finishes, so filling cbLanguage does not call SetLanguageByName on the
    ''' copy.
    ''' </summary>
    Private Loading As Boolean = True

    Private Sub fConfigure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load current values
        Prg.Language.CopyTo(NewLanguage)
        ' The control assignments below fire the change handlers, which write into these copies,
        ' so the copies must already exist and end up holding what the controls show.
        Prg.Client.CopyTo(NewClient)
        Prg.Settings.CopyTo(NewSettings)
        Prg.POSSettings.CopyTo(NewPOSSettings)

        'Set position
        General.LoadFormPosition(Me, True, False)

        'Translate 
        Call Prg.Language.TranslateForm(Me)

        'Data Path
        If NewSettings.DataPath = "" Then NewSettings.DataPath = General.SelectDataPath("[Select Data File Path]", "", "")
        ' Assigning Text runs tDataPath_TextChanged, which adds a trailing backslash and stores
        ' the result, so "C:\Data" becomes "C:\Data\" in NewSettings.DataPath.
        tDataPath.Text = NewSettings.DataPath
        ' The Tag keeps the path as loaded, so Escape in the box can restore it.
        tDataPath.Tag = tDataPath.Text

        'Client Name
        tClientName.Text = Prg.Client.Name
        tPassword.Text = Prg.Client.Password
        tServerPort.Text = Prg.Client.PortNo
        tServerPort.Tag = tServerPort.Text
        tServerPort.Enabled = True
        tBufferSize.Text = Prg.Client.BufferSize
        tBufferSize.Tag = tBufferSize.Text
        tBufferSize.Enabled = True

        rbDirectConnection.Checked = Prg.Client.DirectConnect
        rbWebConnection.Checked = Not Prg.Client.DirectConnect
        chAutoConnect.Checked = Prg.Client.AutoConnect
        chFullScreen.Checked = Prg.Client.RunFullScreen
        tConnectIPAddress.Text = Prg.Client.ServerIP
        tConnectWebAddress.Text = Prg.Client.ConnectWebAddress


        'Language
        General.FillListBoxWithList(Prg.Language.LanguageList, cbLanguage, False)
        ' This runs while Loading is True, so the selection event leaves NewLanguage as copied.
        cbLanguage.SelectedItem = Prg.Language.CurrentLanguageName

        tPictureEditor.Text = Prg.POSSettings.PictureEditorProgram
        tHtmlEditor.Text = Prg.POSSettings.HtmlEditorProgram

        Loading = False
    End Sub

    Private Sub fConfigure_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs for the Cancel button, for Me.Close after saving and for the window's close box.
        ' Yes lets the form close and drops the copies, No cancels the close; the position is
        ' saved in both cases.
        If Prg.Settings.IsDifferent(NewSettings) Or Prg.Language.IsDifferent(NewLanguage) Or Prg.POSSettings.IsDifferent(NewPOSSettings) Or Prg.Client.IsDifferent(NewClient) Then
            If MsgBox(Prg.Language.Translate("Cancel the modifications?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                MsgBox(Prg.Language.Translate("The modifications have been canceled."))
            Else
                e.Cancel = True
            End If
        End If

        'Save position
        General.SaveFormPosition(Me, True)
    End Sub

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        ' A missing folder blocks the whole save and selects the path text so the user can retype
        ' it.
        If Not IO.Directory.Exists(NewSettings.DataPath) Then
            'Folder does not exist
            MsgBox(Prg.Language.Translate("[DirectoryNotFound]") & ":" & vbCrLf & NewSettings.DataPath)
            tDataPath.SelectionStart = 0
            tDataPath.SelectionLength = tDataPath.Text.Length
            tDataPath.Focus()
            Exit Sub
        End If

        'Save Data Path
        If NewSettings.DataPath <> Prg.Settings.DataPath Then
            ' Prg.Settings still holds the old path here, so the data file is copied from the old
            ' folder into the new one. The paths are joined with no separator and rely on the
            ' trailing backslash, for example "D:\Pos\" & "POS Data.txt" gives "D:\Pos\POS
            ' Data.txt".
            Prg.Settings.SaveDataPath()

            'New data path for data folder does not exist
            If Not IO.File.Exists(NewSettings.DataPath & "POS Data.txt") Then
                IO.File.Copy(Prg.Settings.DataPath & "POS Data.txt", NewSettings.DataPath & "POS Data.txt")
            End If

        End If

        'Save Client
        If Prg.Client.IsDifferent(NewClient) Then
            ' Client and language changes set Restart, which adds the restart message; settings
            ' and POS changes do not.
            Modified = True
            NewClient.CopyTo(Prg.Client)
            Prg.Settings.Restart = True
        End If

        'Save Language
        If Prg.Language.IsDifferent(NewLanguage) Then
            Modified = True
            NewLanguage.CopyTo(Prg.Language)
            Prg.Settings.Restart = True
        End If

        'Save Settings
        If Prg.Settings.IsDifferent(NewSettings) Then
            Modified = True
            NewSettings.CopyTo(Prg.Settings)
            ' Called again once the live settings hold the new values.
            Prg.Settings.SaveDataPath()
        End If

        'Save POS Settings
        If Prg.POSSettings.IsDifferent(NewPOSSettings) Then
            Modified = True
            NewPOSSettings.CopyTo(Prg.POSSettings)
        End If

        'Save Data
        If Modified Then
            ' One Save call covers every changed group.
            Prg.Settings.Save(Prg.SettingObjects, "")
            MsgBox(Prg.Language.Translate("Configuration saved."))
            If Prg.Settings.Restart Then
                MsgBox(Prg.Language.Translate("[Restart Program for Changes]"))
            End If
            ' Closing raises FormClosing, which compares the copies with the live objects again.
            Me.Close()
        Else
            MsgBox(Prg.Language.Translate("[NoModification]") & vbCrLf & Prg.Language.Translate("File not saved."))
            Me.Close()
        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub bSelectDataPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectDataPath.Click
        ' Assigning the text runs tDataPath_TextChanged, so the path that is stored is the
        ' normalized one. The Tag is not updated, so Escape still returns to the path loaded with
        ' the form.
        NewSettings.DataPath = General.SelectDataPath("[Select Data File Path]", "", "")
        tDataPath.Text = NewSettings.DataPath
    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLanguage.SelectedIndexChanged
        If Not Loading Then
            NewLanguage.SetLanguageByName(cbLanguage.SelectedItem)
        End If
    End Sub

    Private Sub tClientName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tClientName.TextChanged
        NewClient.Name = tClientName.Text
    End Sub

    Private Sub tPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tPassword.TextChanged
        NewClient.Password = tPassword.Text
    End Sub

    Private Sub tServerPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tServerPort.TextChanged
        ' Val reads the leading number, so "8080x" gives 8080 and an empty box gives 0.
        NewClient.PortNo = Val(tServerPort.Text)
    End Sub

    Private Sub tBufferSize_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBufferSize.TextChanged
        NewClient.BufferSize = Val(tBufferSize.Text)
    End Sub

    Private Sub tDataPath_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tDataPath.KeyPress
        ' Escape restores the path saved in the Tag at load and puts the caret at its end.
        If e.KeyChar = Chr(Keys.Escape) Then
            tDataPath.Text = tDataPath.Tag
            tDataPath.SelectionStart = Len(tDataPath.Text)
        End If
    End Sub

    Private Sub tDataPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tDataPath.TextChanged
        ' Keeps exactly one trailing backslash. Appending changes Text, which runs this handler
        ' again, and the nested pass finds the backslash and stores the path. The caret is put
        ' back because assigning Text moves it. An empty box becomes "\".
        If Not tDataPath.Text.EndsWith("\") Then
            Dim iSelectionStart As Integer = tDataPath.SelectionStart
            tDataPath.Text &= "\"
            tDataPath.SelectionStart = iSelectionStart
        End If

        ' Typing a backslash at the end gives "C:\Data\\", and one is removed to give "C:\Data\".
        ' Each removal runs this handler again, so longer runs of backslashes shrink one at a
        ' time.
        If tDataPath.Text.EndsWith("\\") Then
            Dim iSelectionStart As Integer = tDataPath.SelectionStart
            tDataPath.Text = Microsoft.VisualBasic.Left(tDataPath.Text, Len(tDataPath.Text) - 1)
            tDataPath.SelectionStart = iSelectionStart
        End If

        NewSettings.DataPath = tDataPath.Text
    End Sub

    Private Sub tConnectWebAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tConnectWebAddress.TextChanged
        NewClient.ConnectWebAddress = tConnectWebAddress.Text
    End Sub

    Private Sub tConnectIPAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tConnectIPAddress.TextChanged
        NewClient.ServerIP = tConnectIPAddress.Text
    End Sub

    Private Sub rbDirectConnection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDirectConnection.CheckedChanged
        ' Runs whenever this button's checked state changes, checked or unchecked, and sets the
        ' same value each time; the web button's handler does likewise with False.
        NewClient.DirectConnect = True
    End Sub

    Private Sub rbWebConnection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWebConnection.CheckedChanged
        NewClient.DirectConnect = False
    End Sub

    Private Sub chAutoConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chAutoConnect.CheckedChanged
        NewClient.AutoConnect = chAutoConnect.Checked
    End Sub

    Private Sub chFullScreen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chFullScreen.CheckedChanged
        NewClient.RunFullScreen = chFullScreen.Checked
    End Sub

    Private Sub bSelectPictureEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectPictureEditor.Click
        Dim sFile As String = ""
        ' An empty result leaves the box as it was; a chosen file is stored through
        ' tPictureEditor_TextChanged.
        sFile = General.GetFileToOpen("")
        If sFile.Length > 0 Then
            tPictureEditor.Text = sFile
        End If
    End Sub

    Private Sub tPictureEditor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tPictureEditor.TextChanged
        ' Typed text is stored as it is, with no check that the program exists.
        NewPOSSettings.PictureEditorProgram = tPictureEditor.Text
    End Sub

    Private Sub bSelectHtmlEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSelectHtmlEditor.Click
        Dim sFile As String = ""
        sFile = General.GetFileToOpen("")
        If sFile.Length > 0 Then
            ' Same flow as the picture editor: the assignment reaches the copy through
            ' tHtmlEditor_TextChanged.
            tHtmlEditor.Text = sFile
        End If
    End Sub

    Private Sub tHtmlEditor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tHtmlEditor.TextChanged
        NewPOSSettings.HtmlEditorProgram = tHtmlEditor.Text
    End Sub

End Class

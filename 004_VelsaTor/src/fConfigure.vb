' Lets the user edit the program's configuration in a working copy (NewSettings) and applies it to
' the live Prg objects only when Save is clicked. Load copies the live language, chat server,
' settings and server objects into the copy and fills the controls, and each control's change
' handler writes its value straight back into the copy. Save checks that the data folder exists,
' brings two data files over to a new folder, then copies across each part that differs and writes
' the settings file. Closing compares the live objects with the copy and asks before discarding
' edits.
Imports System.IO
Imports PeltavoSharedClasses.ModGeneral

Public Class fConfigure
    ''' <summary>
    ''' Working copy that every change handler writes to; nothing reaches Prg until bSave_Click
    ''' copies it across.
    ''' </summary>
    Private NewSettings As New SettingsClass
    ''' <summary>
    ''' Set by bSave_Click when any part differs; decides whether the settings file is written.
    ''' </summary>
    Private Modified As Boolean = False
    ''' <summary>
    ''' True until the end of Load; while it is set, the language handler and the connected-client
    ''' guards do nothing as the controls are filled.
    ''' </summary>
    Private Loading As Boolean = True

    ''' <summary>
    ''' If the dialog is cancelled, the previous DataPath is kept, but the trailing backslash is
    ''' still added, e.g. C:\Data becomes C:\Data\. File names are later appended directly to this
    ''' path.
    ''' </summary>
    Private Sub SelectDataPath()
        FolderBrowserDialog1.Description = Prg.Language.Translate("[Select Data File Path]")
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath <> "" Then NewSettings.DataPath = FolderBrowserDialog1.SelectedPath
        If Not NewSettings.DataPath.EndsWith("\") Then NewSettings.DataPath &= "\"
    End Sub

    Private Sub fConfigure_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Gives the copied server an admin user object before the server settings are copied in;
        ' the admin name and password handlers write into it.
        NewSettings.Server.AdminUser = New UserClass
        Prg.Language.CopyTo(NewSettings.Language)
        Prg.ChatServer.CopyTo(NewSettings.ChatServer)
        Prg.Settings.CopyTo(NewSettings)
        Prg.Server.CopyTo(NewSettings.Server)

        'Load form position information
        General.LoadFormPosition(Me, True, False)
        'Translate form
        Prg.Language.TranslateForm(Me)

        'Copy current settings and set textbox contents
        tServerName.Text = Prg.Server.Name
        ' Setting Text fires each box's TextChanged handler, which writes the same value back into
        ' NewSettings; Loading does not block these handlers.
        tRemoteWebAddress.Text = Prg.Server.RemoteWebAddress
        tRemotePassword.Text = Prg.Server.RemotePassword
        tAdminName.Text = Prg.Server.AdminUser.Name
        tAdminPassword.Text = Prg.Server.AdminUser.Password
        chRequirePassword.Checked = Prg.Server.RequirePasswordForClose
        chRequirePassToConfigure.Checked = Prg.Server.RequirePasswordForConfiguration
        chRemoteEnabled.Checked = Prg.Server.RemoteEnabled
        tServerPort.Text = Prg.ChatServer.PortNo
        ' Tag keeps the text shown at load.
        tServerPort.Tag = tServerPort.Text
        tServerPort.Enabled = True

        tBufferSize.Text = Prg.ChatServer.BufferSize
        tBufferSize.Tag = tBufferSize.Text
        tBufferSize.Enabled = True

        ' Prompts at once when no data path is set; cancelling then leaves "\" because an empty
        ' path gets the backslash appended.
        If NewSettings.DataPath = "" Then SelectDataPath()
        ' Fires tDataPath_TextChanged, which normalizes the trailing backslash and stores the path
        ' in NewSettings.
        tDataPath.Text = NewSettings.DataPath
        tDataPath.Tag = tDataPath.Text

        'Load language list into combobox
        General.FillListBoxWithList(Prg.Language.LanguageList(), cbLanguage, False)
        'Set to current language
        cbLanguage.SelectedItem = Prg.Language.CurrentLanguageName
        ' The SelectedItem assignment above ran while Loading was True, so it did not change the
        ' copy's language.
        Loading = False
    End Sub

    ''' <summary>
    ''' Answering No cancels the close, which also skips saving the form position.
    ''' </summary>
    Private Sub fConfigure_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'If any settings are different, confirm unsaving changes
        If Prg.Settings.IsDifferent(NewSettings) Or
            Prg.Language.IsDifferent(NewSettings.Language) Or
            Prg.ChatServer.IsDifferent(NewSettings.ChatServer) Or
            Prg.Server.IsDifferent(NewSettings.Server) Then
            If MsgBox(Prg.Language.Translate("Cancel the modifications?"), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
        If Not e.Cancel Then
            'Save form position
            General.SaveFormPosition(Me, True)
        End If
    End Sub

    Private Sub bCancel_Click(sender As Object, e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

    Private Sub bSave_Click(sender As Object, e As System.EventArgs) Handles bSave.Click
        ' On a missing folder the form stays open with the path text selected for correction.
        If Not Directory.Exists(NewSettings.DataPath) Then
            MsgBox(Prg.Language.Translate("[DirectoryNotFound]") & ":" & vbCrLf & NewSettings.DataPath)
            tDataPath.SelectionStart = 0
            tDataPath.SelectionLength = tDataPath.Text.Length
            tDataPath.Focus()
        Else
            'Save new data path so it can be read on startup, then copy settings and data path to existing CurrentSettings
            If NewSettings.DataPath <> Prg.Settings.DataPath Then
                ' Prg.Settings.DataPath still holds the old folder here, and the copies below rely
                ' on it as their source.
                Prg.Settings.SaveDataPath()
                ' Copies only when the new folder lacks the file and the old one has it, so an
                ' existing file in the new folder is never overwritten.
                If Not File.Exists(NewSettings.DataPath & "IO Server Data.txt") AndAlso File.Exists(Prg.Settings.DataPath & "IO Server Data.txt") Then
                    File.Copy(Prg.Settings.DataPath & "IO Server Data.txt", NewSettings.DataPath & "IO Server Data.txt")
                End If
                If Not File.Exists(NewSettings.DataPath & "Users.txt") AndAlso File.Exists(Prg.Settings.DataPath & "Users.txt") Then
                    File.Copy(Prg.Settings.DataPath & "Users.txt", NewSettings.DataPath & "Users.txt")
                End If
            End If

            ' Chat server, server and language changes set Restart, which triggers the restart
            ' notice after saving.
            If Prg.ChatServer.IsDifferent(NewSettings.ChatServer) Then
                Modified = True
                NewSettings.ChatServer.CopyTo(Prg.ChatServer)
                Prg.Settings.Restart = True
            End If
            If Prg.Server.IsDifferent(NewSettings.Server) Then
                Modified = True
                NewSettings.Server.CopyTo(Prg.Server)
                Prg.Settings.Restart = True
            End If
            If Prg.Language.IsDifferent(NewSettings.Language) Then
                Modified = True
                NewSettings.Language.CopyTo(Prg.Language)
                Prg.Settings.Restart = True
            End If

            'Changes in active variables that can take effect immediately
            If Prg.Settings.IsDifferent(NewSettings) Then
                ' General settings, including DataPath, are copied without requiring a restart;
                ' SaveDataPath runs again so the fixed file gets the path now held by
                ' Prg.Settings.
                Modified = True
                NewSettings.CopyTo(Prg.Settings)
                Prg.Settings.SaveDataPath() 'Data path is read in fixed file
            End If

            'Save settings file and related objects
            If Modified Then
                ' Written only when at least one part changed.
                Prg.Settings.Save(Prg.SettingObjects, Prg.EncryptionKey)

                MsgBox(Prg.Language.Translate("Configuration saved."))
                If Prg.Settings.Restart Then
                    MsgBox(Prg.Language.Translate("[Restart Program for Changes]"))
                End If
                Me.Close()
            Else
                ' With no differences nothing is written, and the form still closes.
                MsgBox(Prg.Language.Translate("[NoModification]") & vbCrLf & Prg.Language.Translate("File not saved."))
                Me.Close()
            End If
        End If
    End Sub

    Private Sub bSelectDataPath_Click(sender As Object, e As System.EventArgs) Handles bSelectDataPath.Click
        SelectDataPath()
        ' Assigning the text runs tDataPath_TextChanged, which stores the path in NewSettings
        ' again.
        tDataPath.Text = NewSettings.DataPath
    End Sub

    Private Sub cbLanguage_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cbLanguage.SelectedIndexChanged
        If Not Loading Then NewSettings.Language.SetLanguageByName(cbLanguage.SelectedItem)
    End Sub

    Private Sub chRemoteEnabled_CheckedChanged(sender As Object, e As System.EventArgs) Handles chRemoteEnabled.CheckedChanged
        NewSettings.Server.RemoteEnabled = chRemoteEnabled.Checked
    End Sub

    Private Sub chRequirePassword_CheckedChanged(sender As Object, e As System.EventArgs) Handles chRequirePassword.CheckedChanged
        NewSettings.Server.RequirePasswordForClose = chRequirePassword.Checked
    End Sub

    Private Sub chRequirePassToConfigure_CheckedChanged(sender As Object, e As System.EventArgs) Handles chRequirePassToConfigure.CheckedChanged
        NewSettings.Server.RequirePasswordForConfiguration = chRequirePassToConfigure.Checked
    End Sub

    Private Sub tAdminName_TextChanged(sender As Object, e As System.EventArgs) Handles tAdminName.TextChanged
        NewSettings.Server.AdminUser.Name = tAdminName.Text
    End Sub

    Private Sub tAdminPassword_TextChanged(sender As Object, e As System.EventArgs) Handles tAdminPassword.TextChanged
        NewSettings.Server.AdminUser.Password = tAdminPassword.Text
    End Sub

    Private Sub tBufferSize_GotFocus(sender As Object, e As System.EventArgs) Handles tBufferSize.GotFocus
        'If there are any clients connected then the valued should not be changed
        If ChatServerClass.AllClients.Count > 0 And Not Loading Then
            tServerPort.Enabled = False
            tBufferSize.Enabled = False
            MsgBox(Prg.Language.Translate("[Can't Modify]"))
        End If
    End Sub

    Private Sub tBufferSize_TextChanged(sender As Object, e As System.EventArgs) Handles tBufferSize.TextChanged
        ' Val reads only the leading number, e.g. "12ab" gives 12 and "ab" gives 0.
        NewSettings.ChatServer.BufferSize = Val(tBufferSize.Text)
    End Sub

    ''' <summary>
    ''' Restores the path shown at load, not the last edit.
    ''' </summary>
    Private Sub tDataPath_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tDataPath.KeyPress
        'if Esc is hit, restore previous setting
        If e.KeyChar = Chr(Keys.Escape) Then tDataPath.Text = tDataPath.Tag
    End Sub

    Private Sub tDataPath_TextChanged(sender As Object, e As System.EventArgs) Handles tDataPath.TextChanged
        'Paths always end with backslash to ensure proper operation
        If Not tDataPath.Text.EndsWith("\") Then
            ' Assigning Text moves the caret, so its position is saved and restored. Appending
            ' re-enters this handler, and that inner pass stores the path.
            Dim i As Integer = tDataPath.SelectionStart 'save cursor position
            tDataPath.Text &= "\" 'add missing backslash
            tDataPath.SelectionStart = i 'restore cursor position
        End If

        'Remove erroneuosly added double "backslash"
        If tDataPath.Text.EndsWith("\\") Then
            Dim i As Integer = tDataPath.SelectionStart 'save cursor position
            ' This assignment re-enters the handler as well, with a single trailing backslash.
            tDataPath.Text = Strings.Left(tDataPath.Text, Len(tDataPath.Text) - 1) '-1 truncates erroneous backslash
            tDataPath.SelectionStart = i 'restore cursor position
        End If

        ' The outermost pass runs last, so the stored value is the normalized text.
        NewSettings.DataPath = tDataPath.Text
    End Sub

    Private Sub tRemotePassword_TextChanged(sender As Object, e As System.EventArgs) Handles tRemotePassword.TextChanged
        NewSettings.Server.RemotePassword = tRemotePassword.Text
    End Sub

    Private Sub tRemoteWebAddress_TextChanged(sender As Object, e As System.EventArgs) Handles tRemoteWebAddress.TextChanged
        NewSettings.Server.RemoteWebAddress = tRemoteWebAddress.Text
    End Sub

    Private Sub tServerName_TextChanged(sender As Object, e As System.EventArgs) Handles tServerName.TextChanged
        NewSettings.Server.Name = tServerName.Text
    End Sub

    Private Sub tServerPort_GotFocus(sender As Object, e As System.EventArgs) Handles tServerPort.GotFocus
        'If there are any clients connected then the valued should not be changed
        If ChatServerClass.AllClients.Count > 0 And Not Loading Then
            tBufferSize.Enabled = False
            tServerPort.Enabled = False
            MsgBox(Prg.Language.Translate("[Can't Modify]"))
        End If
    End Sub

    Private Sub tServerPort_TextChanged(sender As Object, e As System.EventArgs) Handles tServerPort.TextChanged
        ' Val applies here too, so non-numeric text gives port 0.
        NewSettings.ChatServer.PortNo = Val(tServerPort.Text)
    End Sub
End Class

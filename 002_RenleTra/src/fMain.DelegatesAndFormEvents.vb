' Handles the main form's events for a database host program. Request handlers take a string list
' with the reply target first and the parameters after it, and pass them to the form's thread
' through Me.Invoke and stored delegate instances. Startup in fMain_Load takes one of two paths:
' it loads the existing configuration, connects if set to, and opens the database, or it runs the
' initialise wizard and builds a new database from the wizard's data. Clean-database and
' template-import commands set ForceRestart before Application.Restart, so that FormClosing skips
' its confirmation. State is shared through Prg (settings, language, client, DB) and through form
' fields such as ForceRestart, MyIcon and TempLoadingShown.
Imports System.Security.Permissions
Imports System.IO
Imports DBClasses

Partial Public Class fMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Values start at 1, so a default zero value of this enum matches no member.
    ''' </summary>
    Enum eObjectProperty
        Text = 1
        Enabled = 2
        SelectedItem = 3
    End Enum

    ''' <summary>
    ''' Delegate types for the handlers called through Me.Invoke; the Object array given to Invoke
    ''' is bound by position, so it must match these parameter lists in count and order.
    ''' </summary>
    Public Delegate Sub Delegate_EventDBFileUpdatedRecords()

    ''' <summary>
    ''' Most request delegates take the reply target as their first argument, so the handler can
    ''' answer the requester.
    ''' </summary>
    Public Delegate Sub Delegate_ProcessRequestDBDataDelegate(ByVal TempReplyTo As String, ByVal TempRequestedData As String, ByVal TempParameter As String)
    Public Delegate Sub Delegate_ProcessRequestDBFiles(ByVal TempReplyTo As String, ByVal TempList As List(Of String))
    Public Delegate Sub Delegate_ProcessDBUnLockRequestDelegate(ByVal TempReplyTo As String, ByVal TempItemToUnLock As String)
    Public Delegate Sub Delegate_AddTrace(ByVal TempString As String)
    Public Delegate Sub Delegate_ShowPreloadingLabel(ByVal TempVisible As Boolean, ByVal TempText As String)
    ''' <summary>
    ''' Returns a Boolean; when called through Invoke, that result comes back boxed as an Object.
    ''' </summary>
    Public Delegate Function Delegate_VerifyDBUserPasswordDelegate(ByVal TempUserName As String, ByVal TempPassword As String) As Boolean
    Public Delegate Sub Delegate_RemoveDBUserDelegate(ByVal TempUserName As String)
    Public Delegate Sub Delegate_ProcessDBModifyDelegate(ByVal TempReplyTo As String, ByVal TempParameters As String)
    Public Delegate Sub Delegate_ProcessDBCreateCouponsDelegate(ByVal TempReplyTo As String, ByVal TempParameters As String)
    Public Delegate Sub Delegate_ProcessDBTransferObjectToObjectDelegate(ByVal TempReplyTo As String, ByVal TempParameters As String)

    Public Delegate Sub Delegate_Initialise()
    Public Delegate Sub Delegate_ReConnect()

    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '--- DATABASE MANAGEMENT
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub ProcessEventDBModify(ByRef TempList As List(Of String))
        ' Reads index 0 as the reply target and index 1 as the parameters without removing either,
        ' so the list needs at least two items or indexing throws. Invoke blocks until the form's
        ' thread has run the handler.
        Dim TempReplyTo As String = TempList(0)
        Dim TempParameters As String = TempList(1)
        Me.Invoke(ObjDelegate_ProcessDBModifyDelegate, New Object() {TempReplyTo, TempParameters})
    End Sub

    Private Sub ProcessEventDBCreateCoupons(ByRef TempList As List(Of String))
        ' The caller's list loses its first item. For {"c1","p"}, the reply target is "c1" and
        ' TempList(0) then holds "p", which is the same value ProcessEventDBModify reads at index
        ' 1.
        Dim TempReplyTo As String = TempList(0)
        TempList.RemoveAt(0)
        Dim TempParameters As String = TempList(0)
        Me.Invoke(ObjDelegate_ProcessDBCreateCouponsDelegate, New Object() {TempReplyTo, TempParameters})
    End Sub

    Private Sub ProcessEventDBFiles(ByRef TempList As List(Of String))
        ' After the reply target is removed, the same list object, now shortened, goes to the
        ' handler. For {"c1","a.txt","b.txt"}, the handler gets "c1" and {"a.txt","b.txt"}; with
        ' only a reply target, it gets an empty list.
        Dim TempReplyTo As String = TempList(0)
        TempList.RemoveAt(0)
        Me.Invoke(ObjDelegate_ProcessRequestDBFiles, New Object() {TempReplyTo, TempList})
    End Sub

    Private Sub ProcessEventDBTransferObjectToObject(ByRef TempList As List(Of String))
        ' Same unpacking as ProcessEventDBCreateCoupons: remove the reply target, then read the
        ' parameters from the new first item.
        Dim TempReplyTo As String = TempList(0)
        TempList.RemoveAt(0)
        Dim TempParameters As String = TempList(0)
        Me.Invoke(ObjDelegate_ProcessDBTransferObjectToObjectDelegate, New Object() {TempReplyTo, TempParameters})
    End Sub

    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '--- GUI MANAGEMENT
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    '*************************************************************************************************
    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The culture is set before any text is shown or translated.
        Prg.SetCulture()
        ' The balloon strings are set untranslated before Initialise, so an error raised during
        ' Initialise can still show a balloon; they are replaced with translated text once
        ' Initialise has run.
        Prg.ErrorManager.MyNotifyIcon = NotifyIcon1
        Prg.ErrorManager.BalloonTitle = "Peltavo Database"
        Prg.ErrorManager.BalloonText = "An error occured."
        ' Keeps the normal tray icon so timerLoading_Tick can switch back to it after showing the
        ' loading icon.
        MyIcon = NotifyIcon1.Icon

        ' The record statistics labels stay blank until they are filled.
        lTotalRecords.Text = ""
        lDeletedRecords.Text = ""
        lUnoptimizedRecords.Text = ""

        Initialise()

        ' Translation is used only after Initialise, so the balloon title and text are set again
        ' in translated form.
        Prg.ErrorManager.BalloonTitle = Prg.Language.Translate("Peltavo Database")
        Prg.ErrorManager.BalloonText = Prg.Language.Translate("An error occured.")

        'TRANSLATION

        Prg.Language.TranslateForm(Me)
        ' The menus and the tray context menu are translated by their own calls.
        Prg.Language.TranslateMenu(MenuFile)
        Prg.Language.TranslateMenu(MenuCommands)
        Prg.Language.TranslateMenu(ContextMenuStrip1)

        'TRANSLATION

        General.LoadFormPosition(Me, True, False)

        ' The form starts hidden; it is shown again from the tray icon's double-click or its Open
        ' menu item.
        Me.Hide()

        'GETTING THE INITIAL DATABASE CONFIGURATION ======================================================
        If (File.Exists(Prg.Settings.DataPath & "POS Database.txt")) Then
            ' The password file is optional; if it is missing, PHPFileAccess keeps its current
            ' password.
            If (File.Exists(Prg.Settings.DataPath & "PHPFileAccessPwd.txt")) Then
                Dim TempPwd As String = General.LoadBinaryFile(Prg.Settings.DataPath & "PHPFileAccessPwd.txt")
                Prg.PHPFileAccess.Password = TempPwd
            End If

            ' When auto-connect is on, the client connects before the database is opened; the
            ' database opens either way.
            If (Prg.Client.AutoConnect) Then
                Me.Connect()
            End If
            Me.OpenDatabase()

            ' Built after OpenDatabase because it reads the web site base address from the loaded
            ' business data; the scheme is prepended here, so the stored address must not include
            ' one.
            Prg.PHPFileAccess.URL = "HTTP://" & Prg.DB.Business.WebSite.WebSiteBaseAddress
        Else
            'REALLY WEIRD, NEED TO STOP A PROCESS BEFORE STARTING THE NEXT ONE!

            '*******************************************************************
            '*******************************************************************
            '*******************************************************************
            'WITHOUT THIS IT DOESNT WORK !
            Dim TempFormNewDB As New fDBWizInitialise
            ' ShowDialog is modal, so the code below runs only after the wizard closes.
            TempFormNewDB.ShowDialog(Me)
            'WITHOUT THIS IT DOESNT WORK !
            '*******************************************************************
            '*******************************************************************
            'REALLY WEIRD, NEED TO STOP A PROCESS BEFORE STARTING THE NEXT ONE

            Prg.Settings.Save(Prg.SettingObjects)

            ' The tray icon is removed before the new database is built from the wizard's data.
            NotifyIcon1.Dispose()
            ' AllDBData is read from the wizard after it closes; ShowDialog does not dispose the
            ' form, so its data is still there.
            InitialiseDatabase(TempFormNewDB.AllDBData)
        End If

    End Sub

    Private Sub fMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Ok decides whether the close goes ahead or is cancelled.
        Dim Ok As Boolean

        ' During a forced restart, the position save and the prompt are skipped and only the tray
        ' icon is disposed.
        If Not ForceRestart Then
            Ok = True
            General.SaveFormPosition(Me)

            ' On a Windows shutdown there is no prompt, and Ok stays True, so the form closes
            ' without calling Disconnect.
            If Not e.CloseReason = CloseReason.WindowsShutDown Then
                If MsgBox(Prg.Language.Translate("Close Database (any connection to the database will be closed)?"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The client is disconnected only when the user confirms.
                    Prg.Client.Disconnect()

                    Ok = True
                    Prg.ClosedProgram = True
                Else
                    Ok = False
                End If
            End If

            If Ok Then
                ' The tray icon is disposed when the form closes, so it does not remain in the
                ' notification area after exit.
                NotifyIcon1.Dispose()
            Else
                ' Cancelling keeps the form and the connection open.
                e.Cancel = True
            End If
        Else
            NotifyIcon1.Dispose()
        End If

    End Sub

    Private Sub fMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Minimising hides the form, which leaves only the tray icon.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub mConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConnect.Click
        ' The menu item toggles by its own text. Only text equal to the translated "&Connect"
        ' starts a connection; any other text disconnects and resets the UI to the not-connected
        ' state.
        If mConnect.Text = Prg.Language.Translate("&Connect") Then
            Me.Connect()
        Else
            Prg.Client.Disconnect()
            InitialiseUINotConnected()
        End If
    End Sub

    Private Sub mConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mConfigure.Click
        ' The reconnect timer is stopped so that its Tick cannot call Connect while the
        ' configuration dialog is open; nothing here turns it back on.
        TimerConnect.Enabled = False

        fConfigure.ShowDialog()
    End Sub

    Private Sub mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExit.Click
        Me.Close()
    End Sub

    Private Sub mUpdateWebSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mUpdateWebSite.Click
        ' The command runs only when the database reports it is ready; otherwise a message is
        ' shown.
        If Prg.DBReady Then
            Prg.DB.UpdateWebSite()
        Else
            MsgBox(Prg.Language.Translate("The Database is not ready."))
        End If
    End Sub

    Private Sub mCleanDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mCleanDatabase.Click
        Dim TempAnswer As MsgBoxResult

        If Prg.DBReady Then
            TempAnswer = MsgBox(Prg.Language.Translate("Clean the Database?"), MsgBoxStyle.YesNo)
            If TempAnswer = MsgBoxResult.Yes Then
                ' The form is disabled while CleanDB runs to block further clicks, and it is
                ' re-enabled on both answer paths before the next message.
                Me.Enabled = False
                Prg.DB.CleanDB()
                TempAnswer = MsgBox(Prg.Language.Translate("Restart the Database?"), MsgBoxStyle.YesNo)

                If TempAnswer = MsgBoxResult.Yes Then
                    Me.Enabled = True

                    MsgBox(Prg.Language.Translate("DB Cleaned. The program will now restart."))
                    ' ForceRestart must be set before Application.Restart, because the restart
                    ' closes the form and FormClosing would otherwise prompt.
                    ForceRestart = True
                    Application.Restart()
                Else
                    Me.Enabled = True
                    ' The End statement after this message stops the process at once, so
                    ' FormClosing does not run and does not dispose the tray icon.
                    MsgBox(Prg.Language.Translate("DB Cleaned. The program will now end."))
                    End
                End If
            End If
        Else
            MsgBox(Prg.Language.Translate("The Database is not ready."))
        End If
    End Sub

    Private Sub mImportGestionnaireData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportGestionnaireData.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Import Gestionnaire Data?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data"

            If TempPath <> "" Then
                ' A trailing backslash is ensured so the importer can append file names straight
                ' onto the folder path.
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                Dim PrivaVan As New PrivaVanClass
                PrivaVan.Import(TempPath)

                ' The program ends after the import, so it starts again with the imported data.
                MsgBox("Done.")
                End

            End If

        End If
    End Sub

    Private Sub fUpdateOldData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fUpdateOldData.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Update Gestionnaire Data?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data"

            If TempPath <> "" Then
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                Dim BenUpdater As New BenUpdaterClass
                ' Same pattern as the import command: a fixed folder, a trailing backslash, then
                ' the program ends after the update.
                BenUpdater.Update(TempPath)

                MsgBox("Done.")
                End

            End If

        End If
    End Sub

    Private Sub mImportOldClients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportOldClients.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Overwrite Persons Data with old clients?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data"

            If TempPath <> "" Then
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                ' Existing persons are discarded and the person ID counter is reset to zero before
                ' the clients are imported, so the import starts from an empty list.
                Prg.DB.Business.Persons = New List(Of PersonClass)
                Prg.DB.Business.PersonIDCount = 0
                PrivaVan.ImportClients(TempPath)

                MsgBox("Done.")
                End
            End If
        End If
    End Sub

    Private Sub mImportOldInvoices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportOldInvoices.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Overwrite Invoices Data with old invoices?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data"

            If TempPath <> "" Then
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                ' Unlike the other import commands, this one does not end the program after the
                ' import.
                PrivaVan.ImportInvoices(TempPath)

                MsgBox("Done.")
            End If
        End If
    End Sub

    Private Sub mImportUpdateOldAchats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportUpdateOldAchats.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Import Achats?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            ' This path already ends in a backslash, so the check below adds nothing.
            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data\"

            If TempPath <> "" Then
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                Dim PrivaVan As New PrivaVanClass
                PrivaVan.ImportAchats(TempPath)

                MsgBox("Done.")
            End If
        End If
    End Sub

    Private Sub mImportOldSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportOldSuppliers.Click
        Dim TempAnswer As MsgBoxResult = MsgBox("Import Fournisseurs?", MsgBoxStyle.YesNo)

        If TempAnswer = MsgBoxResult.Yes Then
            Dim TempPath As String = ""

            TempPath = "Z:\Backups\Business 3.0\Valise\Copy of Data\"

            If TempPath <> "" Then
                If TempPath.EndsWith("\") = False Then TempPath &= "\"

                Dim PrivaVan As New PrivaVanClass
                PrivaVan.ImportOldSuppliers(TempPath)

                ' The database is cleaned after the supplier import and before the program ends.
                Prg.DB.CleanDB()
                MsgBox("Done.")
                End
            End If
        End If
    End Sub
    Private Sub mExportInitialData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExportInitialData.Click
        Dim TempPath As String = ""
        ' An empty path skips the export.
        TempPath = General.GetFileToSave()

        If TempPath <> "" Then
            ' Four named entries are serialised together as one dictionary. Stores(0) needs at
            ' least one store to exist, or indexing throws.
            Dim TempList As New Dictionary(Of String, Object)

            TempList.Add("Business.ShippingGrid", Prg.DB.Business.ShippingGrid)
            TempList.Add("Business.ShippingLocations", Prg.DB.Business.ShippingLocations)
            TempList.Add("Business.Taxes", Prg.DB.Business.Taxes)
            TempList.Add("Prg.DB.Business.Stores(0).InvoiceTemplates", Prg.DB.Business.Stores(0).InvoiceTemplates)

            General.SaveBinaryFile(TempPath, General.Serialize(TempList))
        End If

    End Sub

    Private Sub mExportWebSiteTemplates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExportWebSiteTemplates.Click
        fTemplatePacker.ShowDialog(Me)
    End Sub

    Private Sub chRawData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chRawData.CheckedChanged
        ' The current record is shown again when the raw-data option changes.
        ShowRecord(hscrollRecords.Value)
    End Sub

    Private Sub hscrollRecords_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hscrollRecords.ValueChanged
        ' The text box mirrors the scroll bar, and ShowRecord gets that number back through Val.
        tRecordNo.Text = hscrollRecords.Value.ToString
        ShowRecord(CInt(Val(tRecordNo.Text)))
    End Sub

    Private Sub listCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listCategories.SelectedIndexChanged
        ' The properties list is rebound to the properties of the selected category.
        listProperties.DataSource = Prg.DB.DBFile.GetProperties(listCategories.Text)
    End Sub

    Private Sub listRecordData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listRecordData.SelectedIndexChanged
        ' The show-date button is enabled only while a line of record data is selected.
        tsShowDate.Enabled = (listRecordData.SelectedIndex > -1)
    End Sub

    Private Sub tRecordNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tRecordNo.KeyPress
        If e.KeyChar = vbCr Then
            ' Val returns 0 for empty or non-numeric text. With a minimum of 1, entering nothing
            ' and pressing Enter shows the not-found message.
            Dim TempNo As Integer = CInt(Val(tRecordNo.Text))

            If TempNo >= hscrollRecords.Minimum And TempNo <= Prg.DB.DBFile.TotalRecords Then
                hscrollRecords.Value = TempNo
            Else
                MsgBox("Record number " & TempNo.ToString & " does not exist.")
            End If
        End If

        ' Keys other than digits and backspace, Enter included, are replaced with a null
        ' character, so the box accepts only digits and backspace.
        If Char.IsDigit(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub tsShowDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsShowDate.Click
        If Me.listRecordData.SelectedIndex > -1 Then
            ' The selected line is parsed with Val, truncated to Long and read as a binary
            ' DateTime value.
            MsgBox(DateTime.FromBinary(CLng(Val(listRecordData.Text))).ToString)
        End If
    End Sub

    Private Sub bSearchByUID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchByUID.Click
        Dim TempUID As String
        TempUID = InputBox("Enter UID:")

        ' A cancelled, empty or non-positive entry skips the search.
        If Val(TempUID) > 0 Then
            Dim TempIndex As Integer = 1
            Dim TempData As List(Of String)
            Dim FoundData As Boolean = False
            TempData = New List(Of String)

            ' Scans records from 1 upward until GetRecord returns an empty list. The second line
            ' must be "UID: " followed by exactly the typed text, so "7" matches "UID: 7" but not
            ' "UID: 007".
            Do
                TempData = GetRecord(TempIndex)
                If (TempData.Count > 1) Then
                    If TempData(1).StartsWith("UID: ") Then
                        If TempData(1).Substring("UID: ".Length) = TempUID Then
                            FoundData = True
                            ShowRecord(TempIndex)
                            hscrollRecords.Value = TempIndex
                        End If
                    End If
                End If

                ' Messages are pumped on every index that is a multiple of 50, so the form stays
                ' responsive during long scans; for example, 100 / 50 = 2 equals Int(2).
                TempIndex = TempIndex + 1
                If TempIndex / 50 = Int(TempIndex / 50) Then
                    Application.DoEvents()
                End If
            Loop Until TempData.Count = 0 Or FoundData

            If Not FoundData Then
                MsgBox("Record not found")
            End If
        End If
    End Sub

    Private Sub TimerConnect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerConnect.Tick
        ' The timer is disabled before Connect, so each enable gives one connection attempt.
        TimerConnect.Enabled = False
        Connect()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' The form is shown before its state is set to Normal, which restores it when it was
        ' hidden after being minimised.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    Private Sub NotifyIcon1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        ' The tooltip text is set again in translated form whenever the mouse moves over the icon.
        NotifyIcon1.Text = Prg.Language.Translate("Peltavo Database")
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Me.Focus()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Prg.ErrorManager.ShowErrors()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        MenuRequestedClose = True
        Me.Close()
    End Sub

    Private Sub timerLoading_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerLoading.Tick
        ' Each tick swaps between the loading icon and the saved icon, so the tray icon blinks
        ' while the timer runs.
        TempLoadingShown = Not TempLoadingShown

        If TempLoadingShown Then
            NotifyIcon1.Icon = My.Resources.Loading
        Else
            NotifyIcon1.Icon = MyIcon
        End If
    End Sub
    Private Sub mCleanFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mCleanFiles.Click
        If Prg.DBReady Then
            Dim TempAllReferencedObjects As New List(Of Object)
            ' Collects the file names of every referenced object whose runtime type name is
            ' exactly DBClasses.FileClass; subclasses do not match this string comparison.
            TempAllReferencedObjects = Prg.DB.Business.GetAllReferencedObjects()

            Dim TempFileNames As New List(Of String)
            For Each TempObject In TempAllReferencedObjects
                If TempObject.GetType.ToString = "DBClasses.FileClass" Then
                    Dim TempFile As FileClass = CType(TempObject, FileClass)
                    TempFileNames.Add(TempFile.FileName)
                End If
            Next

            Dim TempList As New List(Of String)
            TempList = General.GetAllFiles(Prg.Settings.DataPath & "Files\")

            ' Entries without a backslash are removed. The loop runs backwards so that RemoveAt
            ' does not shift items that are still to be checked.
            For TempIndex = TempList.Count - 1 To 0 Step -1
                If TempList(TempIndex).Contains("\") = False Then TempList.RemoveAt(TempIndex)
            Next

            Dim NewList As New List(Of String)

            For Each TempString In TempList
                Dim TempName As String = TempString

                ' Thumbnails are mapped back to their source name before the check, so
                ' "sub\pic-thumb.jpg" is kept when "sub\pic.jpg" is referenced. List.Contains
                ' compares names exactly and is case-sensitive.
                If TempName.Contains("-thumb") Then
                    TempName = TempName.Replace("-thumb", "")
                End If

                If TempFileNames.Contains(TempName) = False Then
                    NewList.Add(TempString)
                End If
            Next

            If NewList.Count > 0 Then
                ' Every unused file is listed and preselected before the cleanup dialog opens. The
                ' count is assigned as a number and converted to text.
                General.FillListBoxWithList(NewList, fCleanFiles.listFiles)
                fCleanFiles.lTotal.Text = NewList.Count

                For i = 0 To fCleanFiles.listFiles.Items.Count - 1
                    fCleanFiles.listFiles.SetSelected(i, True)
                Next

                fCleanFiles.ShowDialog()
            Else
                MsgBox(Prg.Language.Translate("No unused file found."))
            End If
        Else
            MsgBox(Prg.Language.Translate("The Database is not ready."))

        End If
    End Sub
    Private Sub bSearchClassName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSearchClassName.Click
        Dim TempUID As String
        ' Cancelling or entering nothing gives an empty string. Contains("") is always true, so
        ' the first record whose first line starts with "{" then matches.
        TempUID = InputBox("Enter ClassName:")
        Dim TempIndex As Integer = 1
        Dim TempData As New List(Of String)
        Dim FoundData As Boolean = False

        Do
            TempData = GetRecord(TempIndex)
            If (TempData.Count > 1) Then
                If TempData(0).StartsWith("{") Then
                    ' The match is a case-insensitive substring search on the record's first line.
                    If TempData(0).ToLower.Contains(TempUID.ToLower) Then
                        FoundData = True
                        ShowRecord(TempIndex)
                        hscrollRecords.Value = TempIndex
                    End If
                End If
            End If

            TempIndex = TempIndex + 1
            ' As in the UID search, messages are pumped on every 50th index.
            If TempIndex / 50 = Int(TempIndex / 50) Then
                Application.DoEvents()
            End If
        Loop Until TempData.Count = 0 Or FoundData

        If Not FoundData Then
            MsgBox("Record not found")
        End If
    End Sub

    Private Sub mCreateTemplatePack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mCreateTemplatePack.Click
        If Prg.DBReady Then
            fTemplatePacker.ShowDialog(Me)
        Else
            MsgBox(Prg.Language.Translate("The Database is not ready."))
        End If
    End Sub

    Private Sub mImportTemplatePack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mImportTemplatePack.Click
        If Prg.DBReady Then
            ' Reset clears the state from a previous run, so Imported reflects only this dialog.
            fTemplateImporter.Reset()
            fTemplateImporter.ShowDialog(Me)
            If fTemplateImporter.Imported Then
                Cursor.Current = Cursors.WaitCursor
                ' After an import the database is cleaned, both template forms are disposed, and
                ' ForceRestart is set so that the restart skips the closing prompt.
                Prg.DB.CleanDB()
                Cursor.Current = Cursors.Default

                MsgBox(Prg.Language.Translate("The database will now restart."))
                fTemplateImporter.Dispose()
                fTemplatePacker.Dispose()
                ForceRestart = True
                Application.Restart()
            End If
        Else
            MsgBox(Prg.Language.Translate("The Database is not ready."))
        End If
    End Sub
End Class

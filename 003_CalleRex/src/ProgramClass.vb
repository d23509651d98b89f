''' <summary>
''' Holds the program-wide state and start-up sequence, plus small helper types: a column and row
''' pair, a control that relays modification notices as an event, an empty lock type and a named
''' in-memory clipboard. ProgramClass.Initialise must run first. It creates the settings, language,
''' client and POS settings objects and registers them with UI in SettingObjects, so that one
''' settings-file load or save visits each of them. It then wires the shared DBClass to the
''' communications object and to UI, resolves the resource and data paths, loads the configuration
''' and fills the grid image and tooltip dictionaries keyed by column name. Several steps read and
''' write through Prg rather than Me, so those values land in whatever Prg refers to.
''' </summary>
Public Class GridLocationClass
    Public Column As Integer = 0
    Public Row As Integer = 0
End Class
Public Class ObjectMonitorClass
    Inherits Control
    ''' <summary>
    ''' Holds the object from the most recent notice passed to ModifiedObjectDelegate; each notice
    ''' overwrites it.
    ''' </summary>
    Public MonitoredObject As Object = Nothing

    Public Event ObjectModified(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    Public Delegate Sub Delegate_ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
    ''' <summary>
    ''' A ready-made delegate to ModifiedObjectDelegate; passing it to this control's Invoke runs
    ''' the handler, and so the ObjectModified event, on the thread that created the handle in New.
    ''' </summary>
    Public ObjDelegate_ModifiedObjectDelegate As New Delegate_ModifiedObjectDelegate(AddressOf ModifiedObjectDelegate)
    ''' <summary>
    ''' Stores the data before raising the event, so handlers can also read it through
    ''' MonitoredObject. TempData is ByRef, so a handler that reassigns it changes the caller's
    ''' variable, while MonitoredObject keeps the value from before the event.
    ''' </summary>
    Private Sub ModifiedObjectDelegate(ByVal TempObjectName As String, ByVal TempPropertyName As String, ByVal TempWorkUID As Long, ByVal TempParentWorkUID As Integer, ByRef TempData As Object)
        MonitoredObject = TempData
        RaiseEvent ObjectModified(TempObjectName, TempPropertyName, TempWorkUID, TempParentWorkUID, TempData)
    End Sub
    Public Sub New()
        ' Forces the window handle to exist at construction even though the control is never shown
        ' or parented, because Invoke on a control needs a handle; the handle belongs to the
        ' thread that constructs the object.
        CreateHandle()
    End Sub
End Class
Public Class LockObjectClass
End Class
''' <summary>
''' Application-private store of objects by name, separate from the system clipboard, holding one
''' entry per name.
''' </summary>
Public Class MyClipboardClass
    Private Data As New Collection
    ''' <summary>
    ''' Removes any earlier entry with the same name first, because Collection.Add throws on a
    ''' duplicate key. VB Collection keys ignore case, so "Row" and "row" share one slot.
    ''' </summary>
    Public Sub SetData(ByRef TempData As Object, ByVal TempName As String)
        If Data.Contains(TempName) Then
            Data.Remove(TempName)
        End If
        Data.Add(TempData, TempName)
    End Sub
    ''' <summary>
    ''' Returns Nothing for an unknown name, so a caller cannot tell a missing entry from a stored
    ''' Nothing.
    ''' </summary>
    Public Function GetData(ByVal TempName As String) As Object
        If Data.Contains(TempName) Then
            Return Data.Item(TempName)
        Else
            Return Nothing
        End If
    End Function
End Class
Public Class ProgramClass
    Public SerialCode As String = ""
    Public RegistrationInfos As String
    Public DemoObject As conDemo = Nothing
    ''' <summary>
    ''' Set by the request timeout handler; RequestClass.GetRequest checks it to stop waiting and
    ''' return Nothing.
    ''' </summary>
    Public ProgramEnded As Boolean = False
    ''' <summary>
    ''' Shared error sink; SettingsClass.Load reports read failures here instead of throwing.
    ''' </summary>
    Public ErrorManager As ErrorManagerClass = New ErrorManagerClass With {.BalloonText = "An error occured."}
    Public RootNameSpace As String = "CalleRex"
    Public ProgramPath As String = ""
    Public ResourcePath As String = ""
    Public Settings As SettingsClass = Nothing
    Public Language As LanguageClass = Nothing
    Public Client As ClientClass = Nothing
    Public POSSettings As POSSettingsClass = Nothing
    Public Predicates As DBClasses.PredicatesClass
    Public Communications As CommunicationsClass = Nothing
    Public DB As DBClass = New DBClass
    Public CurrentSalesRep As DBClasses.SalesRepClass = Nothing
    Public CurrentStore As DBClasses.StoreClass = Nothing
    Public EditMode As Boolean = False
    ''' <summary>
    ''' Each entry must expose SetSettings and GetSettings, because SettingsClass.Load and Save call
    ''' them late-bound on every entry, in list order.
    ''' </summary>
    Public SettingObjects As New List(Of Object)
    Public UI As New UIClass
    ''' <summary>
    ''' Keyed by grid column name; GridToolTipTexts uses the same keys, so a column's image and
    ''' tooltip are found together.
    ''' </summary>
    Public GridButtonImagesCollection As New Dictionary(Of String, Object)
    Public GridToolTipTexts As New Dictionary(Of String, Object)
    Public MyClipboard As New MyClipboardClass
    Public IconFormsDelay As Integer = 500
    ''' <summary>
    ''' Order matters. Settings and Language must exist before InitialisePaths, which loads the
    ''' language file and the data path, and the tooltip texts are translated only after that. A
    ''' second call would throw, because Dictionary.Add rejects a key that is already present.
    ''' </summary>
    Public Sub Initialise()
        DemoObject = New conDemo
        Predicates = New DBClasses.PredicatesClass
        Settings = New SettingsClass
        Language = New LanguageClass
        Client = New ClientClass
        POSSettings = New POSSettingsClass
        ' Registration order is the order in which settings are applied on load and written on
        ' save.
        SettingObjects.Add(Settings)
        SettingObjects.Add(Language)
        SettingObjects.Add(Client)
        SettingObjects.Add(POSSettings)
        SettingObjects.Add(UI)
        ' One CommunicationsClass instance is shared with DB, and DB and UI each receive a
        ' reference to the other.
        Prg.Communications = New CommunicationsClass
        Prg.DB.Communications = Prg.Communications
        Prg.DB.SetUI(UI)
        UI.SetDBClass(Prg.DB)
        InitialisePaths()
        ' Prompts only if the data path is still empty. After InitialisePaths it is always set,
        ' because that method ends the program when the user cancels.
        LoadDataPath()

        ' If the settings file cannot be loaded, the configuration dialog is shown modally, and
        ' Initialise continues only after it closes.
        LoadConfiguration()

        'Fill icons that will be used by the forms and controls inside each form.
        GridButtonImagesCollection.Add("colRemove", fHolder.picRemove.Image)
        GridButtonImagesCollection.Add("colClose", fHolder.picClose.Image)
        GridButtonImagesCollection.Add("colAdd", fHolder.picAdd.Image)
        ' colAddCopy reuses the plain add image; only its tooltip differs.
        GridButtonImagesCollection.Add("colAddCopy", fHolder.picAdd.Image)
        GridButtonImagesCollection.Add("colAddToBasket", fHolder.picBasket.Image)
        GridButtonImagesCollection.Add("colAddToInvoice", fHolder.picAddToInvoice.Image)
        GridButtonImagesCollection.Add("colAddToGroup", fHolder.picAddToGroup.Image)
        GridButtonImagesCollection.Add("colShow", fHolder.picZoomShadow.Image)
        GridButtonImagesCollection.Add("colPerson", fHolder.picPersonShadow.Image)
        GridButtonImagesCollection.Add("colCall", fHolder.picPhone.Image)
        GridButtonImagesCollection.Add("colEdit", fHolder.picEdit.Image)
        GridButtonImagesCollection.Add("colSendEmail", fHolder.picSendEmail.Image)
        GridButtonImagesCollection.Add("colGoToWebSite", fHolder.picWebSite.Image)
        GridButtonImagesCollection.Add("colToggle", fHolder.picToggle.Image)
        ' The printer image comes from an image list by key; ImageList.Images returns Nothing for
        ' an unknown key, and Nothing would then be stored here.
        GridButtonImagesCollection.Add("colPrint", fHolder.ilButtonPictures25.Images("Printer"))
        GridButtonImagesCollection.Add("colMoveUp", fHolder.picMoveUp.Image)
        GridButtonImagesCollection.Add("colMoveDown", fHolder.picMoveDown.Image)

        ' Tooltips are translated once, at start-up, so a later language change does not update
        ' them.
        GridToolTipTexts.Add("colRemove", Prg.Language.Translate("Remove"))
        GridToolTipTexts.Add("colClose", Prg.Language.Translate("Close"))
        GridToolTipTexts.Add("colAdd", Prg.Language.Translate("Add this item"))
        GridToolTipTexts.Add("colAddCopy", Prg.Language.Translate("Add a copy of this item"))
        GridToolTipTexts.Add("colAddToBasket", Prg.Language.Translate("Add to basket"))
        GridToolTipTexts.Add("colAddToInvoice", Prg.Language.Translate("Add to invoice"))
        GridToolTipTexts.Add("colAddToGroup", Prg.Language.Translate("Add to group"))
        GridToolTipTexts.Add("colShow", Prg.Language.Translate("Go to this item"))
        GridToolTipTexts.Add("colPerson", Prg.Language.Translate("Go to this person"))
        GridToolTipTexts.Add("colCall", Prg.Language.Translate("Dial"))
        GridToolTipTexts.Add("colEdit", Prg.Language.Translate("Modify"))
        GridToolTipTexts.Add("colSendEmail", Prg.Language.Translate("Send eMail"))
        GridToolTipTexts.Add("colGoToWebSite", Prg.Language.Translate("Go to this web site"))
        GridToolTipTexts.Add("colToggle", Prg.Language.Translate("Toggle"))
        GridToolTipTexts.Add("colPrint", Prg.Language.Translate("Print"))
        GridToolTipTexts.Add("colMoveUp", Prg.Language.Translate("Move up"))
        GridToolTipTexts.Add("colMoveDown", Prg.Language.Translate("Move down"))
    End Sub
    ''' <summary>
    ''' Resources sit in a Resources folder beside the executable, and program files go in the
    ''' per-user local application data folder. The data path comes from the registry first. If none
    ''' is stored, the user picks a folder, which is saved back; cancelling ends the process. The
    ''' settings file name is set before Load combines DataPath and SettingsDataFile.
    ''' </summary>
    Sub InitialisePaths()
        Prg.ResourcePath = Application.ExecutablePath
        ' For example, C:\App\Prog.exe becomes C:\App\Resources\. The string passed to
        ' LastIndexOfAny becomes a character array, so either slash counts as a separator.
        Prg.ResourcePath = Prg.ResourcePath.Substring(0, Prg.ResourcePath.LastIndexOfAny("\/")) + "\Resources\"

        Prg.ProgramPath = Application.LocalUserAppDataPath
        If Not Prg.ProgramPath.EndsWith("\") Then
            Prg.ProgramPath += "\"
        End If

        ' The language file must load before any Translate call below, including the prompts about
        ' the data path.
        LoadLanguageFile()

        Prg.Settings.LoadDataPath()
        Prg.Settings.SettingsDataFile = "POS Data.txt"

        If Prg.Settings.DataPath = "" Then
            SelectDataPath()
            If Prg.Settings.DataPath <> "" Then
                Prg.Settings.SaveDataPath()
            Else
                ' End stops the process at once, without closing forms or running the rest of
                ' Initialise.
                MsgBox(Prg.Language.Translate("Operation canceled, the POS will now end."))
                End
            End If
        End If
        ' Load returns False when the settings file still does not exist after the copy attempt.
        ' Read errors inside Load are only logged, so they do not end the program here.
        If Not Prg.Settings.Load(Prg.SettingObjects) Then
            MsgBox(Prg.Language.Translate("fServer->Load: Could not load file: ") + Prg.Settings.DataPath + Prg.Settings.SettingsDataFile)
            End
        End If
    End Sub
    Private Sub LoadLanguageFile()
        Prg.Language.Load(Prg.ResourcePath + "Language.txt")
    End Sub
    ''' <summary>
    ''' Falls back to General.SelectDataPath, starting in the all-users application data folder, and
    ''' writes the result to the registry even if it is empty.
    ''' </summary>
    Private Sub LoadDataPath()
        If Prg.Settings.DataPath = "" Then
            Prg.Settings.DataPath = General.SelectDataPath("[Select Data File Path]", Application.CommonAppDataPath, Application.CommonAppDataPath)
            Prg.Settings.SaveDataPath()
        End If
    End Sub
    Private Sub LoadConfiguration()
        If Not Prg.Settings.Load(Prg.SettingObjects) Then
            Prg.Settings.DataPath = Prg.Settings.DataPath
            fConfigure.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Leaves Settings.DataPath either empty, when nothing was chosen, or ending in a backslash so
    ''' file names can be appended directly; for example, D:\Data becomes D:\Data\.
    ''' </summary>
    Private Sub SelectDataPath()
        Dim TempDialog As New FolderBrowserDialog
        TempDialog.Description = Prg.Language.Translate("[Select Data File Path]")
        TempDialog.ShowDialog()
        If TempDialog.SelectedPath <> "" Then
            Prg.Settings.DataPath = TempDialog.SelectedPath
            If Not Prg.Settings.DataPath.EndsWith("\") Then
                Prg.Settings.DataPath += "\"
            End If
        Else 'Cancel caused false result.
            Prg.Settings.DataPath = ""
        End If
    End Sub
    ''' <summary>
    ''' Each TempDictionary entry is an encoded message, and item 0 of what General.DecodeMessage
    ''' returns serves as its key. TempList strings that match no existing key are appended as
    ''' one-item encoded messages. Content is not updated inside the second loop, so a string that
    ''' appears twice in TempList is appended twice.
    ''' </summary>
    Public Sub FillDictionary(ByRef TempDictionary As List(Of String), ByRef TempList As List(Of String))
        Dim TempString As String = ""
        'Add the items of TempList that aren't in the dictionary yet.
        Dim Content As New List(Of String)
        Dim TempItem As String
        For Each TempString In TempDictionary
            TempItem = General.DecodeMessage(TempString).Item(0)
            If Not Content.Contains(TempItem) Then
                Content.Add(TempItem)
            End If
        Next
        For Each TempString In TempList
            If Not Content.Contains(TempString) Then
                Dim TempListItem As New List(Of String)
                TempListItem.Add(TempString)
                TempDictionary.Add(General.EncodeMessage(TempListItem))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sets number and date formatting for the current thread to en-US, whatever the Windows
    ''' regional settings; other threads keep their own culture.
    ''' </summary>
    Public Sub SetCulture()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Deletes each file directly inside the Temp folder under the data path, except the warning
    ''' note. Subfolders are left alone, and a file that cannot be deleted, such as one still open,
    ''' is skipped silently. GetFiles throws if the Temp folder does not exist.
    ''' </summary>
    Public Sub DeleteTempFiles()
        For Each MyFile As String In IO.Directory.GetFiles(Prg.Settings.DataPath + "Temp")
            ' The note is recognised by an exact, case-sensitive match on the full path as
            ' GetFiles returns it.
            If MyFile <> Prg.Settings.DataPath + "Temp\WARNING All files from this folder will be deleted.txt" Then
                Try
                    IO.File.Delete(MyFile)
                Catch ex As Exception
                End Try
            End If
        Next
    End Sub
    ''' <summary>
    ''' Reads the word file from the resources folder on every call and joins the picked words with
    ''' no separator, so "red", "sky" and "cat" give "redskycat". Words may repeat, and a count of
    ''' zero or less returns an empty string.
    ''' </summary>
    Public Function GetRandomWords(ByVal TempNumberOfWords As Integer) As String
        Dim TempString As String = ""
        Dim WordsList As New List(Of String)
        General.LoadListFromFile(Prg.ResourcePath + "RandomWords.txt", WordsList, "")
        For TempField = 1 To TempNumberOfWords
            TempString += WordsList(General.GetRandomNumber(0, WordsList.Count - 1))
        Next
        Return TempString
    End Function
    ''' <summary>
    ''' Only one copy menu exists at a time: the previous one is unhooked and disposed before a new
    ''' one is built.
    ''' </summary>
    Private LastListBoxMenu As ContextMenuStrip = Nothing
    ''' <summary>
    ''' Only hooks the right-click; the menu itself is built on each right-click. Calling this twice
    ''' for the same list box adds the handler twice.
    ''' </summary>
    Public Sub AddListBoxContextMenu(ByRef TempList As ListBox)
        AddHandler TempList.MouseUp, AddressOf EventListBoxItemClicked
    End Sub
    ''' <summary>
    ''' The sender is the menu, whose Tag holds the list box set in EventListBoxItemClicked. After
    ''' copying, the handler is unhooked and the list box's menu is cleared, so the next right-click
    ''' builds a fresh one.
    ''' </summary>
    Private Sub EventCopyClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs)
        Dim MyList As ListBox = sender.Tag
        Clipboard.SetText(MyList.SelectedItem)
        Dim TempMenu As ContextMenuStrip = MyList.ContextMenuStrip
        RemoveHandler TempMenu.ItemClicked, AddressOf EventCopyClicked
        MyList.ContextMenuStrip = Nothing
    End Sub
    ''' <summary>
    ''' Acts only on right-clicks while an item is selected. A right-click does not change a ListBox
    ''' selection, so the copied item is the one already selected.
    ''' </summary>
    Private Sub EventListBoxItemClicked(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Logic for deciding when you show the menu, what items are in it etc.
            If sender.SelectedIndex > -1 Then
                If LastListBoxMenu IsNot Nothing Then
                    RemoveHandler LastListBoxMenu.ItemClicked, AddressOf EventCopyClicked
                    LastListBoxMenu.Dispose()
                End If
                Dim TempMenu As New ContextMenuStrip
                LastListBoxMenu = TempMenu
                TempMenu.Items.Add("&Copy")
                Dim MyList As ListBox = CType(sender, ListBox)
                TempMenu.Tag = MyList
                ' Attaching the menu to the list box lets EventCopyClicked find it and clear it
                ' later.
                sender.ContextMenuStrip = TempMenu
                AddHandler TempMenu.ItemClicked, AddressOf EventCopyClicked
                ' The menu opens at the mouse position relative to the list box.
                TempMenu.Show(sender, e.X, e.Y)
            End If
        End If
    End Sub
    Public Sub New()
        RegistrationInfos = "[YARRRegistrationInformations                                                                                                                                                      "
    End Sub
End Class

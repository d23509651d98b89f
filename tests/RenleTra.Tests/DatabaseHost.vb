Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs RenleTra's own code in an AppDomain of its own, so that each use gets fresh program
''' globals (ModGeneral.Prg). Application.Restart, which ends InitialiseDatabase, finds no entry
''' assembly there and throws instead of starting a process; message boxes are closed as they open.
''' </summary>
Public Class DatabaseHost
    Inherits MarshalByRefObject

    Public Shared Function Create() As DatabaseHost
        Dim TempDomain As AppDomain = AppDomain.CreateDomain("RenleTra" & Guid.NewGuid.ToString("N"), Nothing, AppDomain.CurrentDomain.SetupInformation)
        Return CType(TempDomain.CreateInstanceAndUnwrap(GetType(DatabaseHost).Assembly.FullName, GetType(DatabaseHost).FullName), DatabaseHost)
    End Function

    Public Shared Function ExeFolder() As String
        Return Path.GetDirectoryName(New Uri(GetType(DatabaseHost).Assembly.CodeBase).LocalPath) & "/"
    End Function

    ''' <summary>
    ''' RenleTra runs from its own build folder, beside its own Resources; a test project that
    ''' doesn't copy RenleTra.exe (CalleRex.Tests, whose Resources are CalleRex's) loads it from there.
    ''' </summary>
    Public Shared Function ProgramFolder() As String
        Return ExeFolder() & "../../../../002_RenleTra/src/bin/Debug/"
    End Function

    Public Sub New()
        AddHandler AppDomain.CurrentDomain.AssemblyResolve, Function(TempSender, TempArgs) If(TempArgs.Name.StartsWith("RenleTra,"), Assembly.LoadFrom(ProgramFolder() & "RenleTra.exe"), Nothing)
    End Sub

    Private Function Prg() As Object
        Return GetType(RenleTra.fMain).Assembly.GetType("RenleTra.ModGeneral").GetField("Prg").GetValue(Nothing)
    End Function

    ''' <summary>
    ''' fMain.InitialiseDatabase with the data the four wizard pages give (a Canadian store in
    ''' Quebec, English and French), in DataPath; the web files go to WebPath. The settings it saves
    ''' connect to VelsaTor on ServerPort as "DB". BaseAddress is the web site's, without "HTTP://".
    ''' </summary>
    Public Sub InitialiseDatabase(ByVal DataPath As String, ByVal WebPath As String, ByVal BusinessName As String, Optional ByVal ServerPort As Integer = 5001, Optional ByVal BaseAddress As String = "shop.example/")
        Dim TempPrg As Object = Prg()
        TempPrg.ResourcePath = ProgramFolder() & "Resources/"
        TempPrg.Settings.DataPath = DataPath
        TempPrg.Settings.SettingsDataFile = "DataBase Data.txt"
        TempPrg.Language.Load(TempPrg.ResourcePath & "Language.txt")
        File.Copy(TempPrg.ResourcePath & "Initial Data/DataBase Data.txt", DataPath & "DataBase Data.txt", True)
        TempPrg.Settings.Load(TempPrg.SettingObjects, "")
        TempPrg.Client.PortNo = ServerPort

        Dim TempBasicInfos As New Dictionary(Of String, Object) From {{"OwnerName", "Ann Roy"}, {"UserID", "Ann"}, {"UserPassword", "secret"},
            {"BusinessName", BusinessName}, {"UseMetric", True}, {"Languages", New List(Of String)({"English", "Français"})}}
        Dim TempLocation As New Dictionary(Of String, Object) From {{"Country", "Canada"}, {"State", "Quebec"}}
        Dim TempWebInfos As New Dictionary(Of String, Object) From {{"BaseAddress", BaseAddress}, {"WebFilesLocalPath", WebPath},
            {"InfosRequestsEmail", "info@shop.example"}, {"OrdersEmail", "orders@shop.example"}, {"TraskcingRequiredAmount", 100D},
            {"PaypalEmail", ""}, {"MemberLoginActivated", False}}
        Dim TempData As New Collection
        TempData.Add(TempBasicInfos, "BasicInfos")
        TempData.Add(TempLocation, "Location")
        TempData.Add(TempWebInfos, "WebInfos")

        Dim TempMain As New RenleTra.fMain
        TempPrg.ErrorManager.MyNotifyIcon = GetType(RenleTra.fMain).GetProperty("NotifyIcon1", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(TempMain)
        Dim TempCloser As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler TempCloser.Tick, Sub()
                                        For Each TempForm As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                            If TempForm.GetType.Name.Contains("MessageBox") Then TempForm.Close()
                                        Next
                                    End Sub
        Try
            GetType(RenleTra.fMain).GetMethod("InitialiseDatabase", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(TempMain, New Object() {TempData})
        Catch ex As TargetInvocationException When TypeOf ex.InnerException Is NotSupportedException
            'Application.Restart
        End Try
        TempCloser.Dispose()
        TempMain.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the database file as fMain.OpenDatabase does and returns the business name, the
    ''' stores' count, the first store's default shipping location and the taxes of Quebec.
    ''' </summary>
    Public Function OpenDatabase(ByVal DataPath As String) As String()
        Dim TempBusiness As Object = LoadBusiness(DataPath)
        Return New String() {TempBusiness.Name, TempBusiness.Stores.Count.ToString, TempBusiness.Stores(0).Address.DefaultShippingLocation.Name(0),
                             TempBusiness.SalesReps(0).ID, TempBusiness.WebSite.Templates.Count.ToString}
    End Function

    ''' <summary>
    ''' The Business as fMain.OpenDatabase loads it from the database file. An Object: where
    ''' RenleTra is loaded from its own folder it brings its own copy of DBClasses; the caller's
    ''' AppDomain receives it by value as its own DBClasses.BusinessClass.
    ''' </summary>
    Public Function LoadBusiness(ByVal DataPath As String) As Object
        Dim TempPrg As Object = Prg()
        TempPrg.DB.DBFile = New RenleTra.DBFileClass
        TempPrg.DB.DBFile.FileName = DataPath & "POS Database.txt"
        TempPrg.DB.Business = New DBClasses.BusinessClass
        TempPrg.DB.LoadDB(Nothing)
        Return TempPrg.DB.Business
    End Function

    ''' <summary>
    ''' Opens the database, renames the business as a modification does (a record appended), then
    ''' cleans it as File > Clean Database does. Returns the objects' count and the file's length
    ''' before, and the file's length after.
    ''' </summary>
    Public Function CleanDatabase(ByVal DataPath As String, ByVal NewName As String) As Long()
        Dim TempPrg As Object = Prg()
        OpenDatabase(DataPath)
        TempPrg.DB.Business.Name = NewName
        TempPrg.DB.ModifyObjectDirect(TempPrg.DB.Business)
        Dim TempCount As Long = RenleTra.DBFileClass.AllObjects.Count
        Dim TempLength As Long = New FileInfo(DataPath & "POS Database.txt").Length
        TempPrg.DB.CleanDB()
        Return New Long() {TempCount, TempLength, New FileInfo(DataPath & "POS Database.txt").Length}
    End Function

    ''' <summary>
    ''' The two forms of the File menu's template packs on the database of DataPath: fTemplatePacker
    ''' packs WebPath's files with Preview as its picture and Copyright into PackFile; then the web
    ''' site's index.html is removed, fTemplateImporter imports PackFile and the database is cleaned,
    ''' as the menu does. Their dialogs are answered as a user would. Returns the names of the pack's
    ''' files, the copyright the importer shows once browsed to the pack, and whether index.html is back.
    ''' </summary>
    Public Function PackAndImportTemplates(ByVal DataPath As String, ByVal WebPath As String, ByVal Preview As String, ByVal PackFile As String, ByVal Copyright As String) As String()
        Dim TempPrg As Object = Prg()
        TempPrg.ResourcePath = ExeFolder() & "Resources/"
        TempPrg.Settings.DataPath = DataPath
        TempPrg.Settings.SettingsDataFile = "DataBase Data.txt"
        TempPrg.Language.Load(TempPrg.ResourcePath & "Language.txt")
        TempPrg.Settings.Load(TempPrg.SettingObjects, "")
        OpenDatabase(DataPath)

        Dim TempAnswers As New Queue(Of String)({WebPath.TrimEnd("/"c), Preview, PackFile, PackFile})
        Dim TempAnswered As New List(Of Windows.Forms.Form)
        Dim TempTimer As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
        AddHandler TempTimer.Tick, Sub() AnswerDialogs(TempAnswers, TempAnswered)
        Dim TempPacker As New RenleTra.fTemplatePacker
        TempPacker.Show()
        TempPacker.Controls.Find("tCopyright", True)(0).Text = Copyright
        For Each TempButton As String In {"bBrowseBaseDirectory", "bSelectTemplatePreview", "bPackFiles"}
            Click(TempPacker, TempButton)
        Next
        TempPacker.Close()
        Dim TempPack As Dictionary(Of String, Object) = New DBClasses.ClientServerGeneralClass().DeSerialize(File.ReadAllText(PackFile, Text.Encoding.GetEncoding(1252)), True)

        File.Delete(WebPath & "index.html")
        Dim TempImporter As New RenleTra.fTemplateImporter
        TempImporter.Show()
        TempImporter.Reset()
        Click(TempImporter, "bBrowseFile")
        Dim TempCopyright As String = TempImporter.Controls.Find("tCopyright", True)(0).Text
        Click(TempImporter, "bImportTemplate")
        If TempImporter.Imported Then TempPrg.DB.CleanDB()
        TempTimer.Dispose()

        Dim TempResult As New List(Of String)(CType(TempPack("Files"), Dictionary(Of String, String)).Keys)
        TempResult.Add(TempCopyright)
        TempResult.Add(File.Exists(WebPath & "index.html").ToString)
        Return TempResult.ToArray
    End Function

    Private Shared Sub Click(ByVal TempForm As Windows.Forms.Form, ByVal TempButton As String)
        TempForm.GetType.GetMethod(TempButton & "_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(TempForm, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Message boxes: Yes, else closed. Folder and file dialogs: the next answer, then OK.
    ''' </summary>
    Private Shared Sub AnswerDialogs(ByVal TempAnswers As Queue(Of String), ByVal TempAnswered As List(Of Windows.Forms.Form))
        For Each TempForm As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
            Dim TempButtons As List(Of Windows.Forms.Button) = TempForm.Controls.OfType(Of Windows.Forms.Button).ToList()
            If TempForm.GetType.Name.Contains("MessageBox") Then
                Dim TempYes As Windows.Forms.Button = TempButtons.FirstOrDefault(Function(TempItem) TempItem.Text.Replace("&", "") = "Yes")
                If TempYes Is Nothing Then TempForm.Close() Else TempYes.PerformClick()
            ElseIf TempForm.GetType.Name = "DialogForm" AndAlso Not TempAnswered.Contains(TempForm) Then
                TempAnswered.Add(TempForm)
                Dim TempPath As String = TempAnswers.Dequeue()
                For Each TempControl As Windows.Forms.Control In TempForm.Controls
                    If TempControl.GetType.Name = "FolderBrowserTreeView" Then
                        CType(TempControl.GetType.GetField("parentDialog", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(TempControl), Windows.Forms.FolderBrowserDialog).SelectedPath = TempPath
                    ElseIf TypeOf TempControl Is Windows.Forms.ComboBox AndAlso CType(TempControl, Windows.Forms.ComboBox).DropDownStyle = Windows.Forms.ComboBoxStyle.DropDown Then
                        TempControl.Text = TempPath
                    End If
                Next
                TempButtons.First(Function(TempItem) {"OK", "Open", "Save"}.Contains(TempItem.Text.Replace("&", ""))).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Invoices.txt in DataPath as ConfirmInvoice saves an invoice twice under one number, left as
    ''' a save that stops between its append and the marking of the replaced record leaves it. Returns
    ''' the count of the index as a new SimpleDBClass loads it and the notes of the invoice it gives.
    ''' </summary>
    Public Function LoadInvoicesAfterInterruptedSave(ByVal DataPath As String) As String()
        Prg().ErrorManager.MyNotifyIcon = New Windows.Forms.NotifyIcon
        Dim TempQuickData As String = New DBClasses.ClientServerGeneralClass().EncodeMessage(New List(Of String)({"2024", "5", "1"}))
        Dim TempInvoices As New RenleTra.SimpleDBClass With {.File = DataPath & "Invoices.txt"}
        For Each TempNotes As String In {"first", "second"}
            TempInvoices.SaveRecord("20240501-001", New DBClasses.InvoiceClass With {.InvoiceNumber = "20240501-001", .Notes = TempNotes}, {"UID", "WorkUID", "DateCreated", "DateModified"}, True, TempQuickData)
        Next
        Using TempStream As New FileStream(DataPath & "Invoices.txt", FileMode.Open)
            TempStream.WriteByte(AscW("!"c))
        End Using

        TempInvoices = New RenleTra.SimpleDBClass With {.File = DataPath & "Invoices.txt"}
        Dim TempCount As Integer = TempInvoices.Index.Count
        Return New String() {TempCount.ToString, CType(TempInvoices.LoadRecord("20240501-001"), DBClasses.InvoiceClass).Notes}
    End Function

    Public Function CountObjects() As Long
        Return RenleTra.DBFileClass.AllObjects.Count
    End Function
End Class

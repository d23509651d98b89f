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
    ''' connect to VelsaTor on ServerPort as "DB".
    ''' </summary>
    Public Sub InitialiseDatabase(ByVal DataPath As String, ByVal WebPath As String, ByVal BusinessName As String, Optional ByVal ServerPort As Integer = 5001)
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
        Dim TempWebInfos As New Dictionary(Of String, Object) From {{"BaseAddress", "shop.example/"}, {"WebFilesLocalPath", WebPath},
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
End Class

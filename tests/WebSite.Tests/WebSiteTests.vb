Imports System.IO
Imports System.Net
Imports System.Threading
Imports RenleTra
Imports Xunit

''' <summary>
''' Both fields are Shared and read once through GetValue(Nothing). Every test therefore changes the
''' same Prg, and the fixture's settings stay in place for all tests.
''' </summary>
Module RenleTraGlobals
    ''' <summary>
    ''' RenleTra's own Prg and General (its module ModGeneral is Friend to the program).
    ''' </summary>
    Public ReadOnly Prg As ProgramClass = GetType(ProgramClass).Assembly.GetType("RenleTra.ModGeneral").GetField("Prg").GetValue(Nothing)
    Public ReadOnly General As DBClasses.ClientServerGeneralClass = GetType(ProgramClass).Assembly.GetType("RenleTra.ModGeneral").GetField("General").GetValue(Nothing)
End Module

''' <summary>
''' Starts the web site stand-in once on a free loopback port, and points RenleTra's PHPFileAccess,
''' local web files and web stats folders at it.
''' </summary>
Public Class WebSiteFixture
    ''' <summary>
    ''' A new folder under the temp path for each fixture. It ends with a separator so subfolder
    ''' names can be appended directly.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "WebSiteTests" & Guid.NewGuid.ToString("N")) & Path.DirectorySeparatorChar
    Public ReadOnly Address As String

    Public Sub New()
        ' Port 0 makes the system choose a free port. The listener is stopped at once so the site
        ' can bind that port.
        Dim TempListener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        TempListener.Start()
        Dim TempPort As Integer = CType(TempListener.LocalEndpoint, IPEndPoint).Port
        TempListener.Stop()

        ' Serves files from Root's Server folder with the password that the tests set on
        ' PHPFileAccess. The thread is marked background so it does not keep the test process
        ' running.
        Dim TempThread As New Thread(Sub() WebSite.WebSite.Serve(TempPort, Root & "Server", "secret"))
        TempThread.IsBackground = True
        TempThread.Start()
        Address = "http://127.0.0.1:" & TempPort & "/"
        ' Up to 50 tries, 100 ms apart, for about 5 seconds in total. A WebException without a
        ' response means nothing is listening yet.
        For k = 1 To 50
            Try
                Using TempClient As New WebClient
                    TempClient.DownloadString(Address)
                End Using
            Catch ex As WebException When ex.Response IsNot Nothing
                Exit For
            Catch ex As WebException
                Thread.Sleep(100)
            End Try
        Next

        ' Errors go to the balloon, not to a message box that would wait for a click.
        Prg.ErrorManager.MyNotifyIcon = New NotifyIcon
        ' Points PHPFileAccess at the same port the site listens on.
        Prg.PHPFileAccess.URL = "HTTP://127.0.0.1:" & TempPort & "/"
        Prg.Settings.WebFilesPath = Root & "Local" & Path.DirectorySeparatorChar
        Prg.DB.WebStats.WebStatsPath = Root & "Data" & Path.DirectorySeparatorChar & "WebStats" & Path.DirectorySeparatorChar
        ' A business with one product, P1 named Tea, so order lines with ID P1 get a product name.
        Prg.DB.Business = New DBClasses.BusinessClass
        Prg.DB.Business.Products.Add(New DBClasses.ProductClass With {.ID = "P1", .Name = New List(Of String) From {"Tea"}})
    End Sub
End Class

Public Class WebSiteTests
    Implements IClassFixture(Of WebSiteFixture)

    Private ReadOnly Site As WebSiteFixture
    Private ReadOnly Server As String
    Private ReadOnly Local As String
    Private ReadOnly Stats As String

    ''' <summary>
    ''' Two orders as the site's order page writes them.
    ''' </summary>
    Private Const Orders As String = "[OrderNo]" & vbLf & "1001" & vbLf & "[GMTDate]" & vbLf & "2026-12-01 15:30:00" & vbLf &
        "[Name]" & vbLf & "Jane Roe" & vbLf & "[ShippingAmount]" & vbLf & "12.5" & vbLf & "[Notes]" & vbLf & "Door[LF]Thanks" & vbLf &
        "[ID]" & vbLf & "P1" & vbLf & "[Quantities]" & vbLf & "2,0" & vbLf & "[BundleQuantities]" & vbLf & "1,6" & vbLf &
        "[Prices]" & vbLf & "3.5,18" & vbLf & "[EndProduct]" & vbLf & "[EndOrder]" & vbLf &
        "[OrderNo]" & vbLf & "1002" & vbLf & "[GMTDate]" & vbLf & "2026-12-02 09:00:00" & vbLf &
        "[ID]" & vbLf & "P1" & vbLf & "[Quantities]" & vbLf & "1" & vbLf & "[BundleQuantities]" & vbLf & "1" & vbLf &
        "[Prices]" & vbLf & "3.5" & vbLf & "[EndProduct]" & vbLf & "[EndOrder]" & vbLf

    ''' <summary>
    ''' xUnit makes a new instance per test, so the three folders are emptied and the orders file
    ''' rewritten, and no test sees another's changes. The password is reset because one test sets a
    ''' wrong one.
    ''' </summary>
    Public Sub New(ByVal TempFixture As WebSiteFixture)
        Site = TempFixture
        Server = Site.Root & "Server/"
        Local = Site.Root & "Local/"
        Stats = Site.Root & "Data/WebStats/"
        For Each TempFolder In {Server, Local, Stats}
            If Directory.Exists(TempFolder) Then Directory.Delete(TempFolder, True)
            Directory.CreateDirectory(TempFolder)
        Next
        Prg.PHPFileAccess.Password = "secret"
        ' The site's orders file, which every order call reads or changes.
        WriteFile(Server & "TempFiles/SoldItems.txt", Orders)
    End Sub

    Private Sub WriteFile(ByVal TempFileName As String, ByVal TempText As String)
        ' Creates any missing folders of the path first, so nested names such as Old/x.txt can be
        ' written.
        Directory.CreateDirectory(Path.GetDirectoryName(TempFileName))
        File.WriteAllText(TempFileName, TempText)
    End Sub

    ''' <summary>
    ''' A web orders search as the POS sends it, answered by a WebOrdersDataClass of Prg.DB that has
    ''' read nothing yet.
    ''' </summary>
    Private Function WebOrders(ByVal TempCommand As String, Optional ByVal TempOrderNumber As String = Nothing) As Object
        ' The command and the optional order number are packed into one CustomSearchParameter with
        ' the program's own General.EncodeMessage. CustomSearch selects the web orders handler.
        Dim TempSearch As New DBClasses.SearchClass
        Dim TempParameters As New List(Of String) From {TempCommand}
        If TempOrderNumber IsNot Nothing Then TempParameters.Add(TempOrderNumber)
        TempSearch.CustomSearch = "WebOrders"
        TempSearch.CustomSearchParameter = General.EncodeMessage(TempParameters)
        ' A new WebOrdersDataClass per call, so each answer comes from the site's file rather than
        ' data kept by an earlier call. The result is Object because [GetWebOrders] returns a
        ' dictionary and the other commands return text.
        Return New WebOrdersDataClass With {.DB = Prg.DB}.GetWebOrdersData(TempSearch)
    End Function

    <Fact>
    Public Sub GetWebOrders_ReadsTheSitesOrdersFile()
        Dim TempOrders As Dictionary(Of String, DBClasses.WebOrderClass) = WebOrders("[GetWebOrders]")

        ' Keys appear in file order.
        Assert.Equal({"1001", "1002"}, TempOrders.Keys)
        Assert.Equal("Jane Roe", TempOrders("1001").Name)
        ' The [LF] in the stored notes becomes CRLF.
        Assert.Equal("Door" & vbCrLf & "Thanks", TempOrders("1001").Notes)
        Assert.Equal(12.5D, TempOrders("1001").ShippingAmount)
        Assert.Equal("Tea", TempOrders("1001").Products(0).Name)
        ' Order 1001's line lists quantities 2 and 0, but only one quantity comes back, and it is
        ' 2.
        Assert.Equal(2, TempOrders("1001").Products(0).Quantities.Single.Quantity)
        Assert.False(TempOrders("1001").QuantitiesHaveBeenProcessed)
    End Sub

    <Fact>
    Public Sub OrderMarksAndRemoval_ChangeTheSitesOrdersFile()
        ' Each mark answers "OK" and is then checked by reading the orders again from the site.
        Assert.Equal("OK", WebOrders("[MarkWebOrderAsProcessed]", "1001"))
        Assert.True(CType(WebOrders("[GetWebOrders]"), Dictionary(Of String, DBClasses.WebOrderClass))("1001").QuantitiesHaveBeenProcessed)

        Assert.Equal("OK", WebOrders("[MarkWebOrderAsUnProcessed]", "1001"))
        Assert.False(CType(WebOrders("[GetWebOrders]"), Dictionary(Of String, DBClasses.WebOrderClass))("1001").QuantitiesHaveBeenProcessed)

        ' After the removal only 1001 is left in the file.
        Assert.Equal("OK", WebOrders("[RemoveOrder]", "1002"))
        Assert.Equal({"1001"}, CType(WebOrders("[GetWebOrders]"), Dictionary(Of String, DBClasses.WebOrderClass)).Keys)
    End Sub

    <Fact>
    Public Sub OrderCalls_AnswerTheSitesError_AndLeaveTheFile()
        ' The site's error text comes back as the call's answer.
        Assert.Equal("Order not found: 9999", WebOrders("[RemoveOrder]", "9999"))
        Prg.PHPFileAccess.Password = "wrong"
        Assert.Equal("Wrong password.", WebOrders("[MarkWebOrderAsProcessed]", "1001"))
        ' With the wrong password DownloadFile returns an empty string, and the file on the site
        ' keeps its original text.
        Assert.Equal("", Prg.PHPFileAccess.DownloadFile("TempFiles/SoldItems.txt"))
        Assert.Equal(Orders, File.ReadAllText(Server & "TempFiles/SoldItems.txt"))
    End Sub

    ''' <summary>
    ''' Local web files and web stats against the server's: an old page, a page and a folder the
    ''' server lacks, a file only the server has, the site's own orders, and new and changed stats.
    ''' </summary>
    Private Sub WriteSites()
        ' Server side: index.php differs from the local copy, Old exists only here, and the stats
        ' have one changed month and one month missing locally.
        WriteFile(Server & "index.php", "old")
        WriteFile(Server & "Old/x.txt", "x")
        WriteFile(Server & "WebStats/2026/11/Stats.txt", "11 new")
        WriteFile(Server & "WebStats/2026/12/Stats.txt", "12")
        WriteFile(Local & "index.php", "new")
        WriteFile(Local & "Data/Settings.php", "settings")
        ' The local orders file is empty, yet the site's orders must survive synchronizing.
        WriteFile(Local & "TempFiles/SoldItems.txt", "")
        WriteFile(Local & "WebStats/.htaccess", "Deny from all")
        ' The local stats folder has only the month that differs from the server's.
        WriteFile(Stats & "2026/11/Stats.txt", "11 old")
    End Sub

    <Fact>
    Public Sub GetSynchronizePreview_ListsWhatASynchronizeWouldDo()
        WriteSites()

        ' Each list key names an action. Paths are relative to their roots and use forward
        ' slashes.
        Dim TempPreview As Dictionary(Of String, List(Of String)) = Prg.PHPFileAccess.GetSynchronizePreview(New CancelProcessClass)

        ' TempFiles exists on both sides, so only Data is listed. SoldItems.txt appears in no list
        ' even though the copies differ.
        Assert.Equal({"Data"}, TempPreview("Directories to add"))
        Assert.Equal({"Data/Settings.php", "WebStats/.htaccess"}, TempPreview("Files to add"))
        Assert.Equal({"index.php"}, TempPreview("Files to modify"))
        Assert.Equal({"Old/x.txt"}, TempPreview("Files to remove"))
        Assert.Equal({"Old"}, TempPreview("Directories to remove"))
        ' Stats flow the other way: the server's WebStats are fetched into the local stats folder,
        ' so the server-only month is added locally and the differing month is modified.
        Assert.Equal({"2026/12"}, TempPreview("Local WebStats directories to add"))
        Assert.Equal({"2026/12/Stats.txt"}, TempPreview("Local WebStats files to add"))
        Assert.Equal({"2026/11/Stats.txt"}, TempPreview("Local WebStats files to modify"))
    End Sub

    <Fact>
    Public Sub Synchronize_SendsTheWebFiles_FetchesTheStats_AndKeepsTheSitesOrders()
        WriteSites()

        Dim TempResult As Dictionary(Of String, List(Of String)) = Prg.PHPFileAccess.Synchronize(New CancelProcessClass)

        ' The result uses the same keys as the preview.
        Assert.Equal({"index.php"}, TempResult("Files to modify"))
        Assert.Equal("new", File.ReadAllText(Server & "index.php"))
        Assert.Equal("settings", File.ReadAllText(Server & "Data/Settings.php"))
        Assert.False(Directory.Exists(Server & "Old"))
        ' The site's orders file is unchanged even though the local copy is empty.
        Assert.Equal(Orders, File.ReadAllText(Server & "TempFiles/SoldItems.txt"))
        Assert.Equal("11 new", File.ReadAllText(Stats & "2026/11/Stats.txt"))
        Assert.Equal("12", File.ReadAllText(Stats & "2026/12/Stats.txt"))
        ' Once synchronized, a fresh preview finds nothing to do in any list.
        Assert.All(Prg.PHPFileAccess.GetSynchronizePreview(New CancelProcessClass).Values, Sub(TempList) Assert.Empty(TempList))
    End Sub

    <Fact>
    Public Sub Synchronize_Cancelled_DoesNothing()
        WriteSites()

        ' With Cancel set before the start, every list is empty and the server's file keeps its
        ' old text.
        Dim TempResult As Dictionary(Of String, List(Of String)) = Prg.PHPFileAccess.Synchronize(New CancelProcessClass With {.Cancel = True})

        Assert.All(TempResult.Values, Sub(TempList) Assert.Empty(TempList))
        Assert.Equal("old", File.ReadAllText(Server & "index.php"))
    End Sub

    <Fact>
    Public Sub GetRemoteAddress_FindsTheAddressVelsaTorPublished()
        Dim TempIP As String = ""
        Dim TempPort As String = ""
        Dim TempError As String = ""

        ' VelsaTor's UpdateRemoteIP request: the page answers the caller's address.
        Using TempClient As New WebClient
            ' Calling the page with the password and a port publishes the caller's address, and
            ' the page answers with it.
            Assert.Equal("127.0.0.1", TempClient.DownloadString(Site.Address & "RemoteAddress.php?password=secret&port=5001"))
        End Using

        ' GetRemoteAddress reads the published address and port from the same page into its
        ' reference arguments and leaves the error empty.
        Assert.True(New DBClasses.ClientServerGeneralClass().GetRemoteAddress(Site.Address & "RemoteAddress.php", TempIP, TempPort, TempError))
        Assert.Equal({"127.0.0.1", "5001", ""}, {TempIP, TempPort, TempError})
    End Sub
End Class

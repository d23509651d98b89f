Imports DBClasses
Imports Xunit

''' <summary>
''' A point of sale's session with RenleTra through VelsaTor.
''' </summary>
<Collection("Sessions")>
Public Class SessionTests
    Implements IClassFixture(Of SessionFixture)

    Private ReadOnly Fixture As SessionFixture

    Public Sub New(ByVal TempFixture As SessionFixture)
        Fixture = TempFixture
    End Sub

    ''' <summary>
    ''' PosClient's constructor already waits for [RequestSalesRepPassword]; the sales rep's ID and
    ''' password are then sent separated by a NUL character and must give "[OK]".
    ''' </summary>
    Public Shared Function LogIn(ByVal Fixture As SessionFixture, ByVal TempName As String, Optional ByVal TempMonitor As Boolean = False) As PosClient
        Dim TempPos As New PosClient(Fixture.Port, TempName, TempMonitor)
        Assert.Equal("[OK]", TempPos.Request("[SalesRepPassword]", "Ann" & vbNullChar & "secret", "SalesRepPassword"))
        Return TempPos
    End Function

    <Fact>
    Public Sub SalesRepPassword_WrongRightAgain_GivesSalesRepStoreThenAlreadyLoggedIn()
        ' This test builds the client itself rather than using LogIn, because it has to send a
        ' wrong password first.
        Using TempPos As New PosClient(Fixture.Port, "Pos1")
            Assert.Equal("[Wrong]", TempPos.Request("[SalesRepPassword]", "Ann" & vbNullChar & "wrong", "SalesRepPassword"))
            Assert.Equal("[OK]", TempPos.Request("[SalesRepPassword]", "Ann" & vbNullChar & "secret", "SalesRepPassword"))
            ' WaitFor drops every message it skips, so [DBReady], [SetSalesRep] and [SetStore]
            ' must be awaited in the order in which they arrive.
            PosClient.WaitFor("[DBReady]")
            Dim TempSalesRep As SalesRepClass = PosClient.General.DeSerialize(PosClient.WaitFor("[SetSalesRep]")(1), True)
            Assert.Equal("Ann Roy", TempSalesRep.Person.Name)
            Dim TempStore As StoreClass = PosClient.General.DeSerialize(PosClient.WaitFor("[SetStore]")(1), True)
            Assert.Equal("Canada Post", TempStore.DefaultShippingService)
            ' A third attempt with the right password, once the login has succeeded, must be
            ' refused as already logged in.
            Assert.Equal("[AlreadyLoggedIn]", TempPos.Request("[SalesRepPassword]", "Ann" & vbNullChar & "secret", "SalesRepPassword"))
        End Using
    End Sub

    <Fact>
    Public Sub DataRequests_GiveTheBusinessAndAnObject()
        Using TempPos As PosClient = LogIn(Fixture, "Pos1")
            ' The [SetSalesRep] that follows the login supplies the WorkUID that is asked for
            ' below.
            Dim TempSalesRep As SalesRepClass = PosClient.General.DeSerialize(PosClient.WaitFor("[SetSalesRep]")(1), True)
            Dim TempBusiness As BusinessClass = TempPos.RequestData("Business")
            Assert.Equal("Test Shop", TempBusiness.Name)
            Dim TempObject As SalesRepClass = TempPos.RequestData("ObjectFromWorkUID", TempSalesRep.WorkUID.ToString)
            Assert.Equal("Ann", TempObject.ID)
        End Using
    End Sub

    <Fact>
    Public Sub MultipleObjects_WithARemovedProduct_GivesTheOthers()
        ' Monitoring is on because AddProduct waits for [DBObjectModified].
        Using TempPos As PosClient = LogIn(Fixture, "Pos1", True)
            Dim TempBusiness As BusinessClass = TempPos.RequestData("Business")
            Dim TempProduct As ProductClass = SearchInvoiceWebSiteTests.AddProduct(TempPos)
            ' As CalleRex's DBClass.RemoveObject removes it, while another point of sale still shows it.
            Assert.Equal("[DBEditOK]", TempPos.Request("[DBRemoveObject]", PosClient.General.EncodeMessage(New List(Of String)({TempBusiness.WorkUID.ToString, "Products", TempProduct.WorkUID.ToString, "0"})), "ModifyResult"))
            ' As CalleRex's DBClass.GetObjectsFromWorkUIDs asks for them.
            Dim TempObjects As Collection = TempPos.RequestData("Multiple Objects", PosClient.General.EncodeMessage(New List(Of String)({TempBusiness.WorkUID.ToString, TempProduct.WorkUID.ToString})))
            Assert.Equal("Test Shop", CType(TempObjects(TempBusiness.WorkUID.ToString), BusinessClass).Name)
        End Using
    End Sub

    <Fact>
    Public Sub Thumbnail_OfASavedJpgPicture_IsNotEmpty()
        Using TempPos As PosClient = LogIn(Fixture, "Pos1", True)
            ' GetThumbnail takes the file WorkUIDs as an encoded list nested inside the encoded
            ' request.
            Dim TempFileWorkUID As String = SearchInvoiceWebSiteTests.AddPicture(TempPos, SearchInvoiceWebSiteTests.AddProduct(TempPos))
            ' As CalleRex's DBClass.GetThumbnail asks for it (conProductGeneralInfos, conProductPictures).
            Dim TempThumbnails As Collection = PosClient.General.DeSerialize(TempPos.Request("[Data]", PosClient.General.EncodeMessage(New List(Of String)({"GetThumbnail", PosClient.General.EncodeMessage(New List(Of String)({TempFileWorkUID}))})), "Thumbnail"), True)
            ' Each thumbnail is a string stored under its file's WorkUID.
            Assert.NotEmpty(CStr(TempThumbnails(TempFileWorkUID)))
        End Using
    End Sub

End Class

''' <summary>
''' A modification by one point of sale, with its own database since it changes it.
''' </summary>
<Collection("Sessions")>
Public Class ModifyTests
    Implements IClassFixture(Of SessionFixture)

    ''' <summary>
    ''' This class has a fixture of its own, so the rename and the restart below do not affect the
    ''' other classes' database.
    ''' </summary>
    Private ReadOnly Fixture As SessionFixture

    Public Sub New(ByVal TempFixture As SessionFixture)
        Fixture = TempFixture
    End Sub

    <Fact>
    Public Sub Modify_LockedObject_IsSentToMonitorsAndKeptAfterRestart()
        Dim TempWorkUID As String
        ' Pos2 monitors and Pos1 does not; since all messages go to one queue, the
        ' [DBObjectModified] awaited below reaches it through Pos2.
        Using TempWatcher As PosClient = SessionTests.LogIn(Fixture, "Pos2", True), TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1")
            TempWorkUID = CType(TempPos.RequestData("Business"), BusinessClass).WorkUID.ToString
            Assert.Equal("[DBLockOK]", TempPos.Request("[Lock]", TempWorkUID, "LockResult"))
            ' While Pos1 holds the lock, Pos2 must be refused it.
            Assert.Equal("[NoLock]", TempWatcher.Request("[Lock]", TempWorkUID, "LockResult"))

            ' As CalleRex's DBClass.ModifyObject sends one property.
            Dim TempName As String = "=" & DBClasses.DBClasses.GetShortProperties(New BusinessClass)("Name").ToString
            TempPos.Client.SendValue("[DBModify]", PosClient.General.EncodeMessage(New List(Of String)({"List", TempWorkUID, TempWorkUID, TempName, "Renamed Shop", "[-]"})))
            PosClient.WaitFor("[DBObjectModified]", "DBClasses.BusinessClass:" & TempWorkUID)
        End Using

        ' RenleTra is killed and started again; the new PosClient keeps asking for the database
        ' connection for up to 60 s while it starts.
        Fixture.StopDatabase()
        Fixture.StartDatabase()
        Using TempPos As PosClient = SessionTests.LogIn(Fixture, "Pos1")
            ' The name must have been saved to disk, since a freshly started process reads it
            ' back.
            Assert.Equal("Renamed Shop", CType(TempPos.RequestData("Business"), BusinessClass).Name)
        End Using
    End Sub

End Class

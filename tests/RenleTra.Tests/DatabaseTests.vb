Imports System.IO
Imports Xunit

<Collection("Sessions")>
Public Class DatabaseTests

    <Fact>
    Public Sub InitialiseDatabase_FromTheWizardsData_OpensAgain()
        ' Each test works in a folder of its own, named with a new GUID, so runs never share
        ' files, and the Finally block deletes it even when an assert fails.
        Dim TempFolder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
        Directory.CreateDirectory(TempFolder & "data")
        Try
            DatabaseHost.Create().InitialiseDatabase(TempFolder & "data/", TempFolder & "web\", "Test Shop")
            Assert.True(File.Exists(TempFolder & "data/POS Database.txt"))

            Dim TempOpened As String() = DatabaseHost.Create().OpenDatabase(TempFolder & "data/")
            ' Assert.Equal compares the arrays item by item, so both the count and the order of
            ' the five values OpenDatabase returns must match what InitialiseDatabase wrote.
            Assert.Equal({"Test Shop", "1", "Canada, Québec", "Ann", "1"}, TempOpened)
        Finally
            Directory.Delete(TempFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub CleanDatabase_KeepsABackup_AndReopensWithTheSameRecords()
        Dim TempFolder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
        Directory.CreateDirectory(TempFolder & "data")
        Try
            DatabaseHost.Create().InitialiseDatabase(TempFolder & "data/", TempFolder & "web\", "Test Shop")
            ' Only the relation between the three returned numbers is checked: item 0 must equal
            ' the object count after reopening, and item 2 must be below item 1.
            Dim TempCleaned As Long() = DatabaseHost.Create().CleanDatabase(TempFolder & "data/", "Clean Shop")
            ' Exactly one file may match the backup pattern, so a second backup, or none, fails
            ' the test.
            Assert.Single(Directory.GetFiles(TempFolder & "data", "POS Database.txt.*.bak"))
            Assert.True(TempCleaned(2) < TempCleaned(1))

            ' One host opens the database and then counts it, so CountObjects counts what this
            ' OpenDatabase loaded from the cleaned file.
            Dim TempHost As DatabaseHost = DatabaseHost.Create()
            Assert.Equal("Clean Shop", TempHost.OpenDatabase(TempFolder & "data/")(0))
            Assert.Equal(TempCleaned(0), TempHost.CountObjects())
        Finally
            Directory.Delete(TempFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Invoices_AfterASaveStoppedBeforeMarkingTheOldRecord_LoadTheNewOne()
        Dim TempFolder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
        Directory.CreateDirectory(TempFolder)
        Try
            ' Only an empty folder is needed here; the expected pair is what the host's own
            ' interrupted save leaves to be loaded.
            Assert.Equal({"1", "second"}, DatabaseHost.Create().LoadInvoicesAfterInterruptedSave(TempFolder))
        Finally
            Directory.Delete(TempFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub TemplatePack_PacksTheSitesOwnFiles_AndImportsThem()
        Dim TempFolder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
        Directory.CreateDirectory(TempFolder & "data")
        Try
            DatabaseHost.Create().InitialiseDatabase(TempFolder & "data/", TempFolder & "web\", "Test Shop")
            ' An empty Settings.php under the site's Data folder lets the test check below that
            ' nothing under Data is packed.
            Directory.CreateDirectory(TempFolder & "web/Data")
            File.WriteAllText(TempFolder & "web/Data/Settings.php", "")
            Using TempBitmap As New Drawing.Bitmap(20, 10)
                TempBitmap.Save(TempFolder & "preview.jpg", Drawing.Imaging.ImageFormat.Jpeg)
            End Using

            Dim TempResult As String() = DatabaseHost.Create().PackAndImportTemplates(TempFolder & "data/", TempFolder & "web/", TempFolder & "preview.jpg", TempFolder & "pack.ttp", "(c) Ann Roy")
            Assert.Contains("index.html", TempResult)
            Assert.Equal("(c) Ann Roy", TempResult(TempResult.Length - 2))
            Assert.DoesNotContain(TempResult, Function(TempName) TempName.StartsWith("Data"))
            Assert.Equal("True", TempResult.Last())
            ' Item 4 of OpenDatabase is read back after the import to check the value the import
            ' leaves there.
            Assert.Equal("1", DatabaseHost.Create().OpenDatabase(TempFolder & "data/")(4))
        Finally
            Directory.Delete(TempFolder, True)
        End Try
    End Sub

End Class

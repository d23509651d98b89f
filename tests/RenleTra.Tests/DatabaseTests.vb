Imports System.IO
Imports Xunit

<Collection("Sessions")>
Public Class DatabaseTests

    <Fact>
    Public Sub InitialiseDatabase_FromTheWizardsData_OpensAgain()
        Dim TempFolder As String = Path.Combine(Path.GetTempPath(), "RenleTraTests" & Guid.NewGuid.ToString("N")) & "/"
        Directory.CreateDirectory(TempFolder & "data")
        Try
            DatabaseHost.Create().InitialiseDatabase(TempFolder & "data/", TempFolder & "web\", "Test Shop")
            Assert.True(File.Exists(TempFolder & "data/POS Database.txt"))

            Dim TempOpened As String() = DatabaseHost.Create().OpenDatabase(TempFolder & "data/")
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
            Dim TempCleaned As Long() = DatabaseHost.Create().CleanDatabase(TempFolder & "data/", "Clean Shop")
            Assert.Single(Directory.GetFiles(TempFolder & "data", "POS Database.txt.*.bak"))
            Assert.True(TempCleaned(2) < TempCleaned(1))

            Dim TempHost As DatabaseHost = DatabaseHost.Create()
            Assert.Equal("Clean Shop", TempHost.OpenDatabase(TempFolder & "data/")(0))
            Assert.Equal(TempCleaned(0), TempHost.CountObjects())
        Finally
            Directory.Delete(TempFolder, True)
        End Try
    End Sub

End Class

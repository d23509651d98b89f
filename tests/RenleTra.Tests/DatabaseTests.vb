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

End Class

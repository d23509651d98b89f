' Fetches web statistics lookups as string lists through Prg.DB.RequestWebStatsData. Each method
' names its request ("GetYears", "GetMonths", "GetAgents") and passes its criteria as a single
' string, and no state is kept between calls.
Imports DBClasses
Public Class WebStatsClass
    Public Function GetYears() As List(Of String)
        Dim ReturnData As New List(Of String)
        ReturnData = Prg.DB.RequestWebStatsData("GetYears", "")
        Return ReturnData
    End Function
    Public Function GetMonths(ByVal TempMonth As String) As List(Of String)
        Dim ReturnData As New List(Of String)
        ReturnData = Prg.DB.RequestWebStatsData("GetMonths", TempMonth)
        Return ReturnData
    End Function
    Public Function GetAgents(ByVal TempYear As String, ByVal TempMonth As String) As List(Of String)
        Dim ReturnData As New List(Of String)
        Dim Criteria As New List(Of String)
        Criteria.Add(TempYear)
        Criteria.Add(TempMonth)
        ' Year and month are packed in that order into one criteria string by
        ' General.EncodeMessage, so the request carries both values in a single argument.
        ReturnData = Prg.DB.RequestWebStatsData("GetAgents", General.EncodeMessage(Criteria))
        Return ReturnData
    End Function
End Class

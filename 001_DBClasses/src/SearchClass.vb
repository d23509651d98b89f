''' <summary>
''' A search that CalleRex builds and RenleTra runs. WorkUID names the search and its
''' [DBSearchResult]. With CustomSearch set, RenleTra runs that search with CustomSearchParameter;
''' otherwise ProcessSearch takes the objects of the searched member, keeps those that any of the
''' SearchFilters selects, and returns one Collection per object keyed by PropertiesToGet.
''' Properties, so that GetClone copies them.
''' </summary>
<System.Serializable()> Public Class SearchClass
    Public Property WorkUID As Long = 0
    Public Property PropertiesToGet As New List(Of String)
    Public Property SearchFilters As New List(Of Object)
    Public Property CustomSearch As String = ""
    Public Property CustomSearchParameter As String = ""

    Public Function ProcessSearch(ByRef TempObject As Object) As Object
        Dim TempObjects As New List(Of Object)
        Dim TempFound As New List(Of Object)
        Dim TempFilterResult As List(Of Object)
        Dim TempFilter As Object
        Dim TempItem As Object

        If Not IsNothing(TempObject) Then
            If TypeOf TempObject Is IEnumerable Then
                For Each TempItem In TempObject
                    TempObjects.Add(TempItem)
                Next
            Else
                TempObjects.Add(TempObject)
            End If
        End If

        For Each TempFilter In SearchFilters
            TempFilterResult = New List(Of Object)
            If TypeOf TempFilter Is SearchFilterGetAllObjects Then
                TempFilterResult = TempObjects
            ElseIf TypeOf TempFilter Is SearchFilterWithStatementClass Then
                TempFilterResult = General.GetObjectsByCondition(TempObjects, TempFilter.Statement)
            ElseIf TypeOf TempFilter Is SearchFilterByObjectTypeClass Then
                For Each TempItem In TempObjects
                    If Not IsNothing(TempItem) AndAlso TempItem.GetType.ToString = TempFilter.ObjectType Then TempFilterResult.Add(TempItem)
                Next
            ElseIf TypeOf TempFilter Is SearchFilterScanCodeClass Then
                For Each TempItem In TempObjects
                    If General.GetProperties(TempItem).Contains("ScanCodes") AndAlso TempItem.ScanCodes.Contains(TempFilter.ScanCode) Then TempFilterResult.Add(TempItem)
                Next
            End If

            For Each TempItem In TempFilterResult
                If Not TempFound.Contains(TempItem) Then TempFound.Add(TempItem)
            Next
        Next

        Return General.GetPropertiesValuesFromObject(TempFound, PropertiesToGet)
    End Function
End Class

''' <summary>
''' Selects every object.
''' </summary>
<System.Serializable()> Public Class SearchFilterGetAllObjects
End Class

''' <summary>
''' Selects the objects that GetObjectsByCondition finds for Statement, e.g. "ID = P12 [OR] Name == bolt".
''' </summary>
<System.Serializable()> Public Class SearchFilterWithStatementClass
    Public Property Statement As String = ""
End Class

''' <summary>
''' Selects the objects whose full type name is ObjectType, e.g. "DBClasses.PersonClass".
''' </summary>
<System.Serializable()> Public Class SearchFilterByObjectTypeClass
    Public Property ObjectType As String = ""
End Class

''' <summary>
''' Selects the objects whose ScanCodes hold ScanCode.
''' </summary>
<System.Serializable()> Public Class SearchFilterScanCodeClass
    Public Property ScanCode As String = ""
End Class

' Reads web statistics from a folder tree under WebStatsPath, with one folder per year and one
' subfolder per month, each holding Agents.txt, Stats.txt and IPsInfos.txt, and turns them into
' agent lists, per-agent activity, ranked products, catalog sections, locations, countries and
' daily visitor counts. GetWebStatsData is the entry point: it decodes a command message and sends
' it to one of the Get functions. Most Get functions share the same pattern. A year and a month
' read one month folder, a year alone walks every month of that year, and an empty year walks
' every year, with results collected through recursion. Stats.txt is read through LoadStats, which
' drops excluded agents. Ranked results are sorted on a zero-padded count prefix.
Imports System.IO
Imports DBClasses


Public Class WebStatsClass
    ''' <summary>
    ''' Root folder of the year folders. Paths are built by appending the year directly to it, so it
    ''' must end with a path separator for the year folders to be found.
    ''' </summary>
    Public WebStatsPath As String = "" 'Set by DataBaseClass

#Region "Loading Data"

    ''' <summary>
    ''' TempParameter is an encoded message whose first item is the command name. For every command
    ''' except GetYears, the second item is itself an encoded message holding the year, the month
    ''' and, for agent activity, the agent. An unknown command logs an error and returns the empty
    ''' Object created below. The "Get Most Viewed Products" command reads
    ''' TempSearch.PropertiesToGet, so callers must pass TempSearch for it.
    ''' </summary>
    Public Function GetWebStatsData(ByVal TempParameter As String, Optional ByRef TempSearch As SearchClass = Nothing) As Object
        Dim TempData As New Object
        Dim TempList As New List(Of String)

        TempList = General.DecodeMessage(TempParameter)
        Select Case TempList(0)
            Case "GetYears"
                TempData = GetYears()
            Case "GetMonths"
                TempData = GetMonths(TempList(1))
            Case "GetAgents"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                ' Two-level decoding: StatsData(0) is the year and StatsData(1) is the month, and
                ' either may be empty to widen the range.
                TempData = GetAgents(StatsData(0), StatsData(1))
            Case "Get Most Viewed Products"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetMostViewedProducts(StatsData(0), StatsData(1), TempSearch.PropertiesToGet)
            Case "Get Most Viewed Properties"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetMostViewedProperties(StatsData(0), StatsData(1))
            Case "Get Agent Activity"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetAgentActivity(StatsData(0), StatsData(1), StatsData(2))
            Case "Get Locations"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetLocations(StatsData(0), StatsData(1))
            Case "Get Locations Countries"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetCountries(StatsData(0), StatsData(1))
            Case "Get Visits"
                Dim StatsData As New List(Of String)
                StatsData = General.DecodeMessage(TempList(1))
                TempData = GetVisits(StatsData(0), StatsData(1))
            Case Else
                Prg.ErrorManager.AddError("WebStatsClass->GetWebStatsData: Unknown parameter: " & TempParameter)
        End Select

        Return TempData
    End Function

    ''' <summary>
    ''' Returns the sorted agent names for one month, one year or all years, depending on which
    ''' arguments are empty. A month given without a year falls to the last branch and covers every
    ''' year.
    ''' </summary>
    Public Function GetAgents(ByVal TempYear As String, ByVal TempMonth As String) As List(Of String)
        Dim Months As List(Of String)
        Dim TempList As New List(Of String)

        If TempYear <> "" And TempMonth <> "" Then
            TempList = GetAgentsList(TempYear, TempMonth)
        ElseIf TempYear <> "" Then
            Months = GetMonths(TempYear)
            For Each M In Months
                Dim AgentsList As List(Of String)
                AgentsList = GetAgentsList(TempYear, M)
                ' Appends each month's agent list into TempList; the flag passed here is True,
                ' unlike the False used when merging activity lines.
                General.AddListToList(AgentsList, TempList, True)
            Next
        Else
            Dim Years As List(Of String)
            Years = GetYears()
            For Each Y In Years
                Dim Agents As List(Of String)
                ' Recurses with an empty month, so each year goes through the per-month branch
                ' above.
                Agents = GetAgents(Y, "")
                General.AddListToList(Agents, TempList, True)
            Next
        End If
        General.SortListOfString(TempList)

        Return TempList
    End Function

    ''' <summary>
    ''' Reads one month's Agents.txt. If the file is missing, it returns an empty list rather than
    ''' failing.
    ''' </summary>
    Private Function GetAgentsList(ByVal TempYear As String, ByVal TempMonth As String) As List(Of String)
        'Get 1 month
        Dim TempList As New List(Of String)
        Dim Path As String

        Path = WebStatsPath & TempYear & "\" & TempMonth & "\Agents.txt"
        If File.Exists(Path) Then
            General.LoadListFromFile(Path, TempList)
        End If

        Return TempList
    End Function

    Public Function GetYears() As List(Of String)
        Dim TempList As New List(Of String)
        Dim AllYears() As String

        If Directory.Exists(WebStatsPath) Then
            ' Year folders are the direct children of WebStatsPath that match the four-character
            ' wildcard, and the first four characters of each folder name become the year key used
            ' in every later path.
            AllYears = Directory.GetDirectories(WebStatsPath, "????")
            For Each Y In AllYears
                TempList.Add(General.GetFileName(Y).Substring(0, 4))
            Next
        End If

        Return TempList
    End Function

    ''' <summary>
    ''' Month keys are the first two characters of the subfolders of the year folder. If the year
    ''' folder is missing, the result is empty, so callers that iterate months then do nothing.
    ''' </summary>
    Public Function GetMonths(ByVal TempYear As String) As List(Of String)
        Dim TempList As New List(Of String)
        Dim AllMonths() As String

        If Directory.Exists(WebStatsPath & TempYear) Then
            AllMonths = Directory.GetDirectories(WebStatsPath & TempYear, "??")
            For Each Y In AllMonths
                TempList.Add(General.GetFileName(Y).Substring(0, 2))
            Next
        End If

        Return TempList
    End Function

    ''' <summary>
    ''' Ranks products by the number of distinct visitor IPs that opened their product page in the
    ''' chosen period, keeps the top 100, and returns one Collection per product, holding the
    ''' requested property values plus "&gt;Views".
    ''' </summary>
    Public Function GetMostViewedProducts(ByVal TempYear As String, ByVal TempMonth As String, ByVal TempPropertiesToGet As List(Of String)) As List(Of Collection)
        Dim TempList As New List(Of Collection)
        Dim Results As New Dictionary(Of String, Integer)
        Dim Stats As New List(Of String)
        Dim ProductsList As New List(Of String)
        Dim ProductsInfos As New Dictionary(Of String, ProductClass)
        ' Index of the current catalog by ID, used at the end to attach product properties.
        ' Product IDs must be unique, because Dictionary.Add rejects a repeated key.
        For Each P In Prg.DB.Business.Products
            ProductsInfos.Add(P.ID, P)
        Next

        LoadStats(Stats, TempYear, TempMonth)
        For Each S In Stats
            Dim Infos As List(Of String)
            Dim StatDic As New Dictionary(Of String, String)

            ' Each stat line is an encoded message whose first item is a second encoded message of
            ' key/value items. Both layers must be decoded before the pairs can be read.
            Infos = General.DecodeMessage(S)
            Infos = General.DecodeMessage(Infos(0))
            StatDic = General.GetDictionaryFromListProgressivePair(Infos)


            ' Only records with an IP count. Such records must also carry the "Agent" and "Custom"
            ' keys, since both are read without checking.
            If StatDic.ContainsKey("IP") Then
                Dim AgentName As String = ""

                AgentName = StatDic("Agent")
                Dim CustomInfos As New List(Of String)
                ' The Custom field is another encoded key/value message describing the page, such
                ' as Page and PID.
                CustomInfos = General.DecodeMessage(StatDic("Custom"))
                Dim CustomDic As New Dictionary(Of String, String)
                CustomDic = General.GetDictionaryFromListProgressivePair(CustomInfos)
                If CustomDic.ContainsKey("Page") Then
                    If CustomDic("Page") = "Product" Then
                        'Check if we already added to the result
                        If Not ProductsList.Contains(StatDic("IP") & ":" & CustomDic("PID")) Then
                            ProductsList.Add(StatDic("IP") & ":" & CustomDic("PID"))
                            If Not Results.ContainsKey(CustomDic("PID")) Then
                                Results.Add(CustomDic("PID"), 1)
                            Else
                                Results(CustomDic("PID")) = Results(CustomDic("PID")) + 1
                            End If
                        End If
                    End If
                End If
            End If
        Next

        Dim L As New List(Of String)
        For Each R In Results
            ' Builds sortable strings, e.g. 42 views of PID "A17" gives "000042A17". Counts must
            ' stay below 1,000,000 for the six-digit prefix to read back correctly below.
            L.Add(Format(R.Value, "000000") & R.Key)
        Next
        ' An ascending string sort puts the lowest counts first. With equal counts, the order
        ' follows the key text.
        General.SortListOfString(L)

        'Keep only the 100 top results
        If L.Count > 100 Then
            ' Removes from the front, i.e. the lowest counts, until 100 remain; e.g. 130 entries
            ' lose the first 30.
            For I As Long = 1 To L.Count - 100
                L.RemoveAt(0)
            Next
        End If
        ' Reversing turns the ascending order into highest-views-first for the output.
        L = General.InverseList(L)

        For Each A In L
            Dim Views As Integer = 0
            Dim PID As String = ""

            ' The first six characters hold the padded count and the rest is the PID, reversing
            ' the encoding built above.
            Views = CInt(Val(A.Substring(0, 6)))
            PID = A.Substring(6)
            ' Products that are no longer in the catalog are skipped, so the result can hold fewer
            ' than 100 entries even when 100 were kept.
            If ProductsInfos.ContainsKey(PID) Then

                TempList.Add(General.GetPropertiesValuesFromObject(ProductsInfos(PID), TempPropertiesToGet))
                TempList(TempList.Count - 1).Add(Views, ">Views")
            End If
        Next

        ProductsInfos = Nothing
        Return TempList
    End Function

    ''' <summary>
    ''' Returns the raw Stats.txt lines of one agent for a month, a year or all years. Agents are
    ''' matched by name in each month's Agents.txt, and the record field is compared to that
    ''' position.
    ''' </summary>
    Public Function GetAgentActivity(ByVal TempYear As String, ByVal TempMonth As String, ByVal TempAgent As String) As List(Of String)
        Dim TempList As New List(Of String)
        Dim Path As String

        If TempYear <> "" And TempMonth <> "" Then
            Path = WebStatsPath & TempYear & "\" & TempMonth & "\Agents.txt"
            Dim AgentsList As New List(Of String)
            If File.Exists(Path) Then
                Dim AgentID As String = ""
                Dim TempAgents As New List(Of String)
                ' This reads Agents.txt and Stats.txt directly instead of through LoadStats, so
                ' the excluded-agent filter does not apply here.
                General.LoadListFromFileSBCSCodePageEncoding(Path, TempAgents)
                ' The position of the agent in this month's file, as text. Positions are per
                ' month, so the same agent can have a different number in another month. "-1"
                ' means the agent is absent that month and yields no lines.
                AgentID = General.FindItemInList(TempAgents, TempAgent, False).ToString
                If AgentID <> "-1" Then

                    Path = WebStatsPath & TempYear & "\" & TempMonth & "\Stats.txt"
                    If File.Exists(Path) Then
                        Dim Infos As New List(Of String)
                        General.LoadListFromFileSBCSCodePageEncoding(Path, Infos)
                        Dim StatsList As New List(Of String)
                        For Each T In Infos
                            Dim Actions As List(Of String)
                            Dim CurrentDic As New Dictionary(Of String, String)

                            ' Same two-layer decoding as the other stat readers. The "Agent" field
                            ' holds the agent's position in Agents.txt, not its name.
                            Actions = General.DecodeMessage(General.DecodeMessage(T)(0))
                            CurrentDic = General.GetDictionaryFromListProgressivePair(Actions)

                            If CurrentDic.ContainsKey("Agent") Then
                                If CurrentDic("Agent") = AgentID Then
                                    TempList.Add(T)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

        ElseIf TempYear <> "" Then
            Dim Months As New List(Of String)
            Months = GetMonths(TempYear)
            For Each M In Months
                Dim AgentActivities As New List(Of String)
                AgentActivities = GetAgentActivity(TempYear, M, TempAgent)
                ' Merges each month's lines in month order into the result, passing False as the
                ' flag.
                General.AddListToList(AgentActivities, TempList, False)
            Next

        Else
            Dim Years As New List(Of String)
            Years = GetYears()
            For Each Y In Years
                Dim AgentActivities As New List(Of String)
                ' An empty month sends each year through the per-month branch above.
                AgentActivities = GetAgentActivity(Y, "", TempAgent)
                General.AddListToList(AgentActivities, TempList, False)
            Next

        End If

        Return TempList
    End Function

    ''' <summary>
    ''' Appends to TempList, without clearing it, every Stats.txt line of the period that has an IP
    ''' field and whose agent is not in the website's excluded-agents list. The month and year
    ''' branches rely on this appending when they recurse with the same list.
    ''' </summary>
    Private Sub LoadStats(ByRef TempList As List(Of String), ByVal TempYear As String, ByVal TempMonth As String)
        Dim Path As String

        If TempYear <> "" And TempMonth <> "" Then
            ' Holds the positions, as strings, of excluded agents in this month's Agents.txt. They
            ' must be recomputed for each month because positions differ between months. An
            ' excluded agent missing from the file adds "-1".
            Dim ToIgnoreIndex As New List(Of String)
            'Get Excluded Agents Index
            Path = WebStatsPath & TempYear & "\" & TempMonth & "\Agents.txt"
            Dim Temp As New List(Of String)
            If File.Exists(Path) Then
                Dim Agents As New List(Of String)
                General.LoadListFromFileSBCSCodePageEncoding(Path, Agents)
                For Each E In Prg.DB.Business.WebSite.ExcludedAgents
                    ToIgnoreIndex.Add(General.FindItemInList(Agents, E, False).ToString)
                Next
            End If


            Dim AllStats As New List(Of String)
            Path = WebStatsPath & TempYear & "\" & TempMonth & "\"
            ' A missing Stats.txt leaves AllStats empty, so the month contributes nothing.
            If File.Exists(Path & "Stats.txt") Then
                General.LoadListFromFileSBCSCodePageEncoding(Path & "Stats.txt", AllStats)
            End If
            For Each S In AllStats
                Dim Info As List(Of String)
                Dim StatDic As New Dictionary(Of String, String)

                Info = General.DecodeMessage(S)
                Info = General.DecodeMessage(Info(0))
                StatDic = General.GetDictionaryFromListProgressivePair(Info)

                If StatDic.ContainsKey("IP") Then
                    Dim AgentIndex As String = ""
                    AgentIndex = StatDic("Agent")
                    ' Compares the record's Agent position against the excluded positions of the
                    ' same month.
                    If Not ToIgnoreIndex.Contains(AgentIndex) Then
                        TempList.Add(S)
                    End If
                End If
            Next
        ElseIf TempYear <> "" Then
            'Get all months
            Dim Months As List(Of String)
            Months = GetMonths(TempYear)
            For Each M In Months
                LoadStats(TempList, TempYear, M)
            Next
        Else
            'Get all years
            Dim Years As List(Of String)
            Years = GetYears()
            For Each Y In Years
                LoadStats(TempList, Y, "")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ranks catalog sections by the number of distinct visitor IPs, using the same count-prefix
    ''' sort and top-100 cut as GetMostViewedProducts. Each Collection holds "&gt;Views" and
    ''' "&gt;Name".
    ''' </summary>
    Public Function GetMostViewedProperties(ByVal TempYear As String, ByVal TempMonth As String) As List(Of Collection)
        Dim TempList As New List(Of Collection)
        Dim Results As New Dictionary(Of String, Integer)
        Dim IPs As New List(Of String)
        Dim Stats As New List(Of String)

        LoadStats(Stats, TempYear, TempMonth)
        For Each S In Stats
            Dim Infos As List(Of String)
            Dim StatDic As New Dictionary(Of String, String)

            Infos = General.DecodeMessage(S)
            Infos = General.DecodeMessage(Infos(0))
            StatDic = General.GetDictionaryFromListProgressivePair(Infos)


            If StatDic.ContainsKey("IP") Then
                Dim AgentName As String = ""

                AgentName = StatDic("Agent")
                Dim CustomInfos As New List(Of String)
                CustomInfos = General.DecodeMessage(StatDic("Custom"))
                Dim CustomDic As New Dictionary(Of String, String)
                CustomDic = General.GetDictionaryFromListProgressivePair(CustomInfos)
                If CustomDic.ContainsKey("Page") Then
                    If CustomDic("Page") = "Catalog" Then
                        'Check if we already added to the result
                        If Not IPs.Contains(StatDic("IP") & ":" & CustomDic("Section")) And CustomDic("Section") <> "" Then
                            IPs.Add(StatDic("IP") & ":" & CustomDic("Section"))

                            If Not Results.ContainsKey(CustomDic("Section")) Then
                                Results.Add(CustomDic("Section"), 1)
                            Else
                                Results(CustomDic("Section")) = Results(CustomDic("Section")) + 1
                            End If
                        End If
                    End If
                End If
            End If
        Next

        Dim List As New List(Of String)
        For Each R In Results
            ' Padded count followed by section name, e.g. 7 visitors of "Tools" gives
            ' "000007Tools", so string order matches count order.
            List.Add(Format(R.Value, "000000") & R.Key)
        Next
        General.SortListOfString(List)

        'Keep only the 100 top results
        If List.Count > 100 Then
            ' Drops the lowest-ranked entries from the front of the ascending list until 100
            ' remain.
            For I As Long = 1 To List.Count - 100
                List.RemoveAt(0)
            Next
        End If
        List = General.InverseList(List)
        For Each A In List
            Dim Views As Integer = 0
            Dim PropertyName As String = ""

            ' Splits the fixed six-digit count from the section name.
            Views = CInt(Val(A.Substring(0, 6)))
            PropertyName = A.Substring(6)
            TempList.Add(New Collection)
            TempList(TempList.Count - 1).Add(Views, ">Views")
            TempList(TempList.Count - 1).Add(PropertyName, ">Name")
        Next
        Return TempList
    End Function

    ''' <summary>
    ''' Counts distinct visitor IPs per "city, state, country" location, lower-cased. TempLocations
    ''' carries the running totals through the month and year recursion, and each call returns its
    ''' totals sorted by visits, highest first.
    ''' </summary>
    Private Function GetLocations(ByVal TempYear As String, ByVal TempMonth As String, Optional ByRef TempLocations As Dictionary(Of String, Integer) = Nothing) As List(Of Collection)
        Dim TempList As New List(Of Collection)

        ' Only the outermost call creates the dictionary. Recursive calls pass it by reference, so
        ' every month adds to the same totals.
        If IsNothing(TempLocations) Then
            TempLocations = New Dictionary(Of String, Integer)
        End If
        If TempYear <> "" And TempMonth <> "" Then
            Dim Path As String

            Path = WebStatsPath & TempYear & "\" & TempMonth & "\IPsInfos.txt"
            Dim IPsInfos As New List(Of String)
            ' Maps each IP to its decoded details from this month's IPsInfos.txt. A repeated IP
            ' within one file would make Add fail.
            Dim IPsLocations As New Dictionary(Of String, Dictionary(Of String, String))
            If File.Exists(Path) Then
                General.LoadListFromFile(Path, IPsInfos)
                For I As Integer = 0 To IPsInfos.Count - 1
                    ' Replaces each line with the inner message of its first item, then reads that
                    ' message as key/value pairs.
                    IPsInfos(I) = General.DecodeMessage(IPsInfos(I))(0)
                    Dim IPDetails As New List(Of String)
                    Dim IPDetailsDic As Dictionary(Of String, String)

                    IPDetails = General.DecodeMessage(IPsInfos(I))
                    IPDetailsDic = General.GetDictionaryFromListProgressivePair(IPDetails)
                    IPsLocations.Add(IPDetailsDic("IP"), IPDetailsDic)
                Next
            End If

            Dim AllStats As New List(Of String)
            LoadStats(AllStats, TempYear, TempMonth)
            Dim AlReadyAdded As New List(Of String)
            For Each S In AllStats
                Dim StatDataList As List(Of String)
                StatDataList = General.DecodeMessage(S)
                StatDataList = General.DecodeMessage(StatDataList(0))
                Dim StatDataDic As New Dictionary(Of String, String)
                StatDataDic = General.GetDictionaryFromListProgressivePair(StatDataList)
                If StatDataDic.ContainsKey("IP") Then
                    Dim IP As String

                    IP = StatDataDic("IP")
                    ' AlReadyAdded is rebuilt for each month, so an IP counts once per month; an
                    ' IP seen in three months of a year adds 3 to its location. IPs without
                    ' details are skipped.
                    If IPsLocations.ContainsKey(IP) And Not AlReadyAdded.Contains(IP) Then
                        AlReadyAdded.Add(IP)
                        Dim Location As String

                        ' Every IP record in IPsInfos.txt must carry "City, State". The country is
                        ' appended only when it is present, so "paris, idf" and "paris, idf,
                        ' france" count as separate locations.
                        Location = IPsLocations(IP)("City, State").ToLower
                        If IPsLocations(IP).ContainsKey("Country") Then
                            Location = Location & ", " & IPsLocations(IP)("Country").ToLower
                        End If
                        If Not TempLocations.ContainsKey(Location) Then
                            TempLocations.Add(Location, 0)
                        End If
                        ' A new location starts at 0 and is incremented here, so the first visitor
                        ' leaves it at 1.
                        TempLocations(Location) = TempLocations(Location) + 1
                    End If
                End If
            Next
        ElseIf TempYear <> "" Then
            'Get all months
            Dim Months As New List(Of String)
            Months = GetMonths(TempYear)
            For Each M In Months
                ' The returned list is discarded; only the shared TempLocations totals matter for
                ' the outer call.
                GetLocations(TempYear, M, TempLocations)
            Next
        Else
            'Get all years
            Dim Years As New List(Of String)
            Years = GetYears()
            For Each Y In Years
                GetLocations(Y, "", TempLocations)
            Next
        End If

        'Order the results
        Dim L As New List(Of String)
        ' Sorted with the same six-digit count prefix as the rankings above. No top-100 cut is
        ' applied here, so every location is returned.
        For Each R In TempLocations
            L.Add(Format(R.Value, "000000") & R.Key)
        Next
        General.SortListOfString(L)
        L = General.InverseList(L)
        For Each A In L
            Dim Visits As Integer = 0
            Dim LocationName As String = ""

            ' Reads back the six-digit count and the location text that follows it.
            Visits = CInt(Val(A.Substring(0, 6)))
            LocationName = A.Substring(6)
            TempList.Add(New Collection)
            TempList(TempList.Count - 1).Add(Visits, ">Visits")
            TempList(TempList.Count - 1).Add(LocationName, ">Name")
        Next

        Return TempList
    End Function

    ''' <summary>
    ''' Same counting as GetLocations, but grouped by lower-cased country only, with distinct IPs
    ''' counted per month and totals shared through TempLocations during recursion.
    ''' </summary>
    Private Function GetCountries(ByVal TempYear As String, ByVal TempMonth As String, Optional ByRef TempLocations As Dictionary(Of String, Integer) = Nothing) As List(Of Collection)
        Dim TempList As New List(Of Collection)

        If IsNothing(TempLocations) Then
            TempLocations = New Dictionary(Of String, Integer)
        End If
        If TempYear <> "" And TempMonth <> "" Then
            Dim Path As String

            Path = WebStatsPath & TempYear & "\" & TempMonth & "\IPsInfos.txt"
            Dim IPsInfos As New List(Of String)
            Dim IPsLocations As New Dictionary(Of String, Dictionary(Of String, String))
            If File.Exists(Path) Then
                General.LoadListFromFile(Path, IPsInfos)
                For I As Integer = 0 To IPsInfos.Count - 1
                    IPsInfos(I) = General.DecodeMessage(IPsInfos(I))(0)
                    Dim IPDetails As New List(Of String)
                    Dim IPDetailsDic As Dictionary(Of String, String)

                    IPDetails = General.DecodeMessage(IPsInfos(I))
                    IPDetailsDic = General.GetDictionaryFromListProgressivePair(IPDetails)
                    ' Builds the IP-to-details map for this month, just as GetLocations does.
                    IPsLocations.Add(IPDetailsDic("IP"), IPDetailsDic)
                Next
            End If

            Dim AllStats As New List(Of String)
            LoadStats(AllStats, TempYear, TempMonth)
            Dim AlReadyAdded As New List(Of String)
            For Each S In AllStats
                Dim StatDataList As List(Of String)
                StatDataList = General.DecodeMessage(S)
                StatDataList = General.DecodeMessage(StatDataList(0))
                Dim StatDataDic As New Dictionary(Of String, String)
                StatDataDic = General.GetDictionaryFromListProgressivePair(StatDataList)
                If StatDataDic.ContainsKey("IP") Then
                    Dim IP As String

                    IP = StatDataDic("IP")
                    ' An IP counts once per month for its country, and only if it has an entry in
                    ' IPsInfos.txt.
                    If IPsLocations.ContainsKey(IP) And Not AlReadyAdded.Contains(IP) Then
                        AlReadyAdded.Add(IP)
                        Dim Location As String

                        ' IPs whose details have no Country are grouped under the empty-string
                        ' key.
                        Location = ""

                        If IPsLocations(IP).ContainsKey("Country") Then
                            Location = IPsLocations(IP)("Country").ToLower
                        End If
                        If Not TempLocations.ContainsKey(Location) Then
                            TempLocations.Add(Location, 0)
                        End If
                        TempLocations(Location) = TempLocations(Location) + 1
                    End If
                End If
            Next
        ElseIf TempYear <> "" Then
            'Get all months
            Dim Months As New List(Of String)
            Months = GetMonths(TempYear)
            For Each M In Months
                ' Recursive month calls add into the same TempLocations; their returned lists are
                ' not used.
                GetCountries(TempYear, M, TempLocations)
            Next
        Else
            'Get all years
            Dim Years As New List(Of String)
            Years = GetYears()
            For Each Y In Years
                GetCountries(Y, "", TempLocations)
            Next
        End If

        'Order the results
        Dim L As New List(Of String)
        ' Orders countries by visits, highest first, through the padded-count string sort, with no
        ' limit on the count.
        For Each R In TempLocations
            L.Add(Format(R.Value, "000000") & R.Key)
        Next
        General.SortListOfString(L)
        L = General.InverseList(L)
        For Each A In L
            Dim Visits As Integer = 0
            Dim LocationName As String = ""

            Visits = CInt(Val(A.Substring(0, 6)))
            LocationName = A.Substring(6)
            TempList.Add(New Collection)
            TempList(TempList.Count - 1).Add(Visits, ">Visits")
            TempList(TempList.Count - 1).Add(LocationName, ">Name")
        Next

        Return TempList
    End Function

    ''' <summary>
    ''' Counts distinct visitor IPs for each date key, taken as the first eight characters of the
    ''' record's DateTime field. The totals accumulate through TempVisits across recursion, and the
    ''' shared dictionary is returned unsorted.
    ''' </summary>
    Private Function GetVisits(ByVal TempYear As String, ByVal TempMonth As String, Optional ByRef TempVisits As Dictionary(Of String, Integer) = Nothing) As Dictionary(Of String, Integer)
        Dim TempList As New Dictionary(Of String, Integer)

        ' Only the outermost call creates the dictionary. Recursive calls pass it by reference and
        ' add to it.
        If IsNothing(TempVisits) Then
            TempVisits = New Dictionary(Of String, Integer)
        End If
        If TempYear <> "" And TempMonth <> "" Then
            Dim AlReadyAdded As New List(Of String)
            Dim AllStats As New List(Of String)
            LoadStats(AllStats, TempYear, TempMonth)
            For Each S In AllStats
                Dim StatDataList As List(Of String)
                StatDataList = General.DecodeMessage(S)
                StatDataList = General.DecodeMessage(StatDataList(0))
                Dim StatDataDic As New Dictionary(Of String, String)
                StatDataDic = General.GetDictionaryFromListProgressivePair(StatDataList)
                If StatDataDic.ContainsKey("IP") Then
                    Dim IP As String
                    Dim VisitDate As String

                    IP = StatDataDic("IP")
                    ' Every record with an IP must carry a DateTime of at least eight characters,
                    ' or Substring fails.
                    VisitDate = StatDataDic("DateTime")
                    VisitDate = VisitDate.Substring(0, 8)
                    ' The date-key-plus-IP string makes a visitor count once per day key. Two
                    ' records from the same IP with the same first eight DateTime characters add
                    ' 1, while a second IP on that day adds another 1.
                    If Not AlReadyAdded.Contains(VisitDate & IP) Then
                        AlReadyAdded.Add(VisitDate & IP)
                        If Not TempVisits.ContainsKey(VisitDate) Then
                            TempVisits.Add(VisitDate, 0)
                        End If
                        TempVisits(VisitDate) = TempVisits(VisitDate) + 1
                    End If
                End If
            Next
        ElseIf TempYear <> "" Then
            'Get all months
            Dim Months As New List(Of String)
            Months = GetMonths(TempYear)
            For Each M In Months
                ' Each month adds its days into the shared TempVisits. The return value of the
                ' recursive call is not needed.
                GetVisits(TempYear, M, TempVisits)
            Next
        Else
            'Get all years
            Dim Years As New List(Of String)
            Years = GetYears()
            For Each Y In Years
                GetVisits(Y, "", TempVisits)
            Next
        End If

        ' The result is the accumulated TempVisits, not the TempList declared at the top of the
        ' function.
        Return TempVisits
    End Function

#End Region


End Class

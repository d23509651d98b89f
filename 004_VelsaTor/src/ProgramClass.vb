''' <summary>
''' Holds program-wide state: users and pending requests in Visual Basic Collections, the language
''' and server objects, and helpers to find, add, save, load and clean them. Users are keyed by a
''' UID built from the shared UserClass.UserCreatedCount counter. SaveUsers writes that counter and
''' LoadUsers restores it, so numbering continues after a reload. Lookups walk the 1-based
''' collections and return the last match.
''' </summary>
Public Class ProgramClass
    Public ErrorManager As New ErrorManagerClass With {.BalloonText = "An error occured."}

    Public ProgramPath As String = ""
    Public ResourcePath As String = ""
    Public Settings As New SettingsClass
    Public Language As New LanguageClass
    Public ChatServer As ChatServerClass = New ChatServerClass(Nothing)
    ''' <summary>
    ''' Keyed by UID, so adding a user whose UID already exists throws.
    ''' </summary>
    Public Users As New Microsoft.VisualBasic.Collection()
    Public Requests As New Microsoft.VisualBasic.Collection()
    Public Server As New ServerClass
    Public SettingObjects As New List(Of Object)
    Public EncryptionKey As String = ""
    Public eMailClient As New GeneralClientClass()

    Public Sub UnlockAllFromUser(ByVal TempUser As UserClass)
        ' Compares by reference and releases only locks owned by this exact user object.
        SyncLock Users
            For Each User As UserClass In Users
                If User.LockedOwner Is TempUser Then
                    User.LockedOwner = Nothing
                End If
            Next
        End SyncLock
    End Sub

    Public Sub SaveUsers(ByVal TempFile As String)
        Dim TempList As New List(Of String)
        ' File layout: [v1], then [UserCreatedCount] and its value, then for each user a blank
        ' line and that user's settings between [User Start] and [User End].
        TempList.Add("[v1]")
        TempList.Add("[UserCreatedCount]")
        TempList.Add(UserClass.UserCreatedCount)
        For Each TempUser As UserClass In Users
            TempList.Add("")
            TempList.Add("[User Start]")
            General.AddStringListToStringList(TempUser.GetSettingsList(False), TempList)
            TempList.Add("[User End]")
        Next
        General.SaveListToFile(TempFile, TempList, "")
    End Sub

    Public Sub LoadUsers(ByVal TempFile As String)
        Dim TempList As New List(Of String)
        Dim TempList2 As List(Of String)
        Dim TempIndex As Integer
        Dim TempUser As UserClass
        General.LoadListFromFile(TempFile, TempList, "")
        If TempList.Count > 0 Then
            TempIndex = 0
            ' Only a file whose first line is [v1] is read; any other first line loads nothing.
            Select Case TempList(0)
                Case "[v1]"
                    TempIndex += 1
                    While TempIndex <= TempList.Count - 1
                        Select Case TempList(TempIndex)
                            Case "[UserCreatedCount]"
                                UserClass.UserCreatedCount = Val(TempList(TempIndex + 1))
                                ' Steps onto the value line just read, and the increment at the
                                ' loop end moves past it.
                                TempIndex += 1
                            Case "[User Start]"
                                TempIndex += 1
                                TempList2 = New List(Of String)
                                ' Stops on [User End] without consuming it, and the shared
                                ' increment below steps over it. Each block needs that marker, or
                                ' indexing runs past the end of the list.
                                While TempList(TempIndex) <> "[User End]"
                                    TempList2.Add(TempList(TempIndex))
                                    TempIndex += 1
                                End While
                                TempUser = New UserClass
                                TempUser.SetSettingsList(TempList2, False)
                                ' No user counts as logged in straight after loading.
                                TempUser.LoggedIn = False
                                Users.Add(TempUser, TempUser.UID)
                        End Select
                        TempIndex += 1
                    End While
            End Select
        End If
    End Sub

    Public Function AddUser(ByVal TempName As String, ByVal TempPassword As String, Optional ByVal TempAdmin As Boolean = False) As Boolean
        ' Names are unique regardless of case because FindUser lowercases both sides; a duplicate
        ' name returns False.
        If IsNothing(FindUser(TempName)) Then
            Dim TempUser As New UserClass
            ' The counter is raised before use, so a count of 4 gives the UID User5.
            UserClass.UserCreatedCount += 1
            TempUser.UID = "User" & Format(UserClass.UserCreatedCount)
            TempUser.IP = ""
            TempUser.Name = TempName
            TempUser.Password = TempPassword
            TempUser.Admin = TempAdmin
            TempUser.Status = UserClass.eStatus.OffLine
            Users.Add(TempUser, TempUser.UID)
            Return True
        End If
        Return False
    End Function

    Public Function FindUser(ByVal TempName As String, Optional ByVal TempIP As String = "") As UserClass
        Dim Result As UserClass = Nothing

        SyncLock Users
            Dim Index As Integer

            ' An empty name switches the search to IP; with both empty, it matches users whose IP
            ' is empty.
            If TempName <> "" Then
                For Index = 1 To Users.Count
                    If LCase(Users(Index).Name) = LCase(TempName) Then
                        Result = Users(Index)
                    End If
                Next

            Else
                For Index = 1 To Users.Count
                    If Users(Index).IP = TempIP Then
                        Result = Users(Index)
                    End If
                Next
            End If

        End SyncLock

        Return Result
    End Function

    ''' <summary>
    ''' Follows the same matching as FindUser but returns the 1-based position, or -1 when nothing
    ''' matches.
    ''' </summary>
    Public Function FindUserIndex(ByVal TempName As String, Optional ByVal TempIP As String = "") As Integer
        Dim Result As Integer = -1
        If TempName <> "" Then
            For Index As Integer = 1 To Users.Count
                Dim TempUser As UserClass = Users(Index)
                If LCase(TempUser.Name) = LCase(TempName) Then
                    Result = Index
                End If
            Next

        Else
            For Index As Integer = 1 To Users.Count
                Dim TempUser As UserClass = Users(Index)
                If TempUser.IP = TempIP Then
                    Result = Index
                End If
            Next
        End If
        Return Result
    End Function

    Public Function FindRequest(ByRef TempRequest As RequestClass) As RequestClass
        Dim Result As RequestClass = Nothing
        Dim Request2 As RequestClass

        For Each Request2 In Requests
            ' Matches by content: the same requester and requestee objects and the same request
            ' name.
            If Request2.IsDifferent(TempRequest) = False Then
                Result = Request2
            End If
        Next
        Return Result
    End Function

    Public Sub CleanRequests()
        ' Walking backwards keeps the indexes still to be visited valid as items are removed.
        For Index As Integer = Requests.Count To 1 Step -1
            If Not Requests(Index).Requestee.IsConnected Then
                Requests.Remove(Index)
            End If
        Next
    End Sub

    Public Sub New()
        SettingObjects.Add(Language)
        SettingObjects.Add(ChatServer)
        SettingObjects.Add(Server)
    End Sub
End Class

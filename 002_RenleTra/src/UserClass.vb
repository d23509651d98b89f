' Describes one user account together with its connection state. Persisted fields such as UID,
' name, password, admin and remote flags and the idle limit are written and read as alternating
' tag and value lines, while IP, status, lock owner and counters live only in memory. The idle
' timer starts at construction and restarts with ResetIdleTimeLeft, and GetIdleTimeLeft measures
' from that start. UserCreatedCount is shared, so loading it for any user sets it for all.
Imports System.Collections.Generic
Public Class UserClass

    Public Enum eStatus
        LogingIn = 1
        Connected = 2
        OffLine = 3
        PasswordError = 4
    End Enum


    Public Shared ClassName As String = "[UserClass]"
    Public Shared ClassFile As String = "Users.txt"
    Public Shared UserCreatedCount As Integer = 0

    Public IP As String = ""
    Public LoggedIn As Boolean = False 'Logged in computer
    Public TotalConnections As Integer = 0
    Public Status As eStatus = eStatus.OffLine

    Public UID As String = ""
    Public Name As String = ""
    Public Password As String = ""
    Public Admin As Boolean = False
    Public AllowRemoteConnections As Boolean = False
    Public MaxIdleTime As Integer = 5

    Public LockedOwner As UserClass = Nothing

    Public RandomKey As String = ""
    Private IdleStartTime As DateTime = Now
    Public PendingRequests As Integer = 0

    ''' <summary>
    ''' Compares the stored account fields and RandomKey; IP, LoggedIn, Status and PendingRequests
    ''' do not count as a difference.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As UserClass) As Boolean
        Dim TempBoolean As Boolean = False

        If Me.UID <> TempObject.UID Then TempBoolean = True
        If Me.Name <> TempObject.Name Then TempBoolean = True
        If Me.Password <> TempObject.Password Then TempBoolean = True
        If Me.Admin <> TempObject.Admin Then TempBoolean = True
        If Me.AllowRemoteConnections <> TempObject.AllowRemoteConnections Then TempBoolean = True
        If Me.MaxIdleTime <> TempObject.MaxIdleTime Then TempBoolean = True
        If Me.RandomKey <> TempObject.RandomKey Then TempBoolean = True

        Return TempBoolean
    End Function

    ''' <summary>
    ''' Copies connection state and account fields and shares the same LockedOwner reference; the
    ''' target's RandomKey, PendingRequests and idle start time stay as they were.
    ''' </summary>
    Public Sub CopyTo(ByVal TempCopy As UserClass)
        TempCopy.IP = Me.IP
        TempCopy.LoggedIn = Me.LoggedIn
        TempCopy.TotalConnections = Me.TotalConnections
        TempCopy.Status = Me.Status

        TempCopy.UID = Me.UID
        TempCopy.Name = Me.Name
        TempCopy.Password = Me.Password
        TempCopy.Admin = Me.Admin
        TempCopy.AllowRemoteConnections = Me.AllowRemoteConnections
        TempCopy.MaxIdleTime = Me.MaxIdleTime

        TempCopy.LockedOwner = Me.LockedOwner
    End Sub


    ''' <summary>
    ''' The name is matched case-insensitively; Boolean and Integer fields come back as string forms
    ''' such as "True" or "5", and an unknown name or status gives "?".
    ''' </summary>
    Public Function GetPropertyValue(ByVal TempPropertyName As String) As String
        Select Case LCase(TempPropertyName)
            Case "uid" : Return Me.UID
            Case "name" : Return Me.Name
            Case "password" : Return Me.Password
            Case "admin" : Return Me.Admin.ToString
            Case "ip" : Return Me.IP
            Case "allowremoteconnections" : Return Me.AllowRemoteConnections
            Case "maxidletime" : Return Me.MaxIdleTime
            Case "loggedin" : Return Me.LoggedIn
            ' Unlike "loggedin", which returns True or False, this form passes Yes or No through
            ' Prg.Language.Translate.
            Case "loggedinyesno"
                If Me.LoggedIn = True Then
                    Return Prg.Language.Translate("Yes")
                Else
                    Return Prg.Language.Translate("No")
                End If

            Case "pendingrequests" : Return Me.PendingRequests
            Case "status"
                Select Case Me.Status
                    Case eStatus.Connected : Return "Connected"
                    Case eStatus.LogingIn : Return "Loging In"
                    Case eStatus.OffLine : Return "Off-line"
                    Case eStatus.PasswordError : Return "Password Error"
                    Case Else : Return "?"
                End Select
            Case Else : Return "?"
        End Select
    End Function


    ''' <summary>
    ''' The same pairs as GetSettings, interleaved in one list as tag then value and with LoggedIn
    ''' added; this is the layout SetSettingsList reads back.
    ''' </summary>
    Public Function GetSettingsList(Optional ByVal TempEncrypt As Boolean = False) As List(Of String)
        Dim TempList As New List(Of String)
        TempList.Add(ClassName & "[UID]") : TempList.Add(Me.UID)
        TempList.Add(ClassName & "[Name]") : TempList.Add(Me.Name)
        TempList.Add(ClassName & "[Password]") : TempList.Add(Me.Password)
        TempList.Add(ClassName & "[Admin]") : TempList.Add(Me.Admin)
        TempList.Add(ClassName & "[AllowRemoteConnections]") : TempList.Add(Me.AllowRemoteConnections)
        TempList.Add(ClassName & "[MaxIdleTime]") : TempList.Add(Me.MaxIdleTime)
        TempList.Add(ClassName & "[LoggedIn]") : TempList.Add(Me.LoggedIn)

        Return TempList
    End Function

    ''' <summary>
    ''' Values go into TempValues in the same order as their tags in TempCodes, so the two lists
    ''' stay index-aligned; LoggedIn is not included.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[UID]") : TempValues.Add(Me.UID)
        TempCodes.Add(ClassName & "[Name]") : TempValues.Add(Me.Name)
        TempCodes.Add(ClassName & "[Password]") : TempValues.Add(Me.Password)
        TempCodes.Add(ClassName & "[Admin]") : TempValues.Add(Me.Admin)
        TempCodes.Add(ClassName & "[AllowRemoteConnections]") : TempValues.Add(Me.AllowRemoteConnections)
        TempCodes.Add(ClassName & "[MaxIdleTime]") : TempValues.Add(Me.MaxIdleTime)
    End Sub


    ''' <summary>
    ''' A two-step scan: a recognised tag line is remembered and the following line is assigned to
    ''' that field, so tag and value must be adjacent. [Key] and [MaxConnections] are recognised but
    ''' their values are discarded. Values are converted implicitly, so "True" or "False" set the
    ''' flags and MaxIdleTime needs numeric text, otherwise the conversion throws.
    ''' </summary>
    Public Sub SetSettingsList(ByRef TempList As List(Of String), Optional ByVal TempDecrypt As Boolean = False)
        Dim TempLine As String, TempLastProperty As String = ""

        For Each TempLine In TempList
            Select Case TempLastProperty
                Case ClassName & "[UID]" : Me.UID = TempLine
                Case ClassName & "[Name]" : Me.Name = TempLine
                Case ClassName & "[Password]" : Me.Password = TempLine
                Case ClassName & "[Admin]" : Me.Admin = TempLine
                Case ClassName & "[AllowRemoteConnections]" : Me.AllowRemoteConnections = TempLine
                Case ClassName & "[MaxIdleTime]" : Me.MaxIdleTime = TempLine
                Case ClassName & "[UserCreatedCount]" : UserCreatedCount = TempLine

                Case ClassName & "[LoggedIn]" : Me.LoggedIn = TempLine
            End Select

            ' A value line whose text exactly equals a tag is also taken as a tag here.
            TempLastProperty = ""
            Select Case TempLine
                Case ClassName & "[UID]"
                Case ClassName & "[Name]"
                Case ClassName & "[Password]"
                Case ClassName & "[Key]"
                Case ClassName & "[Admin]"
                Case ClassName & "[MaxConnections]"
                Case ClassName & "[AllowRemoteConnections]"
                Case ClassName & "[MaxIdleTime]"
                Case ClassName & "[UserCreatedCount]"

                Case ClassName & "[LoggedIn]"
                Case Else : Continue For
            End Select
            TempLastProperty = TempLine
        Next
    End Sub


    Public Sub ResetIdleTimeLeft()
        IdleStartTime = Now
    End Sub

    Public Function GetIdleTimeLeft() As Integer
        Dim Temp As Integer = MaxIdleTime
        Dim TempSpan As TimeSpan

        TempSpan = Now - IdleStartTime
        ' Adds the span's parts into whole seconds, dropping milliseconds; e.g. MaxIdleTime 5 with
        ' 2 min 10 s elapsed gives 300 - 130 = 170, and the result turns negative once the limit
        ' has passed.
        Temp = TempSpan.Seconds + (TempSpan.Minutes * 60) + (TempSpan.Hours * 60 * 60) + (TempSpan.Days * 24 * 60 * 60)
        Temp = (MaxIdleTime * 60) - Temp

        Return Temp
    End Function


    Public Function IsConnected() As Boolean
        ' Only Connected counts; LogingIn, OffLine and PasswordError all return False.
        If Me.Status = UserClass.eStatus.Connected Then Return True
        Return False
    End Function

End Class

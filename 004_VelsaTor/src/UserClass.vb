''' <summary>
''' Represents one user: identity, password, admin and remote-access flags, connection status and an
''' idle timer. Its settings travel as code/value line pairs. GetSettings fills two parallel lists,
''' while GetSettingsList builds one interleaved list that also carries LoggedIn. SetSettingsList
''' reads an interleaved list in which each value line follows its code line. The idle timer starts
''' on construction and restarts on ResetIdleTimeLeft, and GetIdleTimeLeft counts down from
''' MaxIdleTime minutes.
''' </summary>
Public Class UserClass

    'General
    Public Shared ClassName As String = "[UserClass]"
    Public Shared ClassFile As String = "Users.txt"
    ''' <summary>
    ''' Shared by all instances; SetSettingsList overwrites it for every user when it meets a
    ''' "[UserClass][UserCreatedCount]" code.
    ''' </summary>
    Public Shared UserCreatedCount As Integer = 0

    'Temporal
    Public IP As String = ""
    Public LoggedIn As Boolean = False
    Public TotalConnections As Integer = 0
    Public Status As eStatus = eStatus.OffLine
    Public UID As String = ""
    Public Name As String = ""
    Public Password As String = ""
    Public Admin As Boolean = False
    Public AllowRemoteConnections As Boolean = False
    ''' <summary>
    ''' Minutes: GetIdleTimeLeft multiplies it by 60, so the default 2 gives 120 seconds.
    ''' </summary>
    Public MaxIdleTime As Integer = 2
    Public LockedOwner As UserClass = Nothing
    Public RandomKey As String = ""
    Public SupportedFunctions As New List(Of String)

    'Status
    Enum eStatus
        LogingIn = 1
        Connected = 2
        OffLine = 3
        PasswordError = 4
        RemoteNotAllowed = 5
    End Enum

    ''' <summary>
    ''' LockedOwner is copied as a reference, so both objects point at the same owner object.
    ''' </summary>
    Public Sub CopyTo(TempCopy As UserClass)
        TempCopy.IP = IP
        TempCopy.LoggedIn = LoggedIn
        TempCopy.TotalConnections = TotalConnections
        TempCopy.Status = Status
        TempCopy.UID = UID
        TempCopy.Name = Name
        TempCopy.Password = Password
        TempCopy.Admin = Admin
        TempCopy.AllowRemoteConnections = AllowRemoteConnections
        TempCopy.MaxIdleTime = MaxIdleTime
        TempCopy.LockedOwner = LockedOwner
    End Sub

    'Properties
    Public Function GetPropertyValue(TempPropertyName As String) As String
        ' Matching ignores case, so "Name" and "NAME" both return Name; unknown names give "?",
        ' and Boolean and Integer fields come back as their string forms.
        Select Case LCase(TempPropertyName)
            Case "uid" : Return UID
            Case "name" : Return Name
            Case "password" : Return Password
            Case "admin" : Return Admin.ToString
            Case "ip" : Return IP
            Case "allowremoteconnections" : Return AllowRemoteConnections
            Case "maxidletime" : Return MaxIdleTime
            Case "status"
                Select Case Me.Status
                    Case eStatus.Connected : Return "Connected"
                    Case eStatus.LogingIn : Return "Loging In"
                    Case eStatus.OffLine : Return "Off-line"
                    Case eStatus.PasswordError : Return "Password Error"
                    ' RemoteNotAllowed has no case of its own, so it also reports "?".
                    Case Else : Return "?"
                End Select
            Case Else : Return "?"
        End Select
    End Function

    'Functions

    Public Function GetSettingsList(Optional TempEncrypt As Boolean = False) As List(Of String)
        ' Returns the pairs already interleaved, code then value, the layout SetSettingsList
        ' expects.
        Dim TempList As New List(Of String)

        TempList.Add(ClassName & "[UID]")
        TempList.Add(UID)
        TempList.Add(ClassName & "[Name]")
        TempList.Add(Name)
        TempList.Add(ClassName & "[Password]")
        TempList.Add(Password)
        TempList.Add(ClassName & "[Admin]")
        TempList.Add(Admin)
        TempList.Add(ClassName & "[AllowRemoteConnections]")
        TempList.Add(AllowRemoteConnections)
        TempList.Add(ClassName & "[MaxIdleTime]")
        TempList.Add(MaxIdleTime)
        TempList.Add(ClassName & "[LoggedIn]")
        TempList.Add(LoggedIn)

        Return TempList
    End Function

    ''' <summary>
    ''' Unlike GetSettingsList, LoggedIn is left out here, so a list written through this method
    ''' carries only these six fields.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[UID]")
        TempValues.Add(UID)
        TempCodes.Add(ClassName & "[Name]")
        TempValues.Add(Name)
        TempCodes.Add(ClassName & "[Password]")
        TempValues.Add(Password)
        TempCodes.Add(ClassName & "[Admin]")
        TempValues.Add(Admin)
        TempCodes.Add(ClassName & "[AllowRemoteConnections]")
        TempValues.Add(AllowRemoteConnections)
        TempCodes.Add(ClassName & "[MaxIdleTime]")
        TempValues.Add(MaxIdleTime)
    End Sub

    Public Sub SetSettingsList(ByRef TempList As List(Of String), Optional TempDecrypt As Boolean = False)
        Dim cTempLine As String
        Dim cSkipLine As String = ""

        For Each cTempLine In TempList
            ' Same two-line scheme as ServerClass.SetSettings: cSkipLine remembers a known code so
            ' the next line becomes its value; e.g. "[UserClass][MaxIdleTime]" followed by "5"
            ' sets MaxIdleTime to 5. CInt and CBool throw on text they cannot convert.
            Select Case cSkipLine
                Case ClassName & "[UID]" : UID = cTempLine
                Case ClassName & "[Name]" : Name = cTempLine
                Case ClassName & "[Password]" : Password = cTempLine
                Case ClassName & "[Admin]" : Admin = CBool(cTempLine)
                Case ClassName & "[AllowRemoteConnections]" : AllowRemoteConnections = CBool(cTempLine)
                Case ClassName & "[MaxIdleTime]" : MaxIdleTime = CInt(cTempLine)

                    'Non-Editable properties
                Case ClassName & "[UserCreatedCount]" : UserCreatedCount = CInt(cTempLine)
                Case ClassName & "[LoggedIn]" : LoggedIn = CBool(cTempLine)
            End Select

            cSkipLine = ""
            If cTempLine = ClassName & "[UID]" _
                Or cTempLine = ClassName & "[Name]" _
                Or cTempLine = ClassName & "[Password]" _
                Or cTempLine = ClassName & "[Key]" _
                Or cTempLine = ClassName & "[Admin]" _
                Or cTempLine = ClassName & "[MaxConnections]" _
                Or cTempLine = ClassName & "[AllowRemoteConnections]" _
                Or cTempLine = ClassName & "[MaxIdleTime]" _
                Or cTempLine = ClassName & "[UserCreatedCount]" _
                Or cTempLine = ClassName & "[LoggedIn]" Then
                cSkipLine = cTempLine
            End If
        Next
    End Sub

    'Time Stuff
    Private IdleStartTime As Date
    Public Sub New()
        IdleStartTime = Now
    End Sub
    Public Sub ResetIdleTimeLeft()
        ' Moves the idle start to now, so GetIdleTimeLeft again counts down from the full
        ' MaxIdleTime.
        IdleStartTime = Now
    End Sub
    Public Function GetIdleTimeLeft() As Integer
        Dim TempIdleTimeLeft As Integer = MaxIdleTime

        ' The Days, Hours, Minutes and Seconds parts are summed, so 1 day and 5 minutes counts as
        ' 86700 seconds.
        With Now - IdleStartTime
            TempIdleTimeLeft = .Seconds + (.Minutes * 60) + (.Hours * 60 * 60) + (.Days * 24 * 60 * 60)
        End With

        ' With MaxIdleTime 2 and 90 seconds elapsed, 120 - 90 leaves 30 seconds; past the limit
        ' the result goes negative rather than stopping at zero.
        TempIdleTimeLeft = (MaxIdleTime * 60) - TempIdleTimeLeft

        Return TempIdleTimeLeft
    End Function
    Public Function IsConnected() As Boolean
        Return Me.Status = eStatus.Connected
    End Function

End Class

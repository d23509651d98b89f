''' <summary>
''' Holds one user's account settings together with session state such as IP, login status and an
''' idle timer. GetSettingsList and GetSettings turn the settings into tag and value strings, and
''' SetSettingsList reads them back, taking each value from the line after its tag. IsDifferent and
''' CopyTo compare and duplicate records. ResetIdleTimeLeft and GetIdleTimeLeft measure idle time
''' against MaxIdleTime minutes.
''' </summary>
Public Class UserClass
    Public IP As String = ""
    Public LoggedIn As Boolean = False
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
    ''' <summary>
    ''' Set on construction and by ResetIdleTimeLeft; GetIdleTimeLeft measures from it.
    ''' </summary>
    Private IdleStartTime As Date
    Public Shared ClassName As String = "[UserClass]"
    Public Shared ClassFile As String = "Users.txt"
    Public PendingRequests As Integer = 0
    ''' <summary>
    ''' Shared by all instances. SetSettingsList overwrites it when a loaded list carries its tag,
    ''' though neither GetSettingsList nor GetSettings writes that tag.
    ''' </summary>
    Public Shared UserCreatedCount As Integer = 0

  ''' <summary>
  ''' Compares only the stored account fields. Session fields such as IP, LoggedIn, Status,
  ''' TotalConnections, PendingRequests and LockedOwner never make two users differ.
  ''' </summary>
  Public Function IsDifferent(ByVal TempObject As UserClass) As Boolean
        Dim TempDifferent As Boolean = False
        If UID <> TempObject.UID Then TempDifferent = True
        If Name <> TempObject.Name Then TempDifferent = True
        If Password <> TempObject.Password Then TempDifferent = True
        If Admin <> TempObject.Admin Then TempDifferent = True
        If AllowRemoteConnections <> TempObject.AllowRemoteConnections Then TempDifferent = True
        If MaxIdleTime <> TempObject.MaxIdleTime Then TempDifferent = True
        If RandomKey <> TempObject.RandomKey Then TempDifferent = True

        Return TempDifferent
    End Function

    ''' <summary>
    ''' Copies the LockedOwner reference itself, so both users then point to the same owner.
    ''' PendingRequests and the idle start time are not copied.
    ''' </summary>
    Public Sub CopyTo(ByVal TempCopy As UserClass)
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
        TempCopy.RandomKey = RandomKey
    End Sub

    ''' <summary>
    ''' Matching ignores case. Boolean and Integer fields come back in string form, such as "True"
    ''' or "5", and an unknown name gives "?".
    ''' </summary>
    Public Function GetPropertyValue(ByVal TempPropertyName As String) As String
        Select Case LCase(TempPropertyName)
            Case "uid" : Return UID
            Case "name" : Return Name
            Case "password" : Return Password
            Case "admin" : Return Admin.ToString
            Case "ip" : Return IP
            Case "allowremoteconnections" : Return AllowRemoteConnections
            Case "maxidletime" : Return MaxIdleTime
            Case "loggedin" : Return LoggedIn
            Case "loggedinyesno" : If LoggedIn Then Return Prg.Language.Translate("Yes") Else Return Prg.Language.Translate("No")
            Case "pendingrequests" : Return PendingRequests
            Case "status"
                Select Case Status
                    Case eStatus.Connected : Return "Connected"
                    Case eStatus.LogingIn : Return "Loging In"
                    Case eStatus.OffLine : Return "Off-line"
                    Case eStatus.PasswordError : Return "Password Error"
                    Case Else : Return "?"
                End Select
            Case Else
                Return "?"
        End Select
    End Function

    ''' <summary>
    ''' Returns alternating entries, tag then value, for example "[UserClass][Name]" followed by the
    ''' name. This is the layout SetSettingsList parses.
    ''' </summary>
    Public Function GetSettingsList(Optional ByVal TempEncrypt As Boolean = False) As Collections.Generic.List(Of String)
        Dim ReturnList As New Collections.Generic.List(Of String)
        ReturnList.Add(ClassName & "[UID]") : ReturnList.Add(UID)
        ReturnList.Add(ClassName & "[Name]") : ReturnList.Add(Name)
        ReturnList.Add(ClassName & "[Password]") : ReturnList.Add(Password)
        ReturnList.Add(ClassName & "[Admin]") : ReturnList.Add(Admin)
        ReturnList.Add(ClassName & "[AllowRemoteConnections]") : ReturnList.Add(AllowRemoteConnections)
        ReturnList.Add(ClassName & "[MaxIdleTime]") : ReturnList.Add(MaxIdleTime)
        ReturnList.Add(ClassName & "[LoggedIn]") : ReturnList.Add(LoggedIn)

        Return ReturnList
    End Function

    ''' <summary>
    ''' Writes the same tags into TempCodes and the values into TempValues at matching positions,
    ''' but leaves out the LoggedIn entry that GetSettingsList adds.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As Collections.Generic.List(Of String), ByRef TempValues As Collections.Generic.List(Of String), Optional ByVal TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[UID]") : TempValues.Add(UID)
        TempCodes.Add(ClassName & "[Name]") : TempValues.Add(Name)
        TempCodes.Add(ClassName & "[Password]") : TempValues.Add(Password)

        TempCodes.Add(ClassName & "[Admin]") : TempValues.Add(Admin)
        TempCodes.Add(ClassName & "[AllowRemoteConnections]") : TempValues.Add(AllowRemoteConnections)
        TempCodes.Add(ClassName & "[MaxIdleTime]") : TempValues.Add(MaxIdleTime)
    End Sub
    ''' <summary>
    ''' Reads the list as a two-state scan: a line equal to a known tag is remembered, and the next
    ''' line is assigned to that property. For ["[UserClass][MaxIdleTime]", "10"], the first line
    ''' sets CurrentProperty and the second sets MaxIdleTime to 10. Other lines are skipped. CBool
    ''' and CInt throw if a value line cannot be converted.
    ''' </summary>
    Public Sub SetSettingsList(ByRef TempList As Collections.Generic.List(Of String), Optional ByVal TempDecrypt As Boolean = False)
        Dim TempLine As String
        Dim CurrentProperty As String = ""
        For Each TempLine In TempList
            Select Case CurrentProperty
                Case ClassName & "[UID]" : UID = TempLine
                Case ClassName & "[Name]" : Name = TempLine
                Case ClassName & "[Password]" : Password = TempLine
                Case ClassName & "[Admin]" : Admin = CBool(TempLine)
                Case ClassName & "[AllowRemoteConnections]" : AllowRemoteConnections = CBool(TempLine)
                Case ClassName & "[MaxIdleTime]" : MaxIdleTime = CInt(TempLine)
                Case ClassName & "[UserCreatedCount]" : UserCreatedCount = CInt(TempLine)
                Case ClassName & "[LoggedIn]" : LoggedIn = CBool(TempLine)
            End Select


            ' Cleared before the tag test, so a tag applies only to the line right after it. The
            ' [Key] and [MaxConnections] tags are recognised below but have no case above, so
            ' their values are read and dropped.
            CurrentProperty = ""

            If TempLine = ClassName & "[UID]" Or
                TempLine = ClassName & "[Name]" Or
                TempLine = ClassName & "[Password]" Or
                TempLine = ClassName & "[Key]" Or
                TempLine = ClassName & "[Admin]" Or
                TempLine = ClassName & "[MaxConnections]" Or
                TempLine = ClassName & "[AllowRemoteConnections]" Or
                TempLine = ClassName & "[MaxIdleTime]" Or
                TempLine = ClassName & "[UserCreatedCount]" Or
                TempLine = ClassName & "[LoggedIn]" Then
                CurrentProperty = TempLine
            End If
        Next
    End Sub
    Sub New()
        IdleStartTime = Now
    End Sub
    Public Sub ResetIdleTimeLeft()
        IdleStartTime = Now
    End Sub
    ''' <summary>
    ''' Returns the seconds left before the idle limit, which go negative once it has passed. With
    ''' MaxIdleTime 5 and 90 seconds elapsed, 300 - 90 gives 210.
    ''' </summary>
    Public Function GetIdleTimeLeft() As Integer
        Dim ReturnValue As Integer = MaxIdleTime
        Dim TempSpan As TimeSpan = Now - IdleStartTime

        ' Whole seconds of the span, built from its parts, so fractions of a second are dropped.
        ReturnValue = TempSpan.Seconds + TempSpan.Minutes * 60 + TempSpan.Hours * 60 * 60 + TempSpan.Days * 24 * 60 * 60
        ReturnValue = MaxIdleTime * 60 - ReturnValue

        Return ReturnValue
    End Function
    Public Function IsConnected() As Boolean
        If Status = eStatus.Connected Then Return True
        Return False
    End Function
    ''' <summary>
    ''' A new user starts as OffLine; GetPropertyValue maps each value to display text.
    ''' </summary>
    Public Enum eStatus As Integer
        LogingIn = 1
        Connected = 2
        OffLine = 3
        PasswordError = 4
    End Enum
End Class

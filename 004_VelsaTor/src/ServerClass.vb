''' <summary>
''' Holds one server's configuration and moves it to and from a flat settings list of text lines.
''' CopyTo and IsDifferent cover the same nine values, so a working copy can be edited and then
''' compared with the original to detect changes. GetSettings appends code/value pairs to two
''' parallel lists. SetSettings reads them back from one list in which each value line directly
''' follows its code line. Both methods can encrypt and decrypt the two passwords, so writer and
''' reader must pass the same flag.
''' </summary>
Public Class ServerClass

    ''' <summary>
    ''' Prefix of every settings code this class writes or reads, e.g. "[ServerClass][Name]";
    ''' changing it leaves earlier saved lists unmatched by SetSettings.
    ''' </summary>
    Public Shared ClassName As String = "[ServerClass]"

    ' Temporal Variables

    Public Name As String
    Public RemoteEnabled As Boolean
    Public RemoteWebAddress As String
    Public RemotePassword As String
    Public AdminUser As New UserClass
    Public RequirePasswordForClose As Boolean
    Public RequirePasswordForConfiguration As Boolean
    Public LastUpdated As String

    ''' <summary>
    ''' Writes the admin name and password into the target's existing AdminUser instead of handing
    ''' over this AdminUser object, so the two copies stay separate.
    ''' </summary>
    Public Sub CopyTo(TempServer As ServerClass)
        TempServer.Name = Name
        TempServer.RemoteEnabled = RemoteEnabled
        TempServer.RemoteWebAddress = RemoteWebAddress
        TempServer.RemotePassword = RemotePassword
        TempServer.RequirePasswordForClose = RequirePasswordForClose
        TempServer.RequirePasswordForConfiguration = RequirePasswordForConfiguration
        TempServer.AdminUser.Name = AdminUser.Name
        TempServer.AdminUser.Password = AdminUser.Password
        TempServer.LastUpdated = LastUpdated
    End Sub

    ''' <summary>
    ''' Checks all fields without stopping early; True when any one of the nine values differs.
    ''' </summary>
    Public Function IsDifferent(TempObject As ServerClass) As Boolean
        Dim bDifferent As Boolean = False

        If Name <> TempObject.Name Then bDifferent = True
        If RemoteEnabled <> TempObject.RemoteEnabled Then bDifferent = True
        If RemoteWebAddress <> TempObject.RemoteWebAddress Then bDifferent = True
        If RemotePassword <> TempObject.RemotePassword Then bDifferent = True
        If RequirePasswordForClose <> TempObject.RequirePasswordForClose Then bDifferent = True
        If RequirePasswordForConfiguration <> TempObject.RequirePasswordForConfiguration Then bDifferent = True
        If AdminUser.Name <> TempObject.AdminUser.Name Then bDifferent = True
        If AdminUser.Password <> TempObject.AdminUser.Password Then bDifferent = True
        If LastUpdated <> TempObject.LastUpdated Then bDifferent = True

        Return bDifferent
    End Function

    ''' <summary>
    ''' Both lists grow in step, so index i of TempCodes names the value at index i of TempValues;
    ''' Boolean fields become "True" or "False" when added.
    ''' </summary>
    Public Sub GetSettings(ByRef TempCodes As List(Of String), ByRef TempValues As List(Of String), Optional TempEncrypt As Boolean = False)
        TempCodes.Add(ClassName & "[Name]")
        TempValues.Add(Name)
        TempCodes.Add(ClassName & "[RemoteEnabled]")
        TempValues.Add(RemoteEnabled)
        TempCodes.Add(ClassName & "[RemoteWebAddress]")
        TempValues.Add(RemoteWebAddress)
        TempCodes.Add(ClassName & "[RemotePassword]")
        If TempEncrypt = True Then
            ' Encrypt runs first and its result is hex-encoded; SetSettings undoes this in reverse
            ' order, HexToString then Decrypt.
            TempValues.Add(General.StringToHex(General.Encrypt(Prg.EncryptionKey, RemotePassword)))
        Else
            TempValues.Add(RemotePassword)
        End If
        TempCodes.Add(ClassName & "[AdminName]")
        TempValues.Add(AdminUser.Name)
        TempCodes.Add(ClassName & "[AdminPassword]")
        If TempEncrypt = True Then
            TempValues.Add(General.StringToHex(General.Encrypt(Prg.EncryptionKey, AdminUser.Password)))
        Else
            TempValues.Add(AdminUser.Password)
        End If
        TempCodes.Add(ClassName & "[PasswordClose]")
        TempValues.Add(RequirePasswordForClose)
        TempCodes.Add(ClassName & "[PasswordConfig]")
        TempValues.Add(RequirePasswordForConfiguration)
        TempCodes.Add(ClassName & "[LastUpdated]")
        TempValues.Add(LastUpdated)
    End Sub

    ''' <summary>
    ''' Lines with another class's prefix match nothing here, so one list holding several classes'
    ''' settings can be passed to each of them.
    ''' </summary>
    Public Sub SetSettings(TempList As List(Of String), Optional TempDecrypt As Boolean = False)
        Dim cTempLine As String
        Dim cSkipLine As String = ""

        For Each cTempLine In TempList
            ' cSkipLine holds the previous line when it was a known code, making the current line
            ' its value. For the lines "[ServerClass][Name]", "Main", the first pass matches no
            ' case and stores the code, and the second sets Name to "Main".
            Select Case cSkipLine
                Case ClassName & "[Name]" : Name = cTempLine
                Case ClassName & "[RemoteEnabled]" : RemoteEnabled = CBool(cTempLine)
                Case ClassName & "[RemoteWebAddress]" : RemoteWebAddress = CStr(cTempLine)
                Case ClassName & "[RemotePassword]"
                    If TempDecrypt = True Then
                        RemotePassword = General.Decrypt(Prg.EncryptionKey, General.HexToString(cTempLine))
                    Else
                        RemotePassword = CStr(cTempLine)
                    End If
                Case ClassName & "[AdminName]" : AdminUser.Name = CStr(cTempLine)
                Case ClassName & "[AdminPassword]"
                    If TempDecrypt = True Then
                        AdminUser.Password = General.Decrypt(Prg.EncryptionKey, General.HexToString(cTempLine))
                    Else
                        AdminUser.Password = CStr(cTempLine)
                    End If
                Case ClassName & "[PasswordClose]" : RequirePasswordForClose = CBool(cTempLine)
                Case ClassName & "[PasswordConfig]" : RequirePasswordForConfiguration = CBool(cTempLine)
                Case ClassName & "[LastUpdated]" : LastUpdated = CStr(cTempLine)
            End Select


            cSkipLine = ""

            ' Only a line equal to one of these codes arms the next line as a value; value lines
            ' and unknown lines leave cSkipLine empty, so each code applies to exactly one
            ' following line.
            If cTempLine = ClassName & "[Name]" _
                Or cTempLine = ClassName & "[RemoteEnabled]" _
                Or cTempLine = ClassName & "[RemoteWebAddress]" _
                Or cTempLine = ClassName & "[RemotePassword]" _
                Or cTempLine = ClassName & "[AdminName]" _
                Or cTempLine = ClassName & "[AdminPassword]" _
                Or cTempLine = ClassName & "[AdminKey]" _
                Or cTempLine = ClassName & "[PasswordClose]" _
                Or cTempLine = ClassName & "[PasswordConfig]" _
                Or cTempLine = ClassName & "[LastUpdated]" _
                    Then cSkipLine = cTempLine

        Next
    End Sub

End Class

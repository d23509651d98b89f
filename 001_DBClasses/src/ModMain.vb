''' <summary>
''' The library's own globals: the GeneralClass instance that the data classes call, and the
''' helpers that they call unqualified.
''' </summary>
Friend Module ModMain
    Public General As New GeneralClass

    Public Function RemoveAccentedCharacters(ByVal TempString As String) As String
        Return General.RemoveAccentedCharacters(TempString)
    End Function
    Public Function GetClone(ByRef TempSource As Object) As Object
        Return General.GetClone(TempSource)
    End Function
    Public Function GenerateSecurityKey(ByVal TempLen As Integer, Optional ByVal TempAcceptedChars As String = "") As String
        Return General.GenerateSecurityKey(TempLen, TempAcceptedChars)
    End Function

    ''' <summary>
    ''' New instance of a class of this library by name: "XClass", "DBClasses.XClass", or
    ''' "List of XClass" for a new List(Of XClass). Nothing when no class has that name.
    ''' </summary>
    Public Function GetNewInstance(ByVal TempClassName As String) As Object
        Dim TempIsList As Boolean = TempClassName.StartsWith("List of ")
        If TempIsList Then TempClassName = TempClassName.Substring(8)
        If TempClassName.StartsWith("DBClasses.") Then TempClassName = TempClassName.Substring(10)

        Dim TempType As Type = GetType(ModMain).Assembly.GetType("DBClasses." & TempClassName, False, True)
        If IsNothing(TempType) Then Return Nothing
        If TempIsList Then TempType = GetType(List(Of )).MakeGenericType(TempType)
        Return Activator.CreateInstance(TempType)
    End Function
End Module

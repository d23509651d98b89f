''' <summary>
''' Records one named request from a requester to a requestee. IsDifferent compares the two users by
''' object identity and the name as a string.
''' </summary>
Public Class RequestClass

    Public Requester As UserClass
    Public RequestName As String
    Public Requestee As UserClass

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Two requests match only when all three fields agree.
    ''' </summary>
    Public Function IsDifferent(ByVal TempObject As RequestClass) As Boolean
        Dim Different As Boolean = False
        If (Me.Requester IsNot TempObject.Requester) Then
            Different = True
        End If
        If (Me.Requestee IsNot TempObject.Requestee) Then
            Different = True
        End If
        If (Me.RequestName <> TempObject.RequestName) Then
            Different = True
        End If
        Return Different
    End Function

End Class

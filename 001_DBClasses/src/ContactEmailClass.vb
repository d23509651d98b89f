' Stores one email address with a description. EmailForSearch and DescriptionForSearch return
' those values passed through RemoveAccentedCharacters on each read, and the constructor numbers
' the instance through WorkUIDCount and WorkUID.
Imports ModMain

<Serializable()> _
Public Class ContactEmailClass
    Inherits StandardClassProceduresClass
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public ReadOnly Property EmailForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Email)
        End Get
    End Property
    Public ReadOnly Property DescriptionForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Description)
        End Get
    End Property
    ''' <summary>
    ''' The backing fields start as "", so the search properties never receive Nothing unless a
    ''' caller sets it.
    ''' </summary>
    Private _Email As String = ""
    Private _Description As String = ""
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

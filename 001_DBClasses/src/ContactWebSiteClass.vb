' Stores one web address with a description. Only the description has a ForSearch form, passed
' through RemoveAccentedCharacters, and the constructor numbers the instance through WorkUIDCount
' and WorkUID.
Imports ModMain

<Serializable()> _
Public Class ContactWebSiteClass
    Inherits StandardClassProceduresClass
    Public Property Address() As String
        Get
            Return _Address
        End Get
        Set(ByVal value As String)
            _Address = value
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
    Public ReadOnly Property DescriptionForSearch() As String
        Get
            Return RemoveAccentedCharacters(_Description)
        End Get
    End Property
    ''' <summary>
    ''' Both fields default to "" rather than Nothing.
    ''' </summary>
    Private _Address As String = ""
    Private _Description As String = ""
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

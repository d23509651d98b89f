''' <summary>
''' Names a group of PropertyDefinitionClass objects. GroupObjects starts as an empty list, so items
''' can be added without creating it first, and the constructor numbers the instance through
''' WorkUIDCount and WorkUID.
''' </summary>
<Serializable()> _
Public Class GroupPropertyDefinitionsClass
    Inherits StandardClassProceduresClass
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property GroupObjects() As List(Of PropertyDefinitionClass)
        Get
            Return _GroupObjects
        End Get
        Set(ByVal value As List(Of PropertyDefinitionClass))
            _GroupObjects = value
        End Set
    End Property
    Private _Name As String = ""
    Private _GroupObjects As New List(Of PropertyDefinitionClass)
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

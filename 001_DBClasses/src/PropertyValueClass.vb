''' <summary>
''' One property value on a product, stored as text and optionally linked to a
''' PropertyDefinitionClass. When a definition is attached, its Name list is used in place of the
''' stored one.
''' </summary>
<System.Serializable()> _
Public Class PropertyValueClass
    Inherits StandardClassProceduresClass

#Region " locals "
    Private _Name As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Nothing means the value stands alone and uses its own names.
    ''' </summary>
    Private _Definition As PropertyDefinitionClass = Nothing
    Private _Value As String = ""
#End Region

#Region " properties "
    Public Property Name() As List(Of String)
        Get
            ' The stored _Name is kept but hidden while Definition is set; the setter always
            ' writes _Name, so assigning Name shows no effect until Definition is cleared.
            If Not (IsNothing(_Definition)) Then
                Return _Definition.Name
            Else
                Return _Name
            End If
        End Get
        Set(ByVal value As List(Of String))
            _Name = value
        End Set
    End Property

    Public Property Definition() As PropertyDefinitionClass
        Get
            Return _Definition
        End Get
        Set(ByVal value As PropertyDefinitionClass)
            _Definition = value
        End Set
    End Property

    Public Property Value() As String
        Get
            Return _Value
        End Get
        Set(ByVal value As String)
            _Value = value
        End Set
    End Property

    ''' <summary>
    ''' Reads Name, so it uses the Definition's names when one is set.
    ''' </summary>
    Public ReadOnly Property NameForSearch() As List(Of String)
        Get
            Dim TempNames As New List(Of String)
            Dim TempName As String = ""
            For Each TempName In Name
                TempNames.Add(General.RemoveAccentedCharacters(TempName))
            Next
            Return TempNames
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and assigns it to WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

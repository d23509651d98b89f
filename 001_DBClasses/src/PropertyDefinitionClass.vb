''' <summary>
''' Defines a kind of product property: its names, a default value, whether it is numeric or uses
''' number formatting, and an optional list of allowed values that may accept additions.
''' PropertyValueClass instances can point at a definition and then take their names from it.
''' </summary>
<System.Serializable()> _
Public Class PropertyDefinitionClass
    Inherits StandardClassProceduresClass

    ''' <summary>
    ''' Members start at 1, so an eValueTypes variable left at its default of 0 matches neither of
    ''' them.
    ''' </summary>
    Public Enum eValueTypes
        Number = 1
        Text = 2
    End Enum

#Region " locals "
    ''' <summary>
    ''' Several names per definition; any PropertyValueClass linked here shows this list as its
    ''' Name.
    ''' </summary>
    Private _Name As List(Of String) = New List(Of String)
    Private _DefaultValue As String = ""
    Private _IsNumeric As Boolean = False
    Private _UseNumberFormat As Boolean = False
    Private _UsePossibleValues As Boolean = False
    ''' <summary>
    ''' Allowed values are kept as text even when IsNumeric is set.
    ''' </summary>
    Private _PossibleValues As List(Of String) = New List(Of String)
    Private _CanAddNewValues As Boolean = False
#End Region

#Region " properties "
    Public Property Name() As List(Of String)
        Get
            Return _Name
        End Get
        Set(ByVal value As List(Of String))
            _Name = value
        End Set
    End Property

    Public Property DefaultValue() As String
        Get
            Return _DefaultValue
        End Get
        Set(ByVal value As String)
            _DefaultValue = value
        End Set
    End Property

    Public Property IsNumeric() As Boolean
        Get
            Return _IsNumeric
        End Get
        Set(ByVal value As Boolean)
            _IsNumeric = value
        End Set
    End Property

    Public Property UseNumberFormat() As Boolean
        Get
            Return _UseNumberFormat
        End Get
        Set(ByVal value As Boolean)
            _UseNumberFormat = value
        End Set
    End Property
    Public Property UsePossibleValues() As Boolean
        Get
            Return _UsePossibleValues
        End Get
        Set(ByVal value As Boolean)
            _UsePossibleValues = value
        End Set
    End Property

    Public Property PossibleValues() As List(Of String)
        Get
            Return _PossibleValues
        End Get
        Set(ByVal value As List(Of String))
            _PossibleValues = value
        End Set
    End Property

    Public Property CanAddNewValues() As Boolean
        Get
            Return _CanAddNewValues
        End Get
        Set(ByVal value As Boolean)
            _CanAddNewValues = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Increments the inherited WorkUIDCount and assigns the new value to WorkUID.
    ''' </summary>
    Public Sub New()
        MyBase.new()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' Describes a state or province: its names, an abbreviation, the taxes applied there, and property
''' values used to exclude products. Each list starts empty and the abbreviation starts as an empty
''' string.
''' </summary>
<System.Serializable()> Public Class StateClass
    Inherits StandardClassProceduresClass


    'Private variables
    Private _Name As List(Of String)
    ''' <summary>
    ''' A single string, unlike Name, which is a list.
    ''' </summary>
    Private _Abbreviation As String
    Private _Taxes As List(Of TaxClass)
    ''' <summary>
    ''' A list of PropertyValueClass entries; matching products against them is not done in this
    ''' class.
    ''' </summary>
    Private _ExcludedProductsByProperties As List(Of PropertyValueClass)

#Region "Public Variables"
    Property Name As List(Of String)
        Set(value As List(Of String))
            _Name = value
        End Set
        Get
            Return _Name
        End Get
    End Property

    Property Abbreviation As String
        Set(value As String)
            _Abbreviation = value
        End Set
        Get
            Return _Abbreviation
        End Get
    End Property


    Property Taxes As List(Of TaxClass)
        Set(value As List(Of TaxClass))
            _Taxes = value
        End Set
        Get
            Return _Taxes
        End Get
    End Property


    Public Property ExcludedProductsByProperties As List(Of PropertyValueClass)
        Set(value As List(Of PropertyValueClass))
            _ExcludedProductsByProperties = value
        End Set
        Get
            Return _ExcludedProductsByProperties
        End Get
    End Property

#End Region

    'New Sub
    Sub New()

        'Set default variables
        _Name = New List(Of String)
        _Abbreviation = ""
        _Taxes = New List(Of TaxClass)
        _ExcludedProductsByProperties = New List(Of PropertyValueClass)

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class

''' <summary>
''' Holds a shipping price grid as a list of zone names, the grid rows packed into one string, and a
''' handling fee. The class neither parses nor checks GridRowsData, so its layout is set entirely by
''' the code that writes and reads it.
''' </summary>
<System.Serializable()> Public Class ShippingGridClass
    Inherits StandardClassProceduresClass

    'Private Variable
    Private _ZoneNames As List(Of String)
    Private _GridRowsData As String
    Private _HandlingFee As Decimal


    'Public variables
    Public Property ZoneNames As List(Of String)
        Set(value As List(Of String))
            _ZoneNames = value
        End Set
        Get
            Return _ZoneNames
        End Get
    End Property


    Public Property GridRowsData As String
        Set(value As String)
            _GridRowsData = value
        End Set
        Get
            Return _GridRowsData
        End Get
    End Property


    Public Property HandlingFee As Decimal
        Set(value As Decimal)
            _HandlingFee = value
        End Set
        Get
            Return _HandlingFee
        End Get
    End Property

    Public Sub New()

        'Set default value
        _ZoneNames = New List(Of String)
        _GridRowsData = ""
        _HandlingFee = 0

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class

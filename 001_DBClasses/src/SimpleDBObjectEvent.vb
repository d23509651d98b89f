''' <summary>
''' Identifies one stored object by a database name, a key and a WorkUID. These are copied in as
''' plain values rather than held as a reference to the object. The defaults are empty strings and
''' 0.
''' </summary>
<Serializable()> Public Class SimpleDBObjectEvent
    Inherits StandardClassProceduresClass

    'Variables
    Private _SimpleDBName As String
    Private _ObjectKey As String
    ''' <summary>
    ''' Held as Long; 0 is the unset default.
    ''' </summary>
    Private _ObjectWorkUID As Long

#Region "Public Variables"

    Property SimpleDBName As String
        Set(value As String)
            _SimpleDBName = value
        End Set
        Get
            Return _SimpleDBName
        End Get
    End Property


    Property ObjectKey As String
        Set(value As String)
            _ObjectKey = value
        End Set
        Get
            Return _ObjectKey
        End Get
    End Property


    Property ObjectWorkUID As Long
        Set(value As Long)
            _ObjectWorkUID = value
        End Set
        Get
            Return _ObjectWorkUID
        End Get
    End Property

#End Region

    'New Sub
    Public Sub New()

        'Set default value
        _SimpleDBName = ""
        _ObjectKey = ""
        _ObjectWorkUID = 0

        WorkUIDCount += 1
        Me.WorkUID = WorkUIDCount
    End Sub
End Class

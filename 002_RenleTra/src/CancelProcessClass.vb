''' <summary>
''' Starts False, so a new instance reports no cancel request until Cancel is set.
''' </summary>
Public Class CancelProcessClass
    ''' <summary>
    ''' Get the process UID
    ''' </summary>
    Public Property UID() As Long
        Get
            Return _UID
        End Get
        Set(ByVal value As Long)
            _UID = value
        End Set
    End Property
    ''' <summary>
    ''' Zero until UID is assigned.
    ''' </summary>
    Private _UID As Long
    ''' <summary>
    '''  Get if a cancel process is requested or not
    ''' </summary>
    Public Property Cancel() As Boolean
        Get
            Return _Cancel
        End Get
        Set(ByVal value As Boolean)
            _Cancel = value
        End Set
    End Property
    Private _Cancel As Boolean = False
End Class

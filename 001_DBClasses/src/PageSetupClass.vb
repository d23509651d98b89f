''' <summary>
''' Holds printer page settings: four margins, a resolution index, a page format, a paper source, an
''' orientation flag and a colour flag. Every value is stored exactly as given, with no range
''' checks. A margin larger than the page or a negative index is therefore accepted, and whatever
''' code applies these settings must cope with it.
''' </summary>
<Serializable()> _
Public Class PageSetupClass
    Inherits StandardClassProceduresClass

#Region "Declarations"
    ''' <summary>
    ''' All four margins are Single values that start at 0.0 and are set independently of each
    ''' other.
    ''' </summary>
    Private _MarginTop As Single = 0.0
    Private _MarginBottom As Single = 0.0
    Private _MarginLeft As Single = 0.0
    Private _MarginRight As Single = 0.0
    ''' <summary>
    ''' ResolutionIDX, PageFormat and Source are plain integers whose meaning depends on the code
    ''' that maps them to printer settings; all three default to 0.
    ''' </summary>
    Private _ResolutionIDX As Integer = 0
    Private _PageFormat As Integer = 0
    Private _Source As Integer = 0
    ''' <summary>
    ''' Both flags are False by default, so a new page setup is neither vertical nor set to print in
    ''' colour until a caller changes them.
    ''' </summary>
    Private _Vertical As Boolean = False
    Private _PrintInColor As Boolean = False
#End Region

#Region "Properties"
    Public Property MarginTop() As Single
        Get
            Return _MarginTop
        End Get
        Set(ByVal value As Single)
            _MarginTop = value
        End Set
    End Property
    Public Property MarginBottom() As Single
        Get
            Return _MarginBottom
        End Get
        Set(ByVal value As Single)
            _MarginBottom = value
        End Set
    End Property
    Public Property MarginLeft() As Single
        Get
            Return _MarginLeft
        End Get
        Set(ByVal value As Single)
            _MarginLeft = value
        End Set
    End Property
    Public Property MarginRight() As Single
        Get
            Return _MarginRight
        End Get
        Set(ByVal value As Single)
            _MarginRight = value
        End Set
    End Property
    Public Property ResolutionIDX() As Integer
        Get
            Return _ResolutionIDX
        End Get
        Set(ByVal value As Integer)
            _ResolutionIDX = value
        End Set
    End Property
    Public Property PageFormat() As Integer
        Get
            Return _PageFormat
        End Get
        Set(ByVal value As Integer)
            _PageFormat = value
        End Set
    End Property
    Public Property Source() As Integer
        Get
            Return _Source
        End Get
        Set(ByVal value As Integer)
            _Source = value
        End Set
    End Property
    Public Property Vertical() As Boolean
        Get
            Return _Vertical
        End Get
        Set(ByVal value As Boolean)
            _Vertical = value
        End Set
    End Property
    Public Property PrintInColor() As Boolean
        Get
            Return _PrintInColor
        End Get
        Set(ByVal value As Boolean)
            _PrintInColor = value
        End Set
    End Property
#End Region

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class

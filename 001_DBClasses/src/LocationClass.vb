''' <summary>
''' Names a location and its scan code, and offers an accent-stripped copy of the name for
''' searching.
''' </summary>
<Serializable()> _
Public Class LocationClass
    Inherits StandardClassProceduresClass

    Private _Name As String = ""
    Private _ScanCode As String = ""

#Region "Properties"
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property ScanCode() As String
        Get
            Return _ScanCode
        End Get
        Set(ByVal value As String)
            _ScanCode = value
        End Set
    End Property

    ''' <summary>
    ''' Computed on each read by passing _Name through General.RemoveAccentedCharacters. Nothing is
    ''' cached, so it always follows the current Name.
    ''' </summary>
    Public ReadOnly Property NameForSearch() As String
        Get
            Return General.RemoveAccentedCharacters(_Name)
        End Get
    End Property
#End Region

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class

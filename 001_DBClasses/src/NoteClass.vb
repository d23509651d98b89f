''' <summary>
''' Keeps a note's text together with a section label and an importance flag as a serializable
''' record; these default to empty strings and False.
''' </summary>
<Serializable()>
Public Class NoteClass
    Inherits StandardClassProceduresClass

    Private _Text As String = ""
    ''' <summary>
    ''' Section is free text, and no list of allowed sections is enforced here.
    ''' </summary>
    Private _Section As String = ""
    Private _Important As Boolean = False

    Public Property Section() As String
        Get
            Return _Section
        End Get
        Set(ByVal value As String)
            _Section = value
        End Set
    End Property
    Public Property Important() As Boolean
        Get
            Return _Important
        End Get
        Set(ByVal value As Boolean)
            _Important = value
        End Set
    End Property
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub
End Class

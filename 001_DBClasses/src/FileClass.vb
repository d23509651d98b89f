''' <summary>
''' Describes an attached file by ID, file name, description and a list of custom strings, and
''' GetText renders the name and description as lines.
''' </summary>
<Serializable()> _
Public Class FileClass
    Inherits StandardClassProceduresClass
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(ByVal value As String)
            _ID = value
        End Set
    End Property
    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return _Description
        End Get
        Set(ByVal value As String)
            _Description = value
        End Set
    End Property
    Public Property CustomData() As List(Of String)
        Get
            Return _CustomData
        End Get
        Set(ByVal value As List(Of String))
            _CustomData = value
        End Set
    End Property
    ''' <summary>
    ''' _ID has no initializer, so it is Nothing until assigned, unlike the other fields.
    ''' </summary>
    Private _ID As String
    Private _FileName As String = ""
    Private _Description As String = ""
    Private _CustomData As New List(Of String)
    Public Sub New()
        WorkUIDCount += 1
        WorkUID = WorkUIDCount
    End Sub
    Public Function GetText() As String
        Dim TempText As String = ""
        TempText &= "File: " & _FileName & vbCrLf
        If _Description <> "" Then
            TempText &= _Description & vbCrLf
        End If
        ' Every branch leaves a trailing CR LF, so this always trims it. FileName "a.pdf" with an
        ' empty Description gives "File: a.pdf", and with Description "Scan" gives "File: a.pdf",
        ' CR LF, "Scan".
        If TempText.Substring(TempText.Length - 2) = vbCrLf Then
            TempText = TempText.Substring(0, TempText.Length - 2)
        End If
        Return TempText
    End Function
End Class

''' <summary>
''' Stores a payment method's display name and the path of a picture file for it; no check is made
''' that the file exists.
''' </summary>
<Serializable()> _
Public Class PaymentModeClass
    Inherits StandardClassProceduresClass

    Private _Name As String = ""
    Private _PictureFile As String = ""

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property PictureFile() As String
        Get
            Return _PictureFile
        End Get
        Set(ByVal value As String)
            _PictureFile = value
        End Set
    End Property

    Sub New()
        MyBase.New()
        MyBase.WorkUIDCount += 1
        Me.WorkUID = MyBase.WorkUIDCount
    End Sub

End Class

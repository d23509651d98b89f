''' <summary>
''' A Button that swaps its background between two bitmaps according to a selection flag and carries
''' a Collection of attached data. Setting Selected applies the matching picture at once, so both
''' pictures should be assigned first. Changing a picture afterwards does not refresh the background
''' until Selected is set again.
''' </summary>
Public Class DataButton
    Inherits Button

    Private _Selected As Boolean = False
    Private _SelectedPicture As Bitmap
    Private _NotSelectedPicture As Bitmap
    Private _Data As New Collection

    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
            If _Selected Then
                Me.BackgroundImage = SelectedPicture
            Else
                Me.BackgroundImage = NotSelectedPicture
            End If
        End Set
    End Property
    Public Property SelectedPicture() As Bitmap
        Get
            Return _SelectedPicture
        End Get
        Set(ByVal value As Bitmap)
            _SelectedPicture = value
        End Set
    End Property
    Public Property NotSelectedPicture() As Bitmap
        Get
            Return _NotSelectedPicture
        End Get
        Set(ByVal value As Bitmap)
            _NotSelectedPicture = value
        End Set
    End Property

    Public Property Data() As Collection
        Get
            Return _Data
        End Get
        Set(ByVal value As Collection)
            _Data = value
        End Set
    End Property

End Class

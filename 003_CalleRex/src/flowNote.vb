''' <summary>
''' Shows a note as a text label on a panel coloured by importance, carries a work id, and raises
''' CloseClicked with itself when the close picture is clicked so the owner can remove that exact
''' note.
''' </summary>
Public Class flowNote

    Public Event CloseClicked(ByRef TempNote As flowNote)

    Private _Text As String = ""
    Private _Important As Boolean = False
    ''' <summary>
    ''' Stays -1 until a caller assigns a work id.
    ''' </summary>
    Private _WorkUID As Long = -1

    Public Overrides Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
            ' Mirrors the value into the label, because the overridden Text no longer reaches the
            ' control's own text.
            lNote.Text = _Text

        End Set
    End Property
    ''' <summary>
    ''' The value is stored as a Boolean, so a set needs a string convertible to one, such as
    ''' "True", and a get returns "True" or "False".
    ''' </summary>
    Public Property Important() As String
        Get
            Return _Important
        End Get
        Set(ByVal TempImportant As String)
            _Important = TempImportant
            SetImportant(_Important)
        End Set
    End Property
    Public Property WorkUID() As Long
        Get
            Return _WorkUID
        End Get
        Set(ByVal TempWorkUID As Long)
            _WorkUID = TempWorkUID
        End Set
    End Property
    ''' <summary>
    ''' Light red (255,192,192) when important, light yellow (255,255,192) otherwise; runs only when
    ''' Important is set.
    ''' </summary>
    Private Sub SetImportant(ByVal TempImportant As Boolean)
        If TempImportant = True Then
            Me.FlowLayoutPanel1.BackColor = Color.FromArgb(255, 192, 192)
        Else
            Me.FlowLayoutPanel1.BackColor = Color.FromArgb(255, 255, 192)
        End If
    End Sub
    Private Sub picCloseNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCloseNote.Click
        RaiseEvent CloseClicked(Me)
    End Sub
End Class

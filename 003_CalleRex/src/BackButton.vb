''' <summary>
''' Extends Button so it can swap background images by a selected flag, temporarily show its key
''' shortcut as the caption, and optionally paint itself as a rounded gradient panel. The MouseDown
''' and MouseUp handlers set a pressed flag and repaint. When EnableMyPaint is on, the Paint handler
''' calls DrawButton, which builds a rounded outline with MakePath, fills it with colours chosen by
''' the pressed flag, then draws Image and Text over it. EditControl is only stored and returned.
''' </summary>
Public Class BackButton
    Inherits Button


    Private _Selected As Boolean = False
    Private _EditControl As Control = Nothing
    Private _SelectedPicture As Bitmap
    Private _NotSelectedPicture As Bitmap
    Private _KeyShortcut As String
    Private _ShowKeyShortcut As Boolean
    Private _EnableMyPaint As Boolean = False
    Property Selected() As Boolean

        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            ' The image is picked from the pictures at the moment of assignment, so set both
            ' pictures before Selected; changing a picture later has no effect until Selected is
            ' assigned again.
            _Selected = value

            If _Selected = True Then
                Me.BackgroundImage = SelectedPicture
            Else
                Me.BackgroundImage = NotSelectedPicture
            End If

        End Set


    End Property

    Property EditControl() As Control
        Get
            Return _EditControl
        End Get
        Set(ByVal value As Control)
            _EditControl = value

        End Set
    End Property


    Property SelectedPicture() As Bitmap
        Get
            Return _SelectedPicture
        End Get
        Set(ByVal value As Bitmap)
            _SelectedPicture = value
        End Set
    End Property

    Property NotSelectedPicture() As Bitmap
        Get
            Return _NotSelectedPicture
        End Get
        Set(ByVal value As Bitmap)
            _NotSelectedPicture = value
        End Set
    End Property


    Property KeyShortcut() As String
        Get
            Return _KeyShortcut
        End Get
        Set(ByVal value As String)
            _KeyShortcut = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the caption replaced by the shortcut, so it can be restored when ShowKeyShortcut is
    ''' turned off.
    ''' </summary>
    Private OldText As String = ""
    Property ShowKeyShortcut() As Boolean
        Get
            Return _ShowKeyShortcut
        End Get
        Set(ByVal value As Boolean)
            Dim WasShown As Boolean = _ShowKeyShortcut
            _ShowKeyShortcut = value
            If _ShowKeyShortcut Then
                ' The caption is saved only when switching from hidden to shown, so setting True
                ' twice does not overwrite the saved caption with the shortcut. Setting False
                ' before ever showing restores the initial empty string.
                If Not WasShown Then OldText = Me.Text
                Me.Text = _KeyShortcut
            Else
                Me.Text = OldText
            End If
        End Set
    End Property

    Property EnableMyPaint() As Boolean
        Get
            Return _EnableMyPaint
        End Get
        Set(ByVal value As Boolean)
            _EnableMyPaint = value

        End Set
    End Property

    ''' <summary>
    ''' Builds a closed rounded rectangle from four straight edges and four quarter arcs, going
    ''' clockwise from the top edge. Each arc sits in a square of side 2 × RectRadius at one corner
    ''' of TempPosition.
    ''' </summary>
    Private Function MakePath(ByVal RectRadius As Single, ByVal TempPosition As Rectangle, Optional ByVal PenOffset As Integer = 0) As System.Drawing.Drawing2D.GraphicsPath
        Dim Path As New System.Drawing.Drawing2D.GraphicsPath
        With TempPosition
            Path.AddLine(.X + RectRadius, .Y, .X + .Width - RectRadius * 2, .Y) 'top
            Path.AddArc(.X + .Width - RectRadius * 2, .Y, RectRadius * 2, RectRadius * 2, 270, 90) 'top right
            Path.AddLine(.X + .Width, .Y + RectRadius, .X + .Width, .Y + .Height - RectRadius * 2) 'right
            Path.AddArc(.X + .Width - RectRadius * 2, .Y + .Height - RectRadius * 2, RectRadius * 2, RectRadius * 2, 0, 90) 'bot right
            Path.AddLine(.X + .Width - RectRadius * 2, .Y + .Height, .X + RectRadius, .Y + .Height) 'bot
            Path.AddArc(.X, .Y + .Height - RectRadius * 2, RectRadius * 2, RectRadius * 2, 90, 90) 'bot left
            Path.AddLine(.X, .Y + .Height - RectRadius * 2, .X, .Y + RectRadius) 'left
            Path.AddArc(.X, .Y, RectRadius * 2, RectRadius * 2, 180, 90) 'top left
            Path.CloseFigure()
        End With
        Return Path

    End Function

    Private Sub DrawButton(ByRef TempButton As Button, ByVal e As System.Drawing.Graphics)

        General.GraphicsSetHighQuality(e)


        Dim DefaultPosition As Point = New Point(0, 0)
        Dim DefaultSize As Size = New Size(50, 50)


        Dim rad As Single = 7 'radius of the curve
        Const BoarderOffset As Single = 0
        Dim LinearGradient As Single = 0
        'Our outline
        Dim MyPen As New Pen(Color.FromArgb(255, 100, 100, 100), BoarderOffset)
        Dim OuterOffset As Single = 0
        ' With a pen width of 0, InnerOffset is 0, so the path radius is 7 and TempRect is
        ' FullRect moved 1 pixel left and made 2 pixels wider and 1 pixel taller.
        Dim InnerOffset As Single = MyPen.Width / 2


        Dim LGrad1 As Color
        Dim LGrad2 As Color
        DefaultPosition.X = e.VisibleClipBounds.Left
        DefaultPosition.Y = e.VisibleClipBounds.Top

        ' When the clip is exactly 31 high, 3 pixels are trimmed from the height instead of 1.
        If e.ClipBounds.Height <> 31 Then
            DefaultSize = New Size(e.ClipBounds.Width - 1, e.ClipBounds.Height - 1)
        Else
            DefaultSize = New Size(e.ClipBounds.Width - 1, e.ClipBounds.Height - 3)
        End If



        ' The pressed flag, set by the mouse handlers, selects the gradient colours, so the fill
        ' changes while the button is held.
        If MyMouseDown = False Then
            LGrad1 = Color.FromArgb(Int(255), 255, 255, 255)
            LGrad2 = Color.FromArgb(Int(255), 180, 200, 255)
        Else
            LGrad2 = Color.FromArgb(Int(255), 100, 255, 255)
            LGrad1 = Color.FromArgb(Int(255), 180, 255, 225)

        End If

        Dim FullRect As New Rectangle(DefaultPosition.X, DefaultPosition.Y, DefaultSize.Width, DefaultSize.Height)
        Dim TempRect As New Rectangle(DefaultPosition.X + InnerOffset - 1, DefaultPosition.Y + InnerOffset, DefaultSize.Width - MyPen.Width + 2, DefaultSize.Height - MyPen.Width + 1)

        Dim MyBrush As Brush
        If LinearGradient < 180 Then
            ' An angle of 90 makes the gradient run from top to bottom across FullRect.
            MyBrush = New System.Drawing.Drawing2D.LinearGradientBrush(FullRect, LGrad1, LGrad2, 90)
        Else
            MyBrush = New System.Drawing.Drawing2D.LinearGradientBrush(FullRect, LGrad2, LGrad1, -135)
        End If


        Dim path As System.Drawing.Drawing2D.GraphicsPath = MakePath(rad - InnerOffset, TempRect)
        e.FillPath(MyBrush, path)
        path.Dispose()
        MyBrush.Dispose()
        MyPen.Dispose()
        If Not IsNothing(TempButton.Image) Then
            ' The image is placed 5 pixels from the left and centred vertically in the trimmed
            ' height.
            e.DrawImage(TempButton.Image, New Rectangle(5, DefaultSize.Height / 2 - TempButton.Image.Height / 2, TempButton.Image.Width, TempButton.Image.Height))
        End If

        Dim Y As Long


        If TempButton.Text <> "" Then
            Dim TextX As Integer = 5
            ' With a 16-pixel-wide image, the text starts at 5 + 16 + 2 = 23, just right of the
            ' image.
            If Not IsNothing(TempButton.Image) Then TextX = 5 + TempButton.Image.Width + 2
            ' Centres the text on the clip height. For a height of 31 and a text height of 15, Y =
            ' 15.5 − 7.5 = 8.
            Y = e.ClipBounds.Height / 2 - e.MeasureString(TempButton.Text, TempButton.Font).Height / 2
            Using TextBrush As New SolidBrush(TempButton.ForeColor)
                e.DrawString(TempButton.Text, TempButton.Font, TextBrush, TextX, Y)
            End Using
        End If


    End Sub

    Private MyMouseDown As Boolean = False
    Private Sub BackButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        MyMouseDown = True
        ' Repaints at once so the pressed colours appear while the button is held.
        sender.refresh()

    End Sub

    Private Sub BackButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        MyMouseDown = False
        sender.refresh()
    End Sub


    Private Sub BackButton_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' This handler runs after the base Button has painted, so the custom drawing goes on top
        ' of it.
        If _EnableMyPaint Then DrawButton(sender, e.Graphics)
    End Sub

End Class

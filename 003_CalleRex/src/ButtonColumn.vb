''' <summary>
''' A grid column whose cells paint their own face: a background in the grid's default colours, a
''' blue or grey gradient, the cell value drawn as an image with a fixed 27x27 frame image over it,
''' and a text caption. ButtonColumn uses a ButtonCell as its template and rejects other cell types.
''' Paint blanks ToolTipText while it draws and restores it at the end. The public MouseDown field
''' picks the gradient, and nothing in this class sets it.
''' </summary>
Public Class ButtonCell
    Inherits DataGridViewButtonCell
    Public MouseDown As Boolean = False
    Public Sub New()
        ' These transparent colours are not used for the background, because Paint fills it from
        ' the grid's DefaultCellStyle.
        Me.Style.BackColor = Color.Transparent
        Me.Style.SelectionBackColor = Color.Transparent
    End Sub

    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
        ' The caller's tooltip is held here, blanked while painting, and put back as the last
        ' step.
        Dim _sText As String = Me.ToolTipText
        Me.ToolTipText = ""

        Dim _iWidth, _iSparatorSpace, _iHeight, _iX, _iY As Integer
        ' Restoring this state later undoes the high-quality settings before the caption and
        ' border are drawn.
        Dim _graphicsState As Drawing2D.GraphicsState = graphics.Save
        Dim _backBrush As SolidBrush
        'background
        If Me.Selected = True Then
            _backBrush = New SolidBrush(Me.DataGridView.DefaultCellStyle.SelectionBackColor)
        Else
            _backBrush = New SolidBrush(Me.DataGridView.DefaultCellStyle.BackColor)
        End If

        graphics.FillRectangle(_backBrush, cellBounds)
        _backBrush.Dispose()
        '=====================================================================
        ModGeneral.General.GraphicsSetHighQuality(graphics)
        If MouseDown = True Then
            graphics.DrawImage(fHolder.PicGradientBlue.Image, cellBounds.Left + 2, cellBounds.Top + 2, cellBounds.Width - 6, cellBounds.Height - 6)
        Else
            ' For a 30x30 cell, the blue image is drawn at (2,2) at 24x24 and the grey one at
            ' (3,3) at 23x23, so the pressed face looks one pixel larger.
            graphics.DrawImage(fHolder.PicGradientGrey.Image, cellBounds.Left + 2 + 1, cellBounds.Top + 2 + 1, cellBounds.Width - 6 - 1, cellBounds.Height - 6 - 1)
        End If

        Try

            '=====================================================================
            If Not IsNothing(Me.Value) Then
                ' Value is an Object, so Height and Width are late-bound. A value without them,
                ' such as a String, throws here, and the empty Catch skips the image and frame.
                _iHeight = Me.Value.Height
                _iWidth = Me.Value.Width
                ' The Double quotient is rounded to an Integer. A 32x16 image gives 2, and a 16x32
                ' image gives 0.
                _iSparatorSpace = _iWidth / _iHeight

                ' For a 100x30 cell and a square image, the ratio is 1, so both sizes become 19
                ' and the image is drawn at left+5, top+5.
                If cellBounds.Width > cellBounds.Height Then
                    _iWidth = cellBounds.Height - 11 * _iSparatorSpace
                    _iHeight = cellBounds.Height - 11
                Else
                    _iHeight = cellBounds.Width - 11 * _iSparatorSpace
                    _iWidth = cellBounds.Width - 11
                End If

                _iX = cellBounds.Left + 5
                _iY = cellBounds.Top + 5

                graphics.DrawImage(Me.Value, _iX, _iY, _iHeight, _iWidth)

                ' The frame is always 27x27 at offset 1, whatever the cell size.
                graphics.DrawImage(fHolder.PicGridButton.Image, cellBounds.Left + 1, cellBounds.Top + 1, 27, 27)
            End If
        Catch ex As Exception

        End Try

        '=====================================================================
        graphics.Restore(_graphicsState)
        '===================
        Dim _Font = New Font("Arial", 9)
        ' The cell style's font is used when set. The fallback Arial 9 is owned here and disposed
        ' after drawing, while the style font is left alone.
        If Not IsNothing(Me.Style.Font) Then
            _Font.Dispose()
            _Font = Me.Style.Font
        End If
        Dim _height As Integer = MeasureTextHeight(graphics, Me.ToolTipText, _Font, cellBounds.Width - 11, TextFormatFlags.Left)

        ' The caption starts 4 pixels right of the image width, which is 0 when no image was
        ' drawn. It is then roughly centred vertically.
        graphics.DrawString(Me.ToolTipText, _Font, Brushes.Black, cellBounds.Left + _iWidth + 4, cellBounds.Top + 2 + (cellBounds.Height / 2) - (_height / 2) - 3)
        If _Font IsNot Me.Style.Font Then _Font.Dispose()
        '===================
        'border
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, "", "", errorText, cellStyle, advancedBorderStyle, DataGridViewPaintParts.Border)


        Me.ToolTipText = _sText
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim buttonEditingControl As Button = DirectCast(DataGridView.EditingControl, Button)
        buttonEditingControl.Text = Me.Value
    End Sub

    ''' <summary>
    ''' Returning Nothing means the cell has no editing control type.
    ''' </summary>
    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            'defines the cell value type 
            Return GetType(String)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            Return ("Hello")
        End Get
    End Property
End Class

Public Class ButtonColumn
    Inherits DataGridViewColumn
    Public Sub New()
        ' The ButtonCell given here becomes the template that the column's new cells are cloned
        ' from.
        MyBase.New(New ButtonCell())
    End Sub

    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(value As System.Windows.Forms.DataGridViewCell)

            ' Nothing passes; any other template must be a ButtonCell or derive from it, or
            ' InvalidCastException is thrown.
            If value IsNot Nothing AndAlso Not GetType(ButtonCell).IsAssignableFrom(value.GetType()) Then
                Throw New InvalidCastException("Must be a ButtonCell")
            End If

            MyBase.CellTemplate = value
        End Set
    End Property
End Class

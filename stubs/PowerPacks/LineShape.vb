' Stand-in for the VB PowerPacks line shapes (not to be had here): the members that
' 003_CalleRex's designers call. A ShapeContainer covers its parent and draws its lines.
Public MustInherit Class Shape
    Public Name As String = ""
    Public BorderColor As Color = SystemColors.WindowText
    Friend MustOverride Sub Draw(ByVal g As Graphics)
End Class

Public Class LineShape
    Inherits Shape
    Public X1 As Integer
    Public X2 As Integer
    Public Y1 As Integer
    Public Y2 As Integer
    Friend Overrides Sub Draw(ByVal g As Graphics)
        Using TempPen As New Pen(BorderColor)
            g.DrawLine(TempPen, X1, Y1, X2, Y2)
        End Using
    End Sub
End Class

Public Class ShapeCollection
    Inherits List(Of Shape)
End Class

Public Class ShapeContainer
    Inherits UserControl
    Public ReadOnly Shapes As New ShapeCollection

    Public Sub New()
        Dock = DockStyle.Fill
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        For Each TempShape As Shape In Shapes
            TempShape.Draw(e.Graphics)
        Next
    End Sub
End Class

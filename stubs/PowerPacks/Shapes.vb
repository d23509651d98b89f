' Stand-in for the VB PowerPacks shapes library, which can't be had here. It holds only the members that
' 003_CalleRex/conBusinessHoursEditorControl.Designer.vb sets: a ShapeContainer (a plain Control laid
' over its parent) that draws the LineShapes added to its Shapes, each as a 1-pixel line from X1,Y1 to
' X2,Y2 in the container's ForeColor.

Public MustInherit Class Shape
    Public Name As String = ""

    Friend MustOverride Sub Draw(ByVal TempGraphics As Graphics, ByVal TempPen As Pen)
End Class

Public Class LineShape
    Inherits Shape

    Public X1 As Integer
    Public Y1 As Integer
    Public X2 As Integer
    Public Y2 As Integer

    Friend Overrides Sub Draw(ByVal TempGraphics As Graphics, ByVal TempPen As Pen)
        TempGraphics.DrawLine(TempPen, X1, Y1, X2, Y2)
    End Sub
End Class

Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Shapes As New List(Of Shape)

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using TempPen As New Pen(ForeColor)
            For Each TempShape As Shape In Shapes
                TempShape.Draw(e.Graphics, TempPen)
            Next
        End Using
    End Sub
End Class

' Stand-in for Microsoft.VisualBasic.PowerPacks, which no package serves: only the members that
' frmSettings.Designer.vb uses. The container draws its line shapes on its own surface.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color

        Friend MustOverride Sub DrawShape(ByVal objGraphics As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub DrawShape(ByVal objGraphics As Graphics)
            Using penBorder As New Pen(BorderColor)
                objGraphics.DrawLine(penBorder, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New Collections.Generic.List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            For Each objShape As Shape In Shapes
                objShape.DrawShape(e.Graphics)
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace

' Stand-in for Microsoft.VisualBasic.PowerPacks, which no package serves: only the members that
' frmSettings.Designer.vb uses. The container draws its line shapes on its own surface and
' scales them with the form.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color

        Friend MustOverride Sub DrawShape(ByVal objGraphics As Graphics)
        Friend MustOverride Sub ScaleShape(ByVal sizFactor As SizeF)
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

        Friend Overrides Sub ScaleShape(ByVal sizFactor As SizeF)
            X1 = CInt(X1 * sizFactor.Width)
            X2 = CInt(X2 * sizFactor.Width)
            Y1 = CInt(Y1 * sizFactor.Height)
            Y2 = CInt(Y2 * sizFactor.Height)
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

        ' The shapes grow with the form when it scales to the screen's font.
        Protected Overrides Sub ScaleControl(ByVal sizFactor As SizeF, ByVal specified As BoundsSpecified)
            For Each objShape As Shape In Shapes
                objShape.ScaleShape(sizFactor)
            Next
            MyBase.ScaleControl(sizFactor, specified)
        End Sub
    End Class

End Namespace

' STAND-IN: replaces Microsoft.VisualBasic.PowerPacks (ShapeContainer, Shape, LineShape), which
' cannot be had here. Only the members that frmContData.Designer.vb sets: the container is a
' Control that paints its shapes, and a LineShape draws its line X1,Y1-X2,Y2 in BorderColor.
Imports System.Collections.Generic

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits System.Windows.Forms.Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public MustInherit Class Shape
        Public Property Name As String

        Friend MustOverride Sub Draw(ByVal g As System.Drawing.Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property BorderColor As System.Drawing.Color = System.Drawing.Color.Black
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(ByVal g As System.Drawing.Graphics)
            Using p As New System.Drawing.Pen(BorderColor)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

End Namespace

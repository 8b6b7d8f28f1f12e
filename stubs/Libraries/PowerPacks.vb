' Stand-in for the VB PowerPacks (no registry serves them): ShapeContainer, Shape and LineShape as
' the two designers use them. The container draws its lines on its parent.
Namespace Microsoft.VisualBasic.PowerPacks
    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderWidth As Integer = 1
        Public MustOverride Sub Dibujar(ByVal g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Public Overrides Sub Dibujar(ByVal g As Graphics)
            Using lapiz As New Pen(SystemColors.WindowText, BorderWidth)
                g.DrawLine(lapiz, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly contenedor As ShapeContainer
        Public Sub New(ByVal owner As ShapeContainer)
            contenedor = owner
        End Sub
        Public Overloads Sub AddRange(ByVal shapes As Shape())
            MyBase.AddRange(shapes)
            If contenedor.Parent IsNot Nothing Then contenedor.Parent.Invalidate()
        End Sub
    End Class

    ''' <summary>Draws its shapes on its parent and stays hidden, so it covers none of its siblings.</summary>
    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Visible = False
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.Paint, AddressOf DibujarEnPadre
        End Sub

        Private Sub DibujarEnPadre(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each s In Shapes
                s.Dibujar(e.Graphics)
            Next
        End Sub
    End Class
End Namespace

' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not on this machine: a ShapeContainer
' control that draws its shapes, with the OvalShape members that frmPedidos' designer sets.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    Public Class ShapeContainer
        Inherits Control
        Public ReadOnly Property Shapes As New ShapeCollection(Me)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Public Sub New(ByVal owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Overloads Sub AddRange(ByVal shapes As Shape())
            MyBase.AddRange(shapes)
            _owner.Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = Color.Black
        Public Property BackColor As Color
        Public Property Location As Point
        Public Property Size As Size
        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class OvalShape
        Inherits Shape
        Public Property FillColor As Color
        Public Property FillGradientColor As Color

        ''' <summary>
        ''' Draws only the outline, so the fill and back colours are never painted, unlike
        ''' PowerPacks, which paints them when FillStyle or BackStyle asks.
        ''' </summary>
        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(BorderColor)
                g.DrawEllipse(pen, New Rectangle(Location, Size))
            End Using
        End Sub
    End Class
End Namespace

' Stand-in for Microsoft.VisualBasic.PowerPacks, which can't be had here: the shape container and
' the oval shape that Form1's LEDs are, with only the members Form1 uses.
Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum FillStyle
        Transparent
        Solid
    End Enum

    Public MustInherit Class Shape
        Private _fillColor As Color

        Friend Container As ShapeContainer

        Public Property Name As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property FillStyle As FillStyle

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                If Container IsNot Nothing AndAlso Container.Parent IsNot Nothing Then
                    Container.Parent.Invalidate(New Rectangle(Location, Size + New Size(1, 1)))
                End If
            End Set
        End Property

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class OvalShape
        Inherits Shape

        Friend Overrides Sub Draw(g As Graphics)
            Dim bounds As New Rectangle(Location, Size)
            If FillStyle = FillStyle.Solid Then
                Using brush As New SolidBrush(FillColor)
                    g.FillEllipse(brush, bounds)
                End Using
            End If
            Using pen As New Pen(BorderColor)
                g.DrawEllipse(pen, bounds)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Private ReadOnly owner As ShapeContainer
        Friend ReadOnly Items As New List(Of Shape)

        Friend Sub New(owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                s.Container = owner
                Items.Add(s)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Draws its shapes on its parent, after the parent has painted itself, so it hides none of
    ''' the parent's controls and none of its frame. The container itself is never shown.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Visible = False
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If Parent IsNot Nothing Then AddHandler Parent.Paint, AddressOf DrawShapes
        End Sub

        ''' <summary>
        ''' The shapes scale with the form, as the controls around them do.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s As Shape In Shapes.Items
                s.Location = New Point(CInt(s.Location.X * factor.Width), CInt(s.Location.Y * factor.Height))
                s.Size = New Size(CInt(s.Size.Width * factor.Width), CInt(s.Size.Height * factor.Height))
            Next
        End Sub

        Private Sub DrawShapes(sender As Object, e As PaintEventArgs)
            For Each s As Shape In Shapes.Items
                s.Draw(e.Graphics)
            Next
        End Sub
    End Class
End Namespace

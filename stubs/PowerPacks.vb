' Stand-in for Microsoft.VisualBasic.PowerPacks, which is not to be had here. It holds only what the
' weight stack graphic calls: a ShapeContainer that paints its rectangle and oval shapes, filled
' with their FillColor when their FillStyle is Solid.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Only Transparent and Solid exist in this stub; the public PowerPacks FillStyle also has a
    ''' series of hatch pattern styles, which this stub cannot paint.
    ''' </summary>
    Public Enum FillStyle
        Transparent
        Solid
    End Enum

    ''' <summary>
    ''' A transparent control that covers just the shapes it holds and paints them.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Friend ReadOnly Shapes As New List(Of SimpleShape)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.Transparent
            Size = Size.Empty
        End Sub

        Friend Sub Relayout()
            Dim area As Rectangle = Rectangle.Empty
            For Each s As SimpleShape In Shapes
                If Not s.Size.IsEmpty Then area = If(area.IsEmpty, s.Bounds, Rectangle.Union(area, s.Bounds))
            Next
            ' One pixel more, so the outline on the right and bottom edges is painted too.
            Bounds = New Rectangle(area.Location, area.Size + New Size(1, 1))
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As SimpleShape In Shapes
                If s.Visible Then
                    Dim r As New Rectangle(s.Location - New Size(Location), s.Size)
                    s.Paint(e.Graphics, r)
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A shape held by a ShapeContainer, placed in the container's parent coordinates.
    ''' </summary>
    Public MustInherit Class SimpleShape
        Private _parent As ShapeContainer
        Private _location As Point
        Private _size As Size
        Private _visible As Boolean = True

        Public Property FillColor As Color = Color.Transparent
        Public Property FillStyle As FillStyle = FillStyle.Transparent

        Public Property Parent As ShapeContainer
            Get
                Return _parent
            End Get
            Set(ByVal value As ShapeContainer)
                If _parent IsNot Nothing Then
                    _parent.Shapes.Remove(Me)
                    _parent.Relayout()
                End If
                _parent = value
                If _parent IsNot Nothing Then
                    _parent.Shapes.Add(Me)
                    _parent.Relayout()
                End If
            End Set
        End Property

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(ByVal value As Point)
                _location = value
                If _parent IsNot Nothing Then _parent.Relayout()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                _size = value
                If _parent IsNot Nothing Then _parent.Relayout()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If _parent IsNot Nothing Then _parent.Invalidate()
            End Set
        End Property

        Friend ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(_location, _size)
            End Get
        End Property

        Friend Sub Paint(ByVal g As Graphics, ByVal r As Rectangle)
            If FillStyle = FillStyle.Solid Then
                Using b As New SolidBrush(FillColor)
                    Fill(g, b, r)
                End Using
            End If
            ' The outline is always drawn with a one-pixel black pen in this stub, which has no
            ' BorderColor, BorderWidth or BorderStyle; the public shapes take their outline from
            ' those properties.
            Outline(g, Pens.Black, r)
        End Sub

        Protected MustOverride Sub Fill(ByVal g As Graphics, ByVal b As Brush, ByVal r As Rectangle)
        Protected MustOverride Sub Outline(ByVal g As Graphics, ByVal p As Pen, ByVal r As Rectangle)
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        Protected Overrides Sub Fill(ByVal g As Graphics, ByVal b As Brush, ByVal r As Rectangle)
            g.FillRectangle(b, r)
        End Sub

        Protected Overrides Sub Outline(ByVal g As Graphics, ByVal p As Pen, ByVal r As Rectangle)
            g.DrawRectangle(p, r)
        End Sub
    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Protected Overrides Sub Fill(ByVal g As Graphics, ByVal b As Brush, ByVal r As Rectangle)
            g.FillEllipse(b, r)
        End Sub

        Protected Overrides Sub Outline(ByVal g As Graphics, ByVal p As Pen, ByVal r As Rectangle)
            g.DrawEllipse(p, r)
        End Sub
    End Class

End Namespace

' Stand-in for Microsoft.VisualBasic.PowerPacks shapes: ShapeContainer, Shape, RectangleShape.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks
    ''' <summary>
    ''' Draws its shapes on its parent's surface, behind the parent's controls; the container itself
    ''' stays hidden so it covers none of them.
    ''' </summary>
    Public Class ShapeContainer
        Inherits System.Windows.Forms.UserControl
        Private _host As Control
        Public ReadOnly Property Shapes As ShapeCollection
        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Visible = False
        End Sub
        Friend Sub ShapesChanged()
            If _host IsNot Nothing Then _host.Invalidate()
        End Sub
        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If _host IsNot Nothing Then RemoveHandler _host.Paint, AddressOf HostPaint
            _host = Parent
            If _host IsNot Nothing Then AddHandler _host.Paint, AddressOf HostPaint
            ShapesChanged()
        End Sub
        ''' <summary>
        ''' Shapes here are only painted onto the parent's surface and never take mouse input,
        ''' unlike PowerPacks, where each shape raises Click and the other mouse events itself.
        ''' </summary>
        Private Sub HostPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim state = e.Graphics.Save()
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            e.Graphics.TranslateTransform(Left, Top)
            For Each s As Shape In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
            e.Graphics.Restore(state)
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer
        Friend Sub New(ByVal owner As ShapeContainer)
            _owner = owner
        End Sub
        Public Sub AddRange(ByVal shapes As Shape())
            For Each s In shapes
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = _owner
            _owner.ShapesChanged()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Item(index).Parent = Nothing
            MyBase.RemoveItem(index)
            _owner.ShapesChanged()
        End Sub
    End Class

    Public MustInherit Class Shape
        Inherits System.ComponentModel.Component
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1
        Private _visible As Boolean = True
        Public Property Name As String
        Public Property Parent As ShapeContainer
        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value : Changed()
            End Set
        End Property
        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(ByVal value As Integer)
                _borderWidth = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value : Changed()
            End Set
        End Property
        Protected Sub Changed()
            If Parent IsNot Nothing Then Parent.ShapesChanged()
        End Sub
        ''' <summary>The shape's outline in its container's coordinates.</summary>
        Friend MustOverride Function Outline() As GraphicsPath
        Friend Overridable Sub Draw(ByVal g As Graphics)
            Using p = Outline(), pen As New Pen(BorderColor, BorderWidth)
                g.DrawPath(pen, p)
            End Using
        End Sub
    End Class

    ''' <summary>A rectangle with rounded corners of CornerRadius.</summary>
    Public Class RectangleShape
        Inherits Shape
        Private _location As Point, _size As New Size(75, 23), _radius As Integer
        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(ByVal value As Point)
                _location = value : Changed()
            End Set
        End Property
        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(ByVal value As Size)
                _size = value : Changed()
            End Set
        End Property
        Public Property CornerRadius As Integer
            Get
                Return _radius
            End Get
            Set(ByVal value As Integer)
                _radius = value : Changed()
            End Set
        End Property
        Friend Overrides Function Outline() As GraphicsPath
            Dim r As New Rectangle(_location, _size)
            Dim p As New GraphicsPath
            Dim d = Math.Min(_radius * 2, Math.Min(r.Width, r.Height))
            If d <= 0 Then
                p.AddRectangle(r)
            Else
                p.AddArc(r.X, r.Y, d, d, 180, 90)
                p.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                p.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                p.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                p.CloseFigure()
            End If
            Return p
        End Function
    End Class
End Namespace

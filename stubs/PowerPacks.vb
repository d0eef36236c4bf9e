' Stand-in for Microsoft.VisualBasic.PowerPacks (not to be had here): the shape types the
' designers set. The container is an invisible control that draws its shapes on its parent.
Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = SystemColors.WindowText
        ''' <summary>
        ''' SelectionColor and AccessibleRole are only stored; nothing here draws a focus outline or
        ''' reports a role, as PowerPacks shapes do.
        ''' </summary>
        Public Property SelectionColor As Color
        Public Property AccessibleRole As AccessibleRole
        Friend Container As ShapeContainer
        Private _visible As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If Container IsNot Nothing AndAlso Container.Parent IsNot Nothing Then Container.Parent.Invalidate()
            End Set
        End Property

        Friend MustOverride Sub Draw(g As Graphics, offset As Point)
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Draw(g As Graphics, offset As Point)
            Using p As New Pen(BorderColor)
                g.DrawLine(p, X1 + offset.X, Y1 + offset.Y, X2 + offset.X, Y2 + offset.Y)
            End Using
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Public Property Location As Point
        Public Property Size As Size

        Friend Overrides Sub Draw(g As Graphics, offset As Point)
            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, Location.X + offset.X, Location.Y + offset.Y, Size.Width, Size.Height)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Private ReadOnly _owner As ShapeContainer
        Friend ReadOnly Items As New List(Of Shape)

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s As Shape In shapes
                s.Container = _owner
                Items.Add(s)
            Next
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Private _host As Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            MyBase.Visible = False
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If _host IsNot Nothing Then RemoveHandler _host.Paint, AddressOf HostPaint
            _host = Parent
            If _host IsNot Nothing Then AddHandler _host.Paint, AddressOf HostPaint
            MyBase.Visible = False
        End Sub

        Private Sub HostPaint(sender As Object, e As PaintEventArgs)
            For Each s As Shape In Shapes.Items
                If s.Visible Then s.Draw(e.Graphics, Location)
            Next
        End Sub
    End Class

End Namespace

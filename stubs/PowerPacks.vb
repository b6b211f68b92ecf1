' Stand-in for the Visual Basic PowerPacks shapes (Microsoft.VisualBasic.PowerPacks, not
' available here): shapes draw on their container, hit-test, and raise the mouse and key events
' that the program handles.
'
' Written from frmMain's calls only. A ShapeContainer is a transparent control placed over its
' parent (the program gives it a Parent and a size); it paints its shapes in collection order, so
' a shape added later lies on top. For the mouse, the topmost visible shape under the pointer is
' the hit shape. Each mouse event goes first to the hit shape (a pressed shape keeps the moves and
' the release until the button comes up) and then, as for any control, to the container's own
' MouseDown/MouseMove/MouseUp, in container coordinates. So a handler on the container sees the
' shape a shape handler has just picked. MouseEnter and MouseLeave follow the hit shape, and
' MouseHover comes once when the pointer rests on a shape. A press on a shape gives it the focus;
' the container's KeyDown goes to that shape first. Changing a shape repaints its part of the
' container.

Namespace Global.Microsoft.VisualBasic.PowerPacks

    Public Enum FillStyle
        Solid = 0
        Transparent = 1
    End Enum

    ''' <summary>What every shape has: a name (its key in Shapes), a border, a cursor, the
    ''' events, and a hit test against a screen point.</summary>
    Public MustInherit Class Shape

        Private _parent As ShapeContainer
        Private _name As String = String.Empty
        Private _visible As Boolean = True
        Private _cursor As Cursor = Cursors.Default
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1

        Public Event MouseDown As MouseEventHandler
        Public Event MouseMove As MouseEventHandler
        Public Event MouseUp As MouseEventHandler
        Public Event MouseEnter As EventHandler
        Public Event MouseLeave As EventHandler
        Public Event MouseHover As EventHandler
        Public Event KeyDown As KeyEventHandler

        Public ReadOnly Property Parent() As ShapeContainer
            Get
                Return _parent
            End Get
        End Property

        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = If(value, String.Empty)
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                If value = _visible Then Return
                _visible = value
                Repaint()
            End Set
        End Property

        Public Property Cursor() As Cursor
            Get
                Return _cursor
            End Get
            Set(ByVal value As Cursor)
                _cursor = value
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value
                Repaint()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return _borderWidth
            End Get
            Set(ByVal value As Integer)
                Dim old As Rectangle = PaintBounds()
                _borderWidth = Math.Max(0, value)
                Repaint(old)
            End Set
        End Property

        ''' <summary>True when the visible shape lies under the screen point (x, y), as given by
        ''' Control.MousePosition.</summary>
        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As Boolean
            If _parent Is Nothing OrElse Not _visible Then Return False
            Return Contains(_parent.PointToClient(New Point(x, y)))
        End Function

        ''' <summary>Whether the container point p is on the shape.</summary>
        Friend MustOverride Function Contains(ByVal p As Point) As Boolean
        ''' <summary>The container area the shape paints, border included.</summary>
        Friend MustOverride Function PaintBounds() As Rectangle
        Friend MustOverride Sub Draw(ByVal g As Graphics)

        ''' <summary>Pixels around the drawn shape that still count as a hit.</summary>
        Friend Function Tolerance() As Double
            Return _borderWidth / 2 + 3
        End Function

        Friend Sub SetParent(ByVal value As ShapeContainer)
            _parent = value
        End Sub

        Friend Sub Repaint()
            If _parent IsNot Nothing Then _parent.Invalidate(Rectangle.Inflate(PaintBounds(), 2, 2))
        End Sub

        ''' <summary>Repaints where the shape was and where it is now.</summary>
        Friend Sub Repaint(ByVal old As Rectangle)
            If _parent Is Nothing Then Return
            _parent.Invalidate(Rectangle.Inflate(old, 2, 2))
            Repaint()
        End Sub

        Friend Sub RaiseMouseDown(ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Friend Sub RaiseMouseMove(ByVal e As MouseEventArgs)
            RaiseEvent MouseMove(Me, e)
        End Sub

        Friend Sub RaiseMouseUp(ByVal e As MouseEventArgs)
            RaiseEvent MouseUp(Me, e)
        End Sub

        Friend Sub RaiseMouseEnter(ByVal e As EventArgs)
            RaiseEvent MouseEnter(Me, e)
        End Sub

        Friend Sub RaiseMouseLeave(ByVal e As EventArgs)
            RaiseEvent MouseLeave(Me, e)
        End Sub

        Friend Sub RaiseMouseHover(ByVal e As EventArgs)
            RaiseEvent MouseHover(Me, e)
        End Sub

        Friend Sub RaiseKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        ''' <summary>The rectangle from l, t to r, b, kept inside the Integer range.</summary>
        Friend Shared Function SafeBounds(ByVal l As Long, ByVal t As Long, ByVal r As Long, ByVal b As Long) As Rectangle
            Const Limit As Long = 1000000000L
            l = Math.Max(-Limit, Math.Min(Limit, l)) : r = Math.Max(-Limit, Math.Min(Limit, r))
            t = Math.Max(-Limit, Math.Min(Limit, t)) : b = Math.Max(-Limit, Math.Min(Limit, b))
            Return New Rectangle(CInt(l), CInt(t), CInt(r - l), CInt(b - t))
        End Function

    End Class

    ''' <summary>A straight line from StartPoint to EndPoint in container coordinates.</summary>
    Public Class LineShape
        Inherits Shape

        Private _start As Point
        Private _end As Point

        Public Sub New(ByVal parent As ShapeContainer)
            If parent IsNot Nothing Then parent.Shapes.Add(Me)
        End Sub

        Public Property StartPoint() As Point
            Get
                Return _start
            End Get
            Set(ByVal value As Point)
                Dim old As Rectangle = PaintBounds()
                _start = value
                Repaint(old)
            End Set
        End Property

        Public Property EndPoint() As Point
            Get
                Return _end
            End Get
            Set(ByVal value As Point)
                Dim old As Rectangle = PaintBounds()
                _end = value
                Repaint(old)
            End Set
        End Property

        ''' <summary>Within a few pixels of the segment.</summary>
        Friend Overrides Function Contains(ByVal p As Point) As Boolean
            Dim dx As Double = CDbl(_end.X) - _start.X
            Dim dy As Double = CDbl(_end.Y) - _start.Y
            Dim len2 As Double = dx * dx + dy * dy
            Dim t As Double = 0
            If len2 > 0 Then t = Math.Max(0, Math.Min(1, ((CDbl(p.X) - _start.X) * dx + (CDbl(p.Y) - _start.Y) * dy) / len2))
            Dim cx As Double = _start.X + t * dx - p.X
            Dim cy As Double = _start.Y + t * dy - p.Y
            Dim tol As Double = Tolerance()
            Return cx * cx + cy * cy <= tol * tol
        End Function

        Friend Overrides Function PaintBounds() As Rectangle
            Dim w As Long = BorderWidth \ 2 + 1
            Return SafeBounds(Math.Min(_start.X, _end.X) - w, Math.Min(_start.Y, _end.Y) - w,
                              Math.Max(CLng(_start.X), _end.X) + w + 1, Math.Max(CLng(_start.Y), _end.Y) + w + 1)
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            If BorderWidth <= 0 OrElse _start = _end Then Return
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawLine(pen, _start, _end)
            End Using
        End Sub

    End Class

    ''' <summary>A shape with a location and size and an optional solid fill.</summary>
    Public MustInherit Class SimpleShape
        Inherits Shape

        Private _bounds As New Rectangle(0, 0, 75, 23)
        Private _fillColor As Color = Color.Black
        Private _fillStyle As FillStyle = PowerPacks.FillStyle.Transparent

        Public Property Location() As Point
            Get
                Return _bounds.Location
            End Get
            Set(ByVal value As Point)
                SetBounds(value.X, value.Y, _bounds.Width, _bounds.Height)
            End Set
        End Property

        Public Property Left() As Integer
            Get
                Return _bounds.X
            End Get
            Set(ByVal value As Integer)
                SetBounds(value, _bounds.Y, _bounds.Width, _bounds.Height)
            End Set
        End Property

        Public Property Top() As Integer
            Get
                Return _bounds.Y
            End Get
            Set(ByVal value As Integer)
                SetBounds(_bounds.X, value, _bounds.Width, _bounds.Height)
            End Set
        End Property

        Public Property Width() As Integer
            Get
                Return _bounds.Width
            End Get
            Set(ByVal value As Integer)
                SetBounds(_bounds.X, _bounds.Y, value, _bounds.Height)
            End Set
        End Property

        Public Property Height() As Integer
            Get
                Return _bounds.Height
            End Get
            Set(ByVal value As Integer)
                SetBounds(_bounds.X, _bounds.Y, _bounds.Width, value)
            End Set
        End Property

        Public Property FillColor() As Color
            Get
                Return _fillColor
            End Get
            Set(ByVal value As Color)
                _fillColor = value
                Repaint()
            End Set
        End Property

        Public Property FillStyle() As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(ByVal value As FillStyle)
                _fillStyle = value
                Repaint()
            End Set
        End Property

        Private Sub SetBounds(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
            Dim old As Rectangle = PaintBounds()
            _bounds = New Rectangle(x, y, Math.Max(0, w), Math.Max(0, h))
            Repaint(old)
        End Sub

        ''' <summary>The shape's own rectangle.</summary>
        Friend ReadOnly Property Bounds() As Rectangle
            Get
                Return _bounds
            End Get
        End Property

        ''' <summary>Where the border is drawn: inside the bounds.</summary>
        Friend Function BorderRectangle() As Rectangle
            Return New Rectangle(_bounds.X, _bounds.Y, Math.Max(0, _bounds.Width - 1), Math.Max(0, _bounds.Height - 1))
        End Function

        Friend Overrides Function PaintBounds() As Rectangle
            Dim w As Long = BorderWidth \ 2 + 1
            Return SafeBounds(_bounds.X - w, _bounds.Y - w, CLng(_bounds.Right) + w, CLng(_bounds.Bottom) + w)
        End Function

        Friend Function Filled() As Boolean
            Return _fillStyle = PowerPacks.FillStyle.Solid
        End Function

    End Class

    ''' <summary>An ellipse inside Location and Size; a hit is inside it or on its border.</summary>
    Public Class OvalShape
        Inherits SimpleShape

        Public Sub New(ByVal parent As ShapeContainer)
            If parent IsNot Nothing Then parent.Shapes.Add(Me)
        End Sub

        Friend Overrides Function Contains(ByVal p As Point) As Boolean
            Dim b As Rectangle = Bounds
            Dim rx As Double = b.Width / 2 + Tolerance() - 1
            Dim ry As Double = b.Height / 2 + Tolerance() - 1
            Dim dx As Double = p.X - (b.X + b.Width / 2)
            Dim dy As Double = p.Y - (b.Y + b.Height / 2)
            Return (dx * dx) / (rx * rx) + (dy * dy) / (ry * ry) <= 1
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As Rectangle = BorderRectangle()
            If Filled() Then
                Using br As New SolidBrush(FillColor)
                    g.FillEllipse(br, New Rectangle(r.X, r.Y, r.Width + 1, r.Height + 1))
                End Using
            End If
            If BorderWidth > 0 Then
                Using pen As New Pen(BorderColor, BorderWidth)
                    g.DrawEllipse(pen, r)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>A rectangle at Location and Size; a hit is inside it or on its border.</summary>
    Public Class RectangleShape
        Inherits SimpleShape

        Public Sub New(ByVal parent As ShapeContainer)
            If parent IsNot Nothing Then parent.Shapes.Add(Me)
        End Sub

        Friend Overrides Function Contains(ByVal p As Point) As Boolean
            Dim t As Integer = CInt(Math.Ceiling(Tolerance())) - 1
            Return Rectangle.Inflate(Bounds, t, t).Contains(p)
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r As Rectangle = BorderRectangle()
            If Filled() Then
                Using br As New SolidBrush(FillColor)
                    g.FillRectangle(br, New Rectangle(r.X, r.Y, r.Width + 1, r.Height + 1))
                End Using
            End If
            If BorderWidth > 0 Then
                Using pen As New Pen(BorderColor, BorderWidth)
                    g.DrawRectangle(pen, r)
                End Using
            End If
        End Sub

    End Class

    ''' <summary>The shapes of one container, found by index or by Name (any case).</summary>
    Public Class ShapeCollection

        Private ReadOnly _owner As ShapeContainer
        Private ReadOnly _items As New List(Of Shape)

        Friend Sub New(ByVal owner As ShapeContainer)
            _owner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _items.Count
            End Get
        End Property

        ''' <summary>Throws for an index out of range, -1 from a missing key included.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Shape
            Get
                Return _items(index)
            End Get
        End Property

        ''' <summary>Puts the shape on top, taking it from any other container.</summary>
        Public Sub Add(ByVal value As Shape)
            If value Is Nothing OrElse _items.Contains(value) Then Return
            If value.Parent IsNot Nothing Then value.Parent.Shapes.Remove(value)
            _items.Add(value)
            value.SetParent(_owner)
            value.Repaint()
        End Sub

        ''' <summary>Does nothing when the shape is not here.</summary>
        Public Sub Remove(ByVal value As Shape)
            Dim i As Integer = _items.IndexOf(value)
            If i >= 0 Then RemoveAt(i)
        End Sub

        ''' <summary>Throws for an index out of range, -1 from a missing key included.</summary>
        Public Sub RemoveAt(ByVal index As Integer)
            Dim s As Shape = _items(index)
            s.Repaint()
            _items.RemoveAt(index)
            s.SetParent(Nothing)
            _owner.Forget(s)
        End Sub

        Public Sub Clear()
            For Each s As Shape In _items.ToArray()
                s.SetParent(Nothing)
                _owner.Forget(s)
            Next
            _items.Clear()
            _owner.Invalidate()
        End Sub

        ''' <summary>The index of the first shape with this Name, compared in any case; -1 if none
        ''' or if the key is empty.</summary>
        Public Function IndexOfKey(ByVal key As String) As Integer
            If String.IsNullOrEmpty(key) Then Return -1
            For i As Integer = 0 To _items.Count - 1
                If String.Equals(_items(i).Name, key, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public Function ContainsKey(ByVal key As String) As Boolean
            Return IndexOfKey(key) >= 0
        End Function

    End Class

    ''' <summary>The transparent control that holds the shapes, paints them and hands them the
    ''' mouse and keys.</summary>
    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly _shapes As ShapeCollection
        Private ReadOnly _hoverTimer As New System.Windows.Forms.Timer()
        Private _hover As Shape
        Private _pressed As Shape
        Private _focusShape As Shape

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor Or ControlStyles.Selectable, True)
            BackColor = Color.Transparent
            _hoverTimer.Interval = Math.Max(1, SystemInformation.MouseHoverTime)
            AddHandler _hoverTimer.Tick, AddressOf OnHoverTick
        End Sub

        Public ReadOnly Property Shapes() As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        ''' <summary>The topmost visible shape at the container point p, or Nothing.</summary>
        Private Function ShapeAt(ByVal p As Point) As Shape
            For i As Integer = _shapes.Count - 1 To 0 Step -1
                Dim s As Shape = _shapes(i)
                If s.Visible AndAlso s.Contains(p) Then Return s
            Next
            Return Nothing
        End Function

        ''' <summary>Drops a shape that has left the collection from the mouse and key state.</summary>
        Friend Sub Forget(ByVal s As Shape)
            If _hover Is s Then
                _hover = Nothing
                _hoverTimer.Stop()
                Cursor = Cursors.Default
            End If
            If _pressed Is s Then _pressed = Nothing
            If _focusShape Is s Then _focusShape = Nothing
        End Sub

        ''' <summary>Moves the pointer's shape to s: MouseLeave on the old one, MouseEnter on the
        ''' new one, its cursor, and the hover wait.</summary>
        Private Sub SetHover(ByVal s As Shape)
            If s Is _hover Then Return
            Dim old As Shape = _hover
            _hover = s
            _hoverTimer.Stop()
            Cursor = If(s IsNot Nothing AndAlso s.Cursor IsNot Nothing, s.Cursor, Cursors.Default)
            If old IsNot Nothing Then old.RaiseMouseLeave(EventArgs.Empty)
            If s IsNot Nothing AndAlso s Is _hover Then
                s.RaiseMouseEnter(EventArgs.Empty)
                If s Is _hover Then _hoverTimer.Start()
            End If
        End Sub

        Private Sub OnHoverTick(ByVal sender As Object, ByVal e As EventArgs)
            _hoverTimer.Stop()
            If _hover IsNot Nothing Then _hover.RaiseMouseHover(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For i As Integer = 0 To _shapes.Count - 1
                Dim s As Shape = _shapes(i)
                If s.Visible AndAlso s.PaintBounds().IntersectsWith(e.ClipRectangle) Then s.Draw(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Dim s As Shape = ShapeAt(e.Location)
            SetHover(s)
            _pressed = s
            _focusShape = s
            If CanFocus AndAlso Not Focused Then Focus()
            If s IsNot Nothing Then s.RaiseMouseDown(e)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            If _pressed Is Nothing Then SetHover(ShapeAt(e.Location))
            Dim s As Shape = If(_pressed, _hover)
            If s IsNot Nothing Then s.RaiseMouseMove(e)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            Dim s As Shape = If(_pressed, ShapeAt(e.Location))
            _pressed = Nothing
            If s IsNot Nothing Then s.RaiseMouseUp(e)
            MyBase.OnMouseUp(e)
            SetHover(ShapeAt(e.Location))
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            If _pressed Is Nothing Then SetHover(Nothing)
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If _focusShape IsNot Nothing Then _focusShape.RaiseKeyDown(e)
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then _hoverTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace

' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: one
' drawing object, its attributes and its outline.
Imports System.Drawing.Drawing2D

Public Class MDObj
    Public Handle As Integer
    Public Type As Integer
    Public Bounds As Rectangle
    Public Pts As New List(Of Point)
    Public FillColor As Color = Color.White
    Public LineColor As Color = Color.Black
    Public TextColor As Color = Color.Black
    Public BackColor As Color = Color.White
    Public FillStyle As Integer
    Public LineStyle As Integer
    Public LineWidth As Single = 1
    Public BackStyle As Integer
    Public Text As String = ""
    Public FontName As String = "Arial"
    Public FontSize As Single = 10
    Public FontBold As Boolean
    Public FontOrient As Single
    Public TextStyle As Integer
    Public HAlign As Integer
    Public VAlign As Integer
    Public Tag As String = ""
    Public Tags As New List(Of KeyValuePair(Of String, String))
    Public URL As String = ""
    Public HotSpot As Integer
    Public Visible As Boolean = True
    Public Selected As Boolean
    Public Shadow As Integer
    Public ShadowColor As Color = Color.Gray
    Public ShadowOfsX As Integer = 10
    Public ShadowOfsY As Integer = 10
    Public Status As Integer
    Public LinkStyle(1) As Integer
    Public LinkWidth() As Integer = {8, 8}
    Public LinkLength() As Integer = {8, 8}
    Public LinkFlags(1) As Integer
    Public LinkFrom As MDObj
    Public LinkTo As MDObj
    Public Image As Image

    Public Function Clone() As MDObj
        Dim o As MDObj = DirectCast(MemberwiseClone(), MDObj)
        o.Pts = New List(Of Point)(Pts)
        o.Tags = New List(Of KeyValuePair(Of String, String))(Tags)
        o.LinkStyle = CType(LinkStyle.Clone(), Integer())
        o.LinkWidth = CType(LinkWidth.Clone(), Integer())
        o.LinkLength = CType(LinkLength.Clone(), Integer())
        o.LinkFlags = CType(LinkFlags.Clone(), Integer())
        Return o
    End Function

    Public Property TagValue(ByVal name As String) As String
        Get
            For Each kv In Tags
                If String.Equals(kv.Key, name, StringComparison.OrdinalIgnoreCase) Then Return kv.Value
            Next
            Return ""
        End Get
        Set(ByVal value As String)
            For i As Integer = 0 To Tags.Count - 1
                If String.Equals(Tags(i).Key, name, StringComparison.OrdinalIgnoreCase) Then
                    Tags(i) = New KeyValuePair(Of String, String)(Tags(i).Key, value)
                    Return
                End If
            Next
            Tags.Add(New KeyValuePair(Of String, String)(name, value))
        End Set
    End Property

    ''' <summary>True for the types whose points are their shape (lines, polylines, links).</summary>
    Public ReadOnly Property IsPointShape() As Boolean
        Get
            Return Type = 1 OrElse Type = 8 OrElse Type = 9 OrElse Type = 14 OrElse Type = 22
        End Get
    End Property

    ''' <summary>The end points of a link: where the line between its joined objects' centres
    ''' leaves their bounds, or its own points.</summary>
    Public Function LinkEnds() As Point()
        Dim a As Point = If(LinkFrom IsNot Nothing, Center(LinkFrom.Bounds), Pts(0))
        Dim b As Point = If(LinkTo IsNot Nothing, Center(LinkTo.Bounds), Pts(Pts.Count - 1))
        If Type <> 22 Then Return New Point() {a, b}
        Return New Point() {Edge(LinkFrom, a, b), Edge(LinkTo, b, a)}
    End Function

    ''' <summary>The point where the line from c (the centre of o) toward p leaves o's bounds.</summary>
    Private Shared Function Edge(ByVal o As MDObj, ByVal c As Point, ByVal p As Point) As Point
        If o Is Nothing Then Return c
        Dim dx As Double = p.X - c.X, dy As Double = p.Y - c.Y
        Dim t As Double = 1
        If dx <> 0 Then t = Math.Min(t, o.Bounds.Width / 2 / Math.Abs(dx))
        If dy <> 0 Then t = Math.Min(t, o.Bounds.Height / 2 / Math.Abs(dy))
        Return New Point(CInt(c.X + dx * t), CInt(c.Y + dy * t))
    End Function

    Public Shared Function Center(ByVal r As Rectangle) As Point
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    ''' <summary>Recomputes the bounds of a point shape from its points.</summary>
    Public Sub FitBounds()
        If Not IsPointShape OrElse Pts.Count = 0 Then Return
        Dim p() As Point = If(Type = 22 OrElse LinkFrom IsNot Nothing, LinkEnds(), Pts.ToArray())
        Dim l As Integer = p(0).X, t As Integer = p(0).Y, r As Integer = l, b As Integer = t
        For Each q In p
            l = Math.Min(l, q.X) : t = Math.Min(t, q.Y) : r = Math.Max(r, q.X) : b = Math.Max(b, q.Y)
        Next
        Bounds = Rectangle.FromLTRB(l, t, r, b)
    End Sub

    ''' <summary>Moves and scales the object so its bounds become r.</summary>
    Public Sub SetBounds(ByVal r As Rectangle)
        Dim o As Rectangle = Bounds
        Dim sx As Double = If(o.Width = 0, 1, r.Width / o.Width), sy As Double = If(o.Height = 0, 1, r.Height / o.Height)
        If Type = 3 Then Bounds = r : Return
        For i As Integer = 0 To Pts.Count - 1
            Pts(i) = New Point(CInt(r.Left + (Pts(i).X - o.Left) * sx), CInt(r.Top + (Pts(i).Y - o.Top) * sy))
        Next
        Bounds = r
    End Sub

    Public Sub Offset(ByVal dx As Integer, ByVal dy As Integer)
        Bounds.Offset(dx, dy)
        If Type = 3 Then Return
        For i As Integer = 0 To Pts.Count - 1
            Pts(i) = New Point(Pts(i).X + dx, Pts(i).Y + dy)
        Next
    End Sub

    ''' <summary>Makes an arc the quarter ellipse from a to b: its centre is (a.X, b.Y), its radii
    ''' |b.X - a.X| and |a.Y - b.Y|.</summary>
    Public Sub SetArcEnds(ByVal a As Point, ByVal b As Point)
        Dim rx As Integer = Math.Abs(b.X - a.X), ry As Integer = Math.Abs(a.Y - b.Y)
        Bounds = New Rectangle(a.X - rx, b.Y - ry, 2 * rx, 2 * ry)
        Pts.Clear()
        ' ArcAngles sweeps counter-clockwise from the first point to the second: the quarter one.
        If (a.Y > b.Y) = (b.X > a.X) Then Pts.AddRange({a, b}) Else Pts.AddRange({b, a})
    End Sub

    ''' <summary>Start and sweep angles of an arc, sector or chord from its two points.</summary>
    Public Sub ArcAngles(ByRef start As Single, ByRef sweep As Single)
        If Pts.Count < 2 Then start = 0 : sweep = -90 : Return
        Dim c As Point = Center(Bounds)
        Dim a1 As Double = Math.Atan2(Pts(0).Y - c.Y, Pts(0).X - c.X) * 180 / Math.PI
        Dim a2 As Double = Math.Atan2(Pts(1).Y - c.Y, Pts(1).X - c.X) * 180 / Math.PI
        Dim s As Double = (a1 - a2 + 720) Mod 360
        If s = 0 Then s = 360
        start = CSng(a1) : sweep = CSng(-s)
    End Sub

    ''' <summary>The outline of the object in logical units.</summary>
    Public Function Path() As GraphicsPath
        Dim g As New GraphicsPath()
        Dim r As Rectangle = Bounds
        Dim w As Integer = Math.Max(r.Width, 1), h As Integer = Math.Max(r.Height, 1)
        Select Case Type
            Case 1, 8, 14
                If Type = 1 AndAlso LinkFrom IsNot Nothing Then
                    g.AddLine(Center(LinkFrom.Bounds), Pts(Pts.Count - 1))
                ElseIf Pts.Count > 1 Then
                    g.AddLines(Pts.ToArray())
                Else
                    g.AddLine(r.Left, r.Top, r.Right, r.Bottom)
                End If
            Case 22
                Dim e() As Point = LinkEnds()
                g.AddLine(e(0), e(1))
            Case 9
                If Pts.Count > 2 Then g.AddPolygon(Pts.ToArray()) Else g.AddRectangle(r)
            Case 3
                Dim cw As Integer = If(Pts.Count > 0, Math.Max(Pts(0).X, 2), w \ 4), ch As Integer = If(Pts.Count > 0, Math.Max(Pts(0).Y, 2), h \ 4)
                cw = Math.Min(cw, w) : ch = Math.Min(ch, h)
                g.AddArc(r.Left, r.Top, cw, ch, 180, 90)
                g.AddArc(r.Left + w - cw, r.Top, cw, ch, 270, 90)
                g.AddArc(r.Left + w - cw, r.Top + h - ch, cw, ch, 0, 90)
                g.AddArc(r.Left, r.Top + h - ch, cw, ch, 90, 90)
                g.CloseFigure()
            Case 4
                g.AddEllipse(r.Left, r.Top, w, h)
            Case 5, 6, 7
                Dim st, sw As Single
                ArcAngles(st, sw)
                If Type = 6 Then
                    g.AddPie(r.Left, r.Top, w, h, st, sw)
                Else
                    g.AddArc(r.Left, r.Top, w, h, st, sw)
                    If Type = 7 Then g.CloseFigure()
                End If
            Case Else
                g.AddRectangle(New Rectangle(r.Left, r.Top, w, h))
        End Select
        Return g
    End Function

    ''' <summary>True for shapes that are filled (not lines, arcs or links).</summary>
    Public ReadOnly Property Closed() As Boolean
        Get
            Return Not (Type = 1 OrElse Type = 5 OrElse Type = 8 OrElse Type = 14 OrElse Type = 22)
        End Get
    End Property
End Class

' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs from their
' calls: an ordered list of objects (first = bottom) painted with System.Drawing.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Public Class ChangeEventArgs
    Inherits EventArgs
    Public ReadOnly Type As Integer
    Public Sub New(ByVal type As Integer)
        Me.Type = type
    End Sub
End Class

Public Class HotSpotEventArgs
    Inherits EventArgs
    Public ReadOnly State As HotSpot
    Public ReadOnly X As Integer
    Public ReadOnly Y As Integer
    Public Sub New(ByVal state As HotSpot, ByVal x As Integer, ByVal y As Integer)
        Me.State = state : Me.X = x : Me.Y = y
    End Sub
End Class

Public Class HitObjectEventArgs
    Inherits EventArgs
    Public ReadOnly Handle As Integer
    Public Sub New(ByVal handle As Integer)
        Me.Handle = handle
    End Sub
End Class

Partial Public Class MetaDraw
    Inherits UserControl
    Implements ISupportInitialize

    Public Event Change(ByVal sender As Object, ByVal e As ChangeEventArgs)
    Public Event OnHotSpot(ByVal sender As Object, ByVal e As HotSpotEventArgs)
    Public Event HitObject(ByVal sender As Object, ByVal e As HitObjectEventArgs)

    Friend ReadOnly Objs As New List(Of MDObj)
    Private ReadOnly defaults As New MDObj() With {.Handle = 4}
    Private cur As Integer
    Private nextHandle As Integer = 11
    Private overlayStart As Integer
    Private mPicLeft, mPicTop As Integer
    Private mPicWidth As Integer = 1000, mPicHeight As Integer = 1000
    Private mXSize, mYSize, mXOfs, mYOfs, mOrigW, mOrigH As Single
    Private mAutoScale As Global.BTIS.MetaDraw.AutoScaleMode
    Private mRedraw As Boolean = True
    Friend Flat As Bitmap

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
        BackColor = SystemColors.Control
        EditFlags = CType(31, EditFlags)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub
    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Protected Sub RaiseChange(ByVal type As Integer)
        RaiseEvent Change(Me, New ChangeEventArgs(type))
    End Sub

    Friend Sub Redisplay()
        If mRedraw Then Invalidate()
    End Sub

#Region "Picture settings"
    Public Property HotSpots As Boolean
    Public Property MarkerSize As Single = 6
    Public Property EditFlags As EditFlags
    Public Property EventMask As EventMasks
    Public Property Modifications As ModificationFlags
    Public Property ScrollCheck As Boolean
    Public Property ScrollKeyboard As Boolean
    Public Property ExportOptions As ExportFlags
    Public Property ExportLeft As Single
    Public Property ExportTop As Single
    Public Property ExportWidth As Single
    Public Property ExportHeight As Single
    Public Property ClipLeft As Single
    Public Property ClipTop As Single
    Public Property ClipWidth As Single
    Public Property ClipHeight As Single

    Private mPicBack As Color = Color.White, mPicBorder As Color = SystemColors.Control
    Private mGradient As GradientStyle, mAlign As BackPictureAlignments, mOptions As PictureFlags
    Private mBackPicture As Image

    Public Property PicBackColor As Color
        Get
            Return mPicBack
        End Get
        Set(ByVal value As Color)
            mPicBack = value : Redisplay()
        End Set
    End Property
    Public Property PicBorderColor As Color
        Get
            Return mPicBorder
        End Get
        Set(ByVal value As Color)
            mPicBorder = value : Redisplay()
        End Set
    End Property
    Public Property GradientStyle As GradientStyle
        Get
            Return mGradient
        End Get
        Set(ByVal value As GradientStyle)
            mGradient = value : Redisplay()
        End Set
    End Property
    Public Property BackPictureAlignment As BackPictureAlignments
        Get
            Return mAlign
        End Get
        Set(ByVal value As BackPictureAlignments)
            mAlign = value : Redisplay()
        End Set
    End Property
    Public Property PictureOptions As PictureFlags
        Get
            Return mOptions
        End Get
        Set(ByVal value As PictureFlags)
            mOptions = value : Redisplay()
        End Set
    End Property
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property BackPicture As Image
        Get
            Return mBackPicture
        End Get
        Set(ByVal value As Image)
            mBackPicture = value : Redisplay()
        End Set
    End Property
    Public Property Redraw As Boolean
        Get
            Return mRedraw
        End Get
        Set(ByVal value As Boolean)
            mRedraw = value
            If value Then Invalidate()
        End Set
    End Property

    Private mPointer As MousePointer
    Public Property MousePointer As MousePointer
        Get
            Return mPointer
        End Get
        Set(ByVal value As MousePointer)
            mPointer = value
            Cursor = If(value = Global.BTIS.MetaDraw.MousePointer.Custom18, Cursors.Hand, Cursors.Default)
        End Set
    End Property
#End Region

#Region "Coordinates"
    Public Property PicLeft As Integer
        Get
            Return mPicLeft
        End Get
        Set(ByVal value As Integer)
            mPicLeft = value : Redisplay()
        End Set
    End Property
    Public Property PicTop As Integer
        Get
            Return mPicTop
        End Get
        Set(ByVal value As Integer)
            mPicTop = value : Redisplay()
        End Set
    End Property
    Public Property PicWidth As Integer
        Get
            Return mPicWidth
        End Get
        Set(ByVal value As Integer)
            mPicWidth = Math.Max(value, 1) : Redisplay()
        End Set
    End Property
    Public Property PicHeight As Integer
        Get
            Return mPicHeight
        End Get
        Set(ByVal value As Integer)
            mPicHeight = Math.Max(value, 1) : Redisplay()
        End Set
    End Property
    Public Property OrigWidth As Single
        Get
            Return If(mOrigW > 0, mOrigW, If(mXSize > 0, mXSize, ClientSize.Width * 15.0F))
        End Get
        Set(ByVal value As Single)
            mOrigW = value
        End Set
    End Property
    Public Property OrigHeight As Single
        Get
            Return If(mOrigH > 0, mOrigH, If(mYSize > 0, mYSize, ClientSize.Height * 15.0F))
        End Get
        Set(ByVal value As Single)
            mOrigH = value
        End Set
    End Property
    ''' <summary>Shown width of the picture in twips.</summary>
    Public Property PicXSize As Single
        Get
            Return View().Width * 15
        End Get
        Set(ByVal value As Single)
            mXSize = value : Redisplay()
        End Set
    End Property
    Public Property PicYSize As Single
        Get
            Return View().Height * 15
        End Get
        Set(ByVal value As Single)
            mYSize = value : Redisplay()
        End Set
    End Property
    ''' <summary>Scroll position in twips.</summary>
    Public Property PicXOfs As Single
        Get
            Return mXOfs
        End Get
        Set(ByVal value As Single)
            mXOfs = value : Redisplay()
        End Set
    End Property
    Public Property PicYOfs As Single
        Get
            Return mYOfs
        End Get
        Set(ByVal value As Single)
            mYOfs = value : Redisplay()
        End Set
    End Property
    Public Shadows Property AutoScale As Global.BTIS.MetaDraw.AutoScaleMode
        Get
            Return mAutoScale
        End Get
        Set(ByVal value As Global.BTIS.MetaDraw.AutoScaleMode)
            If mAutoScale <> 0 AndAlso value = 0 Then
                Dim v As RectangleF = View()
                mXSize = v.Width * 15 : mYSize = v.Height * 15
                mXOfs = -v.X * 15 : mYOfs = -v.Y * 15
            End If
            mAutoScale = value : Redisplay()
        End Set
    End Property
    Public ReadOnly Property ZoomFactor As Single
        Get
            Return PicXSize / OrigWidth
        End Get
    End Property
    ''' <summary>Width of the drawing area in twips.</summary>
    Public ReadOnly Property ClientWidth As Integer
        Get
            Return ClientSize.Width * 15
        End Get
    End Property
    ''' <summary>Height of the drawing area in twips.</summary>
    Public ReadOnly Property ClientHeight As Integer
        Get
            Return ClientSize.Height * 15
        End Get
    End Property

    ''' <summary>Where the picture's logical extent is shown, in client pixels.</summary>
    Friend Function View() As RectangleF
        Dim cw As Single = Math.Max(ClientSize.Width, 1), ch As Single = Math.Max(ClientSize.Height, 1)
        Select Case CInt(mAutoScale)
            Case 0
                Dim w As Single = If(mXSize > 0, mXSize / 15, cw), h As Single = If(mYSize > 0, mYSize / 15, ch)
                Dim x As Single = -mXOfs / 15, y As Single = -mYOfs / 15
                If (mOptions And PictureFlags.mdpPoCenter) <> 0 Then x += (cw - w) / 2 : y += (ch - h) / 2
                Return New RectangleF(x, y, w, h)
            Case 2
                Return New RectangleF(0, 0, cw, ch)
            Case Else
                Dim s As Single = Math.Min(cw / mPicWidth, ch / mPicHeight)
                Return New RectangleF((cw - mPicWidth * s) / 2, (ch - mPicHeight * s) / 2, mPicWidth * s, mPicHeight * s)
        End Select
    End Function

    ''' <summary>The transform from logical units to client pixels.</summary>
    Friend Function LogicToClientMatrix() As Matrix
        Dim v As RectangleF = View()
        Dim m As New Matrix()
        m.Translate(v.X, v.Y)
        m.Scale(v.Width / mPicWidth, v.Height / mPicHeight)
        m.Translate(-mPicLeft, -mPicTop)
        Return m
    End Function

    Friend Function ToClient(ByVal p As Point) As PointF
        Dim a() As PointF = {p}
        LogicToClientMatrix().TransformPoints(a)
        Return a(0)
    End Function

    Public Function ClientToLogic(ByVal p As Point) As Point
        Dim m As Matrix = LogicToClientMatrix()
        m.Invert()
        Dim a() As PointF = {p}
        m.TransformPoints(a)
        Return Point.Round(a(0))
    End Function
    Public Function ClientToLogicX(ByVal x As Integer) As Integer
        Return ClientToLogic(New Point(x, 0)).X
    End Function
    Public Function ClientToLogicY(ByVal y As Integer) As Integer
        Return ClientToLogic(New Point(0, y)).Y
    End Function

    Public Function ChangeLogicalCoords(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer, ByVal flags As ChangeCoordsFlags) As Integer
        mPicLeft = left : mPicTop = top : PicWidth = width : PicHeight = height
        Return 0
    End Function

    Private Function ToUnits(ByVal r As Rectangle, ByVal type As CoordType) As Rectangle
        Select Case type
            Case CoordType.sdDevice
                Dim a() As PointF = {New PointF(r.Left, r.Top), New PointF(r.Right, r.Bottom)}
                LogicToClientMatrix().TransformPoints(a)
                Return Rectangle.Round(RectangleF.FromLTRB(a(0).X, a(0).Y, a(1).X, a(1).Y))
            Case CoordType.Twips
                Dim sx As Double = OrigWidth / mPicWidth, sy As Double = OrigHeight / mPicHeight
                Return Rectangle.FromLTRB(CInt((r.Left - mPicLeft) * sx), CInt((r.Top - mPicTop) * sy), CInt((r.Right - mPicLeft) * sx), CInt((r.Bottom - mPicTop) * sy))
        End Select
        Return r
    End Function

    Private Function FromUnits(ByVal r As Rectangle, ByVal type As CoordType) As Rectangle
        Select Case type
            Case CoordType.sdDevice
                Dim a As Point = ClientToLogic(r.Location), b As Point = ClientToLogic(New Point(r.Right, r.Bottom))
                Return Rectangle.FromLTRB(a.X, a.Y, b.X, b.Y)
            Case CoordType.Twips
                Dim sx As Double = mPicWidth / OrigWidth, sy As Double = mPicHeight / OrigHeight
                Return Rectangle.FromLTRB(CInt(r.Left * sx + mPicLeft), CInt(r.Top * sy + mPicTop), CInt(r.Right * sx + mPicLeft), CInt(r.Bottom * sy + mPicTop))
        End Select
        Return r
    End Function
#End Region

#Region "Objects and the current handle"
    ''' <summary>0 none, 1 all, 2 selected, 3 the top object, 4 defaults; real objects above 10.</summary>
    Public Property Current As ObjHandle
        Get
            Return CType(cur, ObjHandle)
        End Get
        Set(ByVal value As ObjHandle)
            Dim v As Integer = CInt(value)
            If v = ObjHandle.Top Then v = If(Objs.Count > 0, Objs(Objs.Count - 1).Handle, 0)
            cur = v
        End Set
    End Property

    Friend Function Find(ByVal handle As Integer) As MDObj
        For Each o In Objs
            If o.Handle = handle Then Return o
        Next
        Return Nothing
    End Function

    ''' <summary>The objects that a handle stands for.</summary>
    Friend Function Targets(ByVal handle As Integer) As List(Of MDObj)
        Select Case handle
            Case 0, 4
                Return New List(Of MDObj) From {defaults}
            Case 1
                Return New List(Of MDObj)(Objs)
            Case 2
                Return Objs.FindAll(Function(o) o.Selected)
        End Select
        Dim f As MDObj = Find(handle)
        Return If(f Is Nothing, New List(Of MDObj), New List(Of MDObj) From {f})
    End Function

    Private Function First() As MDObj
        Dim t As List(Of MDObj) = Targets(cur)
        Return If(t.Count > 0, t(0), defaults)
    End Function

    Private Sub SetAll(ByVal action As Action(Of MDObj))
        For Each o In Targets(cur)
            action(o)
        Next
        Redisplay()
    End Sub

    Public Function AddObject(ByVal type As ObjectTypes, ByVal left As Integer, ByVal top As Integer, ByVal right As Integer, ByVal bottom As Integer) As Integer
        Dim o As MDObj = defaults.Clone()
        o.Handle = nextHandle : nextHandle += 1
        o.Type = CInt(type)
        o.Tags = New List(Of KeyValuePair(Of String, String))
        o.Visible = True : o.Selected = False
        o.Bounds = Rectangle.FromLTRB(Math.Min(left, right), Math.Min(top, bottom), Math.Max(left, right), Math.Max(top, bottom))
        o.Pts.Clear()
        If o.IsPointShape Then o.Pts.AddRange({New Point(left, top), New Point(right, bottom)})
        If o.Type = 5 Then o.SetArcEnds(New Point(left, top), New Point(right, bottom))
        If o.Type = 1 Then
            ' A line joins the vertex of the last object whose end link style is Output.
            o.LinkFrom = Objs.FindLast(Function(x) x.LinkStyle(1) = Global.BTIS.MetaDraw.LinkStyle.Output AndAlso (x.LinkFlags(1) And Global.BTIS.MetaDraw.LinkFlags.AttachToVertex) <> 0)
            o.FitBounds()
        End If
        Insert(o)
        Return o.Handle
    End Function
    Public Function AddObject(ByVal type As ObjectTypes, ByVal r As Rectangle) As Integer
        Return AddObject(type, r.Left, r.Top, r.Right, r.Bottom)
    End Function
    Public Function AddObject(ByVal type As ObjectTypes) As Integer
        Return AddObject(type, mPicLeft, mPicTop, mPicLeft + mPicWidth \ 4, mPicTop + mPicHeight \ 8)
    End Function

    ''' <summary>Puts an object on top, makes it current and reports the new count.</summary>
    Friend Sub Insert(ByVal o As MDObj)
        If o.Handle = 0 Then o.Handle = nextHandle : nextHandle += 1
        Objs.Add(o)
        cur = o.Handle
        Redisplay()
        RaiseChange(ChangeType.ObjectCount)
    End Sub

    Public Sub RemoveObject(Optional ByVal handle As ObjHandle = 0)
        Dim gone As List(Of MDObj) = Targets(If(handle = 0, cur, CInt(handle)))
        Objs.RemoveAll(Function(o) gone.Contains(o))
        For Each o In Objs
            If gone.Contains(o.LinkFrom) OrElse gone.Contains(o.LinkTo) Then o.LinkFrom = Nothing : o.LinkTo = Nothing
        Next
        If Find(cur) Is Nothing AndAlso cur > 10 Then cur = 0
        Redisplay()
        RaiseChange(ChangeType.ObjectCount)
    End Sub

    Public Sub Clear()
        Objs.Clear()
        Flat = Nothing
        cur = 0 : overlayStart = 0
        Redisplay()
        RaiseChange(ChangeType.ObjectCount)
    End Sub

    Public Function ObjCount(ByVal handle As ObjHandle) As Integer
        If handle = 0 OrElse handle = 4 Then Return 0
        Return Targets(CInt(handle)).Count
    End Function

    Public Sub ObjMove(ByVal how As ObjMove)
        Dim i As Integer = Objs.FindIndex(Function(o) o.Handle = cur)
        Dim n As Integer = -1
        Select Case how
            Case Global.BTIS.MetaDraw.ObjMove.NextObj
                n = i + 1
            Case Global.BTIS.MetaDraw.ObjMove.MDPrevObj
                n = If(i < 0, -1, i - 1)
            Case Global.BTIS.MetaDraw.ObjMove.RemoveOverlay
                n = overlayStart - 1
            Case Global.BTIS.MetaDraw.ObjMove.GetShadow, Global.BTIS.MetaDraw.ObjMove.MoveFirst
                n = 0
            Case Global.BTIS.MetaDraw.ObjMove.MDLast
                n = Objs.Count - 1
            Case Global.BTIS.MetaDraw.ObjMove.FirstSelected
                n = Objs.FindIndex(Function(o) o.Selected)
            Case Global.BTIS.MetaDraw.ObjMove.NextSelected
                n = Objs.FindIndex(i + 1, Function(o) o.Selected)
        End Select
        cur = If(n >= 0 AndAlso n < Objs.Count, Objs(n).Handle, 0)
    End Sub

    ''' <summary>1-based position of the current object.</summary>
    Public Property ObjNumber As Integer
        Get
            Return Objs.FindIndex(Function(o) o.Handle = cur) + 1
        End Get
        Set(ByVal value As Integer)
            cur = If(value >= 1 AndAlso value <= Objs.Count, Objs(value - 1).Handle, 0)
        End Set
    End Property

    ''' <summary>The current object's type; 0 when the current set mixes types.</summary>
    Public ReadOnly Property ObjType As ObjectTypes
        Get
            Dim t As List(Of MDObj) = Targets(cur)
            If t.Count = 0 OrElse cur = 0 OrElse cur = 4 Then Return 0
            If t.Exists(Function(o) o.Type <> t(0).Type) Then Return 0
            Return CType(t(0).Type, ObjectTypes)
        End Get
    End Property

    Private Function Union() As Rectangle
        Dim t As List(Of MDObj) = Targets(cur)
        If t.Count = 0 OrElse cur = 0 OrElse cur = 4 Then Return Rectangle.Empty
        Dim r As Rectangle = t(0).Bounds
        For Each o In t
            r = Rectangle.Union(r, o.Bounds)
        Next
        Return r
    End Function

    Public ReadOnly Property ObjLeft As Integer
        Get
            Return Union().Left
        End Get
    End Property
    Public ReadOnly Property ObjTop As Integer
        Get
            Return Union().Top
        End Get
    End Property
    Public ReadOnly Property ObjRight As Integer
        Get
            Return Union().Right
        End Get
    End Property
    Public ReadOnly Property ObjBottom As Integer
        Get
            Return Union().Bottom
        End Get
    End Property

    Public Function ObjGetBounds(Optional ByVal type As CoordType = 0) As Rectangle
        Return ToUnits(Union(), type)
    End Function

    Public Sub ObjSetBounds(ByVal r As Rectangle, Optional ByVal type As CoordType = 0)
        r = FromUnits(r, type)
        Dim u As Rectangle = Union()
        Dim t As List(Of MDObj) = Targets(cur)
        If t.Count = 0 OrElse cur = 0 Then Return
        Dim sx As Double = If(u.Width = 0, 1, r.Width / u.Width), sy As Double = If(u.Height = 0, 1, r.Height / u.Height)
        For Each o In t
            Dim b As Rectangle = o.Bounds
            o.SetBounds(New Rectangle(CInt(r.Left + (b.Left - u.Left) * sx), CInt(r.Top + (b.Top - u.Top) * sy), CInt(b.Width * sx), CInt(b.Height * sy)))
        Next
        FitLinks()
        Redisplay()
        RaiseChange(ChangeType.CurrentRect)
    End Sub

    ''' <summary>Sets the points of the current object (poly points, arc ends, corner size).</summary>
    Public Sub ObjSetParams(ByVal start As Integer, ByVal count As Integer, ByVal pts() As Point, Optional ByVal flags As SetParamsFlags = 0)
        For Each o In Targets(cur)
            If start = 0 Then o.Pts.Clear()
            For i As Integer = 0 To Math.Min(count, pts.Length) - 1
                If start + i < o.Pts.Count Then o.Pts(start + i) = pts(i) Else o.Pts.Add(pts(i))
            Next
            o.FitBounds()
        Next
        Redisplay()
    End Sub

    ''' <summary>Moves the current objects by (dx, dy) logical units; Rotate and Size flags turn
    ''' and grow them instead.</summary>
    Public Sub MoveObjects(ByVal dx As Integer, ByVal dy As Integer, Optional ByVal flags As MoveFlags = 0)
        For Each o In Targets(cur)
            If (flags And MoveFlags.Rotate) <> 0 Then o.FontOrient += dx
            If (flags And MoveFlags.Size) <> 0 Then
                o.SetBounds(Rectangle.Inflate(o.Bounds, dy, dy))
            ElseIf (flags And MoveFlags.Rotate) = 0 Then
                o.Offset(dx, dy)
            End If
        Next
        FitLinks()
        Redisplay()
    End Sub
    Public Sub MoveObjects(ByVal p As Point, Optional ByVal flags As MoveFlags = 0)
        MoveObjects(p.X, p.Y, flags)
    End Sub

    Friend Sub FitLinks()
        For Each o In Objs
            If o.Type = 22 OrElse o.LinkFrom IsNot Nothing Then o.FitBounds()
        Next
    End Sub

    Public Sub Action(ByVal what As Actions)
        Select Case what
            Case Actions.ZeroSelection
                For Each o In Objs
                    o.Selected = False
                Next
            Case Actions.mdCenterView
                Dim v As RectangleF = View()
                mXOfs = (v.Width - ClientSize.Width) / 2 * 15 : mYOfs = (v.Height - ClientSize.Height) / 2 * 15
            Case Actions.MDObjErase
                ' Paints the current objects into the picture's flat layer and drops them as objects.
                Dim t As List(Of MDObj) = Targets(cur)
                Flat = RenderBitmap(t)
                Objs.RemoveAll(Function(o) t.Contains(o))
                cur = 0
                RaiseChange(ChangeType.ObjectCount)
        End Select
        Redisplay()
    End Sub

    Public Function FindObjectTags(ByVal name As String, ByVal value As String, ByVal flags As Integer) As Integer
        Dim cmp As StringComparison = If((flags And &H2000) <> 0, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
        Dim full As Boolean = (flags And &H1000) <> 0
        Dim found As Integer = 0
        For i As Integer = Objs.FindIndex(Function(o) o.Handle = cur) + 1 To Objs.Count - 1
            Dim o As MDObj = Objs(i)
            For Each kv In o.Tags
                If (name = "*" OrElse String.Equals(kv.Key, name, StringComparison.OrdinalIgnoreCase)) AndAlso
                   If(full, String.Equals(kv.Value, value, cmp), kv.Value.IndexOf(value, cmp) >= 0) Then
                    o.Selected = True : found += 1 : cur = o.Handle
                    Exit For
                End If
            Next
        Next
        Redisplay()
        Return found
    End Function

    ''' <summary>Counts the objects under a client point and makes the top one current.</summary>
    Public Function ObjectsHitTest(ByVal p As Point, Optional ByVal flags As HitTestFlags = 0) As Integer
        Dim hits As List(Of MDObj) = HitAll(p, True)
        If hits.Count > 0 Then cur = hits(0).Handle
        Return hits.Count
    End Function

    ''' <summary>The objects under a client point, top first.</summary>
    Friend Function HitAll(ByVal p As Point, ByVal hidden As Boolean) As List(Of MDObj)
        Dim l As Point = ClientToLogic(p)
        Dim tol As Single = 4 * mPicWidth / Math.Max(View().Width, 1)
        Dim res As New List(Of MDObj)
        For i As Integer = Objs.Count - 1 To 0 Step -1
            Dim o As MDObj = Objs(i)
            If Not (o.Visible OrElse hidden) Then Continue For
            Using g As GraphicsPath = o.Path(), pen As New Pen(Color.Black, tol + o.LineWidth)
                If (o.Closed AndAlso g.IsVisible(l)) OrElse g.IsOutlineVisible(l, pen) Then res.Add(o)
            End Using
        Next
        Return res
    End Function
#End Region

#Region "Attributes of the current objects"
    Public Property FillColor As Color
        Get
            Return First().FillColor
        End Get
        Set(ByVal value As Color)
            SetAll(Sub(o) o.FillColor = value)
        End Set
    End Property
    Public Property LineColor As Color
        Get
            Return First().LineColor
        End Get
        Set(ByVal value As Color)
            SetAll(Sub(o) o.LineColor = value)
        End Set
    End Property
    Public Property TextColor As Color
        Get
            Return First().TextColor
        End Get
        Set(ByVal value As Color)
            SetAll(Sub(o) o.TextColor = value)
        End Set
    End Property
    ''' <summary>The back colour of the current objects (behind hatches and text).</summary>
    Public Shadows Property BackColor As Color
        Get
            ' Unlike Control.BackColor, which is always the control's own background, this
            ' property reaches the control's background only while the current handle is 0. For
            ' any other handle it reads the back colour of the first object the handle stands for,
            ' or of the defaults object when there is none. Its setter then writes that colour to
            ' each of those objects instead. Because the property is declared Shadows, code that
            ' holds this control as a Control or UserControl still gets and sets the base
            ' background.
            Return If(cur = 0, MyBase.BackColor, First().BackColor)
        End Get
        Set(ByVal value As Color)
            If cur = 0 Then MyBase.BackColor = value Else SetAll(Sub(o) o.BackColor = value)
        End Set
    End Property
    Public Property FillStyle As FillStyle
        Get
            Return CType(First().FillStyle, FillStyle)
        End Get
        Set(ByVal value As FillStyle)
            SetAll(Sub(o) o.FillStyle = value)
        End Set
    End Property
    Public Property LineStyle As LineStyle
        Get
            Return CType(First().LineStyle, LineStyle)
        End Get
        Set(ByVal value As LineStyle)
            SetAll(Sub(o) o.LineStyle = value)
        End Set
    End Property
    Public Property LineWidth As Single
        Get
            Return First().LineWidth
        End Get
        Set(ByVal value As Single)
            SetAll(Sub(o) o.LineWidth = value)
        End Set
    End Property
    Public Property BackStyle As BackStyle
        Get
            Return CType(First().BackStyle, BackStyle)
        End Get
        Set(ByVal value As BackStyle)
            SetAll(Sub(o) o.BackStyle = value)
        End Set
    End Property
    ''' <summary>
    ''' This overrides Control.Text, but unlike a WinForms control, where Text is the control's own
    ''' caption, it gets the Text of the first object the current handle stands for, or of the
    ''' defaults object when there is none. Setting it writes the string to each of those objects,
    ''' so the control's own text is never read or changed through this property.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overrides Property Text As String
        Get
            Return First().Text
        End Get
        Set(ByVal value As String)
            SetAll(Sub(o) o.Text = value)
        End Set
    End Property
    Public Property FontName As String
        Get
            Return First().FontName
        End Get
        Set(ByVal value As String)
            SetAll(Sub(o) o.FontName = value)
        End Set
    End Property
    ''' <summary>Points; a negative size is a height in logical units.</summary>
    Public Property FontSize As Single
        Get
            Return First().FontSize
        End Get
        Set(ByVal value As Single)
            SetAll(Sub(o) o.FontSize = value)
            RaiseChange(ChangeType.CurrentObjectUI)
        End Set
    End Property
    Public Property FontBold As Boolean
        Get
            Return First().FontBold
        End Get
        Set(ByVal value As Boolean)
            SetAll(Sub(o) o.FontBold = value)
        End Set
    End Property
    ''' <summary>Text angle in degrees, counter-clockwise.</summary>
    Public Property FontOrient As Single
        Get
            Return First().FontOrient
        End Get
        Set(ByVal value As Single)
            SetAll(Sub(o) o.FontOrient = value)
        End Set
    End Property
    Public Property TextStyle As TextStyle
        Get
            Return CType(First().TextStyle, TextStyle)
        End Get
        Set(ByVal value As TextStyle)
            SetAll(Sub(o) o.TextStyle = value)
        End Set
    End Property
    Public Property TextHAlign As TextHAlign
        Get
            Return CType(First().HAlign, TextHAlign)
        End Get
        Set(ByVal value As TextHAlign)
            SetAll(Sub(o) o.HAlign = value)
        End Set
    End Property
    Public Property TextVAlign As TextVAlign
        Get
            Return CType(First().VAlign, TextVAlign)
        End Get
        Set(ByVal value As TextVAlign)
            SetAll(Sub(o) o.VAlign = value)
        End Set
    End Property
    Public Property ObjTag As String
        Get
            Return First().Tag
        End Get
        Set(ByVal value As String)
            SetAll(Sub(o) o.Tag = value)
        End Set
    End Property
    Public Property ObjTags(ByVal name As String) As String
        Get
            Return First().TagValue(name)
        End Get
        Set(ByVal value As String)
            SetAll(Sub(o) o.TagValue(name) = value)
        End Set
    End Property
    Public Property ObjURL As String
        Get
            Return First().URL
        End Get
        Set(ByVal value As String)
            SetAll(Sub(o) o.URL = value)
        End Set
    End Property
    Public Property ObjHotSpot As ObjHotSpot
        Get
            Return CType(First().HotSpot, ObjHotSpot)
        End Get
        Set(ByVal value As ObjHotSpot)
            SetAll(Sub(o) o.HotSpot = value)
        End Set
    End Property
    Public Property ObjStatus As ObjStatus
        Get
            Return CType(First().Status, ObjStatus)
        End Get
        Set(ByVal value As ObjStatus)
            SetAll(Sub(o) o.Status = value)
        End Set
    End Property
    Public Property ObjVisible As Boolean
        Get
            Return First().Visible
        End Get
        Set(ByVal value As Boolean)
            SetAll(Sub(o) o.Visible = value)
        End Set
    End Property
    Public Property ObjSelected As Boolean
        Get
            Return First().Selected
        End Get
        Set(ByVal value As Boolean)
            SetAll(Sub(o) o.Selected = value)
        End Set
    End Property
    Public Property ObjShadow As ObjShadow
        Get
            Return CType(First().Shadow, ObjShadow)
        End Get
        Set(ByVal value As ObjShadow)
            SetAll(Sub(o) o.Shadow = value)
        End Set
    End Property
    Public Property ObjShadowColor As Color
        Get
            Return First().ShadowColor
        End Get
        Set(ByVal value As Color)
            SetAll(Sub(o) o.ShadowColor = value)
        End Set
    End Property
    Public Property ObjShadowOfsX As Integer
        Get
            Return First().ShadowOfsX
        End Get
        Set(ByVal value As Integer)
            SetAll(Sub(o) o.ShadowOfsX = value)
        End Set
    End Property
    Public Property ObjShadowOfsY As Integer
        Get
            Return First().ShadowOfsY
        End Get
        Set(ByVal value As Integer)
            SetAll(Sub(o) o.ShadowOfsY = value)
        End Set
    End Property
    Public Property LinkStyle(ByVal index As Integer) As LinkStyle
        Get
            Return CType(First().LinkStyle(index And 1), LinkStyle)
        End Get
        Set(ByVal value As LinkStyle)
            SetAll(Sub(o) SetEnds(o.LinkStyle, index, value))
        End Set
    End Property
    Public Property LinkWidth(ByVal index As Integer) As Integer
        Get
            Return First().LinkWidth(index And 1)
        End Get
        Set(ByVal value As Integer)
            SetAll(Sub(o) SetEnds(o.LinkWidth, index, value))
        End Set
    End Property
    Public Property LinkLength(ByVal index As Integer) As Integer
        Get
            Return First().LinkLength(index And 1)
        End Get
        Set(ByVal value As Integer)
            SetAll(Sub(o) SetEnds(o.LinkLength, index, value))
        End Set
    End Property
    Public Property LinkFlags(ByVal index As Integer) As LinkFlags
        Get
            Return CType(First().LinkFlags(index And 1), LinkFlags)
        End Get
        Set(ByVal value As LinkFlags)
            SetAll(Sub(o) SetEnds(o.LinkFlags, index, value))
        End Set
    End Property
    ''' <summary>Index 0 is the start, 1 the end, any other both.</summary>
    Private Shared Sub SetEnds(ByVal a() As Integer, ByVal index As Integer, ByVal value As Integer)
        If index = 0 OrElse index > 1 Then a(0) = value
        If index >= 1 Then a(1) = value
    End Sub
#End Region
End Class

' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: the mouse
' and keyboard (edit modes, hot spots, drawing, selecting, moving, sizing, text typing).
Imports System.Drawing.Drawing2D

Partial Public Class MetaDraw
    Private mEditMode As EditMode
    Private drag As MDObj
    Private dragKind As Integer  ' 1 draw, 2 move, 3 size, 4 vertex, 5 rotate, 6 freehand, 7 erase, 8 poly
    Private dragFrom As Point
    Private dragHandle As Integer
    Private hot As MDObj
    Private typing As MDObj

    Public Property EditMode As EditMode
        Get
            Return mEditMode
        End Get
        Set(ByVal value As EditMode)
            FinishPoly()
            mEditMode = value
            typing = Nothing
        End Set
    End Property

    ''' <summary>True while a polyline or polygon is being drawn.</summary>
    Public ReadOnly Property ObjOpened As Boolean
        Get
            Return dragKind = 8 AndAlso drag IsNot Nothing AndAlso drag.Handle = cur
        End Get
    End Property

    Private ReadOnly Property Mode As Integer
        Get
            Return CInt(mEditMode) And &HFF
        End Get
    End Property

    Private Sub SelectOnly(ByVal o As MDObj)
        For Each x In Objs
            x.Selected = x Is o
        Next
        cur = If(o Is Nothing, 0, o.Handle)
        Redisplay()
        RaiseChange(ChangeType.CurrentObject)
        RaiseChange(ChangeType.CurrentRect)
    End Sub

    ''' <summary>Which corner handle of a selected object lies under a client point (0 to 3).</summary>
    Private Function HandleAt(ByVal p As Point, ByRef obj As MDObj) As Integer
        Dim m As Matrix = LogicToClientMatrix()
        For Each o In Objs
            If Not o.Selected Then Continue For
            Dim r As RectangleF = Transform(m, o.Bounds)
            Dim c() As PointF = {r.Location, New PointF(r.Right, r.Top), New PointF(r.Left, r.Bottom), New PointF(r.Right, r.Bottom)}
            For i As Integer = 0 To 3
                If Math.Abs(c(i).X - p.X) <= 5 AndAlso Math.Abs(c(i).Y - p.Y) <= 5 Then obj = o : Return i
            Next
        Next
        Return -1
    End Function

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Focus()
        Dim l As Point = ClientToLogic(e.Location)
        dragFrom = l
        If e.Button = MouseButtons.Left Then
            Select Case Mode
                Case 0
                    Dim hits As List(Of MDObj) = HitAll(e.Location, True)
                    If hits.Count > 0 Then
                        cur = hits(0).Handle
                        RaiseEvent HitObject(Me, New HitObjectEventArgs(cur))
                    End If
                Case 1 To 10, 14
                    If dragKind = 8 AndAlso drag IsNot Nothing Then
                        drag.Pts.Add(l) : drag.FitBounds()
                    ElseIf (EditFlags And Global.BTIS.MetaDraw.EditFlags.mdEditInsert) <> 0 Then
                        AddObject(CType(Mode, ObjectTypes), l.X, l.Y, l.X, l.Y)
                        drag = Find(cur)
                        dragKind = If(Mode = 8 OrElse Mode = 9 OrElse Mode = 14, 8, 1)
                        If dragKind = 8 Then drag.Pts.Clear() : drag.Pts.AddRange({l, l})
                    End If
                Case 11
                    Dim o As MDObj = Nothing
                    dragHandle = HandleAt(e.Location, o)
                    If dragHandle >= 0 AndAlso (EditFlags And Global.BTIS.MetaDraw.EditFlags.mdEditSize) <> 0 Then
                        drag = o : dragKind = 3 : cur = o.Handle
                    Else
                        Dim hits As List(Of MDObj) = HitAll(e.Location, False)
                        o = If(hits.Count > 0, hits(0), Nothing)
                        If o Is Nothing Then
                            SelectOnly(Nothing)
                        Else
                            If (ModifierKeys And Keys.Control) <> 0 Then
                                o.Selected = Not o.Selected : cur = o.Handle
                                RaiseChange(ChangeType.CurrentObject) : RaiseChange(ChangeType.CurrentRect)
                            ElseIf Not o.Selected Then
                                SelectOnly(o)
                            Else
                                cur = o.Handle
                            End If
                            If (EditFlags And Global.BTIS.MetaDraw.EditFlags.mdEditMove) <> 0 Then drag = o : dragKind = 2
                        End If
                    End If
                Case 12
                    For Each o In Objs
                        For i As Integer = 0 To o.Pts.Count - 1
                            Dim c As PointF = ToClient(o.Pts(i))
                            If Math.Abs(c.X - e.X) <= 5 AndAlso Math.Abs(c.Y - e.Y) <= 5 Then drag = o : dragHandle = i : dragKind = 4 : cur = o.Handle
                        Next
                    Next
                Case 13
                    Dim hits As List(Of MDObj) = HitAll(e.Location, False)
                    If hits.Count > 0 Then drag = hits(0) : dragKind = 5 : SelectOnly(drag)
                Case 15
                    Dim hits As List(Of MDObj) = HitAll(e.Location, False)
                    typing = hits.Find(Function(o) o.Type = 10)
                    If typing IsNot Nothing Then SelectOnly(typing)
                Case 20
                    AddObject(ObjectTypes.mdPolyline, l.X, l.Y, l.X, l.Y)
                    drag = Find(cur) : dragKind = 6
                    drag.Pts.Clear() : drag.Pts.Add(l)
                Case 21
                    dragKind = 7 : EraseAt(e.Location)
            End Select
        ElseIf e.Button = MouseButtons.Right AndAlso Mode = 11 AndAlso (EditFlags And Global.BTIS.MetaDraw.EditFlags.EFAllowObjectPopup) <> 0 Then
            ObjectPopup(e.Location)
        End If
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>The object menu of select mode: delete, bring to front or send to back.</summary>
    Private Sub ObjectPopup(ByVal p As Point)
        Dim hits As List(Of MDObj) = HitAll(p, False)
        If hits.Count = 0 Then Return
        Dim o As MDObj = hits(0)
        If Not o.Selected Then SelectOnly(o)
        Dim sel As List(Of MDObj) = Objs.FindAll(Function(x) x.Selected)
        Dim m As New ContextMenuStrip()
        m.Items.Add("Delete", Nothing, Sub() RemoveObject(ObjHandle.MDSelected))
        m.Items.Add("Bring to Front", Nothing, Sub()
                                                   Objs.RemoveAll(Function(x) sel.Contains(x)) : Objs.AddRange(sel) : Redisplay()
                                               End Sub)
        m.Items.Add("Send to Back", Nothing, Sub()
                                                 Objs.RemoveAll(Function(x) sel.Contains(x)) : Objs.InsertRange(0, sel) : Redisplay()
                                             End Sub)
        m.Show(Me, p)
    End Sub

    Private Sub EraseAt(ByVal p As Point)
        Dim hits As List(Of MDObj) = HitAll(p, False)
        If hits.Count = 0 Then Return
        Objs.Remove(hits(0))
        If cur = hits(0).Handle Then cur = 0
        Redisplay()
        RaiseChange(ChangeType.ObjectCount)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        Dim l As Point = ClientToLogic(e.Location)
        Select Case dragKind
            Case 1
                drag.Bounds = Rectangle.FromLTRB(Math.Min(dragFrom.X, l.X), Math.Min(dragFrom.Y, l.Y), Math.Max(dragFrom.X, l.X), Math.Max(dragFrom.Y, l.Y))
                If drag.Type = 1 Then drag.Pts(1) = l : drag.FitBounds()
                If drag.Type = 5 Then drag.SetArcEnds(dragFrom, l)
                If drag.Type >= 6 AndAlso drag.Type <= 7 Then
                    Dim b As Rectangle = drag.Bounds
                    drag.Pts.Clear() : drag.Pts.AddRange({New Point(b.Right, b.Top + b.Height \ 2), New Point(b.Left + b.Width \ 2, b.Top)})
                End If
            Case 2
                For Each o In Objs.FindAll(Function(x) x.Selected)
                    o.Offset(l.X - dragFrom.X, l.Y - dragFrom.Y)
                Next
                dragFrom = l : FitLinks()
            Case 3
                Dim b As Rectangle = drag.Bounds
                Dim x1 As Integer = If(dragHandle Mod 2 = 0, l.X, b.Left), x2 As Integer = If(dragHandle Mod 2 = 1, l.X, b.Right)
                Dim y1 As Integer = If(dragHandle < 2, l.Y, b.Top), y2 As Integer = If(dragHandle >= 2, l.Y, b.Bottom)
                If x2 > x1 AndAlso y2 > y1 Then drag.SetBounds(Rectangle.FromLTRB(x1, y1, x2, y2)) : FitLinks()
            Case 4
                drag.Pts(dragHandle) = l
                If drag.IsPointShape Then drag.FitBounds()
            Case 5
                Rotate(drag, l)
            Case 6
                drag.Pts.Add(l) : drag.FitBounds()
            Case 7
                EraseAt(e.Location)
            Case 8
                drag.Pts(drag.Pts.Count - 1) = l : drag.FitBounds()
            Case Else
                If Mode = 0 AndAlso HotSpots Then TrackHotSpot(e.Location)
        End Select
        If dragKind <> 0 Then Redisplay()
        MyBase.OnMouseMove(e)
    End Sub

    ''' <summary>Turns an object about its centre toward the pointer.</summary>
    Private Sub Rotate(ByVal o As MDObj, ByVal l As Point)
        Dim c As Point = MDObj.Center(o.Bounds)
        Dim a1 As Double = Math.Atan2(dragFrom.Y - c.Y, dragFrom.X - c.X), a2 As Double = Math.Atan2(l.Y - c.Y, l.X - c.X)
        Dim d As Single = CSng((a2 - a1) * 180 / Math.PI)
        dragFrom = l
        If o.Type = 10 OrElse o.Type = 11 OrElse o.Type = 30 Then o.FontOrient -= d : Return
        If Not o.IsPointShape Then
            Using g As GraphicsPath = o.Path()
                g.Flatten()
                o.Pts = New List(Of Point)(Array.ConvertAll(g.PathPoints, Function(q) Point.Round(q)))
                o.Type = If(o.Closed, 9, 8)
            End Using
        End If
        Using m As New Matrix()
            m.RotateAt(d, c)
            Dim a() As Point = o.Pts.ToArray()
            m.TransformPoints(a)
            o.Pts = New List(Of Point)(a)
        End Using
        o.FitBounds()
    End Sub

    Private Sub TrackHotSpot(ByVal p As Point)
        Dim now As MDObj = HitAll(p, True).Find(Function(o) o.HotSpot <> 0 OrElse (o.Status And Global.BTIS.MetaDraw.ObjStatus.MDHotArea) <> 0)
        If now IsNot hot Then
            If hot IsNot Nothing AndAlso Objs.Contains(hot) Then
                cur = hot.Handle
                RaiseEvent OnHotSpot(Me, New HotSpotEventArgs(Global.BTIS.MetaDraw.HotSpot.Exit, p.X, p.Y))
            End If
            hot = now
            If now IsNot Nothing Then
                cur = now.Handle
                RaiseEvent OnHotSpot(Me, New HotSpotEventArgs(Global.BTIS.MetaDraw.HotSpot.Enter, p.X, p.Y))
            End If
        ElseIf now IsNot Nothing Then
            cur = now.Handle
            RaiseEvent OnHotSpot(Me, New HotSpotEventArgs(Global.BTIS.MetaDraw.HotSpot.Over, p.X, p.Y))
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Dim k As Integer = dragKind
        If k <> 8 Then dragKind = 0
        Select Case k
            Case 1, 6
                Dim r As RectangleF = Transform(LogicToClientMatrix(), drag.Bounds)
                If k = 1 AndAlso drag.Type <> 10 AndAlso r.Width < 3 AndAlso r.Height < 3 Then
                    ' A click without a drag leaves no object.
                    Objs.Remove(drag) : cur = 0 : drag = Nothing
                    RaiseChange(ChangeType.ObjectCount)
                    Exit Select
                End If
                If drag.Type = 10 AndAlso drag.Bounds.Width < 2 Then drag.Bounds = New Rectangle(drag.Bounds.Location, New Size(mPicWidth \ 4, mPicHeight \ 10))
                If drag.Type = 10 Then typing = drag
                If k = 1 Then SelectOnly(drag)
                cur = drag.Handle
                RaiseChange(ChangeType.DrawCompleted)
            Case 2, 3, 4, 5
                RaiseChange(ChangeType.CurrentRect)
        End Select
        If k <> 8 Then drag = Nothing
        Redisplay()
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        If Mode = 0 AndAlso HotSpots AndAlso dragKind = 0 Then TrackHotSpot(New Point(-10000, -10000))
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
        FinishPoly()
        MyBase.OnDoubleClick(e)
    End Sub

    ''' <summary>Ends a polyline or polygon: drops the point the double-click added.</summary>
    Private Sub FinishPoly()
        If dragKind <> 8 OrElse drag Is Nothing Then Return
        Dim o As MDObj = drag
        dragKind = 0 : drag = Nothing
        While o.Pts.Count > 2 AndAlso o.Pts(o.Pts.Count - 1) = o.Pts(o.Pts.Count - 2)
            o.Pts.RemoveAt(o.Pts.Count - 1)
        End While
        o.FitBounds()
        SelectOnly(o)
        RaiseChange(ChangeType.DrawCompleted)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        If typing IsNot Nothing AndAlso Objs.Contains(typing) Then
            If e.KeyChar = ChrW(8) Then
                If typing.Text.Length > 0 Then typing.Text = typing.Text.Substring(0, typing.Text.Length - 1)
            ElseIf e.KeyChar = ChrW(13) Then
                typing.Text &= vbCrLf
            ElseIf Not Char.IsControl(e.KeyChar) Then
                typing.Text &= e.KeyChar
            End If
            Redisplay()
        End If
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Function IsInputChar(ByVal charCode As Char) As Boolean
        Return typing IsNot Nothing OrElse MyBase.IsInputChar(charCode)
    End Function

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return ScrollKeyboard OrElse MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        If ScrollKeyboard Then
            Dim d As Single = 10 * 15
            Select Case e.KeyCode
                Case Keys.Left : PicXOfs -= d
                Case Keys.Right : PicXOfs += d
                Case Keys.Up : PicYOfs -= d
                Case Keys.Down : PicYOfs += d
            End Select
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        If (mEditMode And Global.BTIS.MetaDraw.EditMode.Zoom) <> 0 Then
            Dim v As RectangleF = View()
            Dim f As Single = CSng(Math.Pow(1.1, e.Delta / 120))
            mAutoScale = 0 : mXSize = v.Width * 15 * f : mYSize = v.Height * 15 * f
            mXOfs = -(e.X - (e.X - v.X) * f) * 15 : mYOfs = -(e.Y - (e.Y - v.Y) * f) * 15
            Redisplay()
        End If
        MyBase.OnMouseWheel(e)
    End Sub
End Class

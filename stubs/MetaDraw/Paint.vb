' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: painting.
Imports System.Drawing.Drawing2D

Partial Public Class MetaDraw
    Private Shared Function Opaque(ByVal c As Color) As Color
        Return Color.FromArgb(255, c)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim v As RectangleF = View()
        e.Graphics.Clear(Opaque(mPicBorder))
        PaintPicture(e.Graphics, LogicToClientMatrix(), v, Objs, True)
        MyBase.OnPaint(e)
    End Sub

    ''' <summary>Draws the picture background and the given objects through a logical-to-target
    ''' transform; v is the picture's extent on the target.</summary>
    Friend Sub PaintPicture(ByVal g As Graphics, ByVal m As Matrix, ByVal v As RectangleF, ByVal list As IEnumerable(Of MDObj), ByVal marks As Boolean)
        g.SmoothingMode = SmoothingMode.AntiAlias
        Dim full As Boolean = (mOptions And PictureFlags.mdpPoFullDraw) <> 0
        Dim area As RectangleF = If(full, g.VisibleClipBounds, v)
        If mGradient = Global.BTIS.MetaDraw.GradientStyle.GradientNone Then
            Using b As New SolidBrush(Opaque(mPicBack))
                g.FillRectangle(b, area)
            End Using
        Else
            Dim mode As LinearGradientMode() = {0, LinearGradientMode.Horizontal, LinearGradientMode.Vertical, LinearGradientMode.ForwardDiagonal, LinearGradientMode.BackwardDiagonal}
            Using b As New LinearGradientBrush(area, Opaque(mPicBack), Opaque(mPicBorder), mode(mGradient))
                g.FillRectangle(b, area)
            End Using
        End If
        If mBackPicture IsNot Nothing Then PaintBackPicture(g, area)
        If Flat IsNot Nothing Then g.DrawImage(Flat, v)
        Dim clip As Region = g.Clip
        If (mOptions And PictureFlags.mdpPoNoClip) = 0 AndAlso Not full Then g.SetClip(v, CombineMode.Intersect)
        For Each o In list
            If o.Visible Then PaintObject(g, m, o, marks)
        Next
        g.Clip = clip
    End Sub

    Private Sub PaintBackPicture(ByVal g As Graphics, ByVal a As RectangleF)
        Dim img As Image = mBackPicture
        Dim w As Single = img.Width, h As Single = img.Height
        Select Case mAlign
            Case BackPictureAlignments.mdpAlStretch
                g.DrawImage(img, a)
            Case BackPictureAlignments.mdpAlTileRight
                Using b As New TextureBrush(img)
                    b.TranslateTransform(a.X, a.Y)
                    g.FillRectangle(b, a)
                End Using
            Case Else
                Dim x As Single = a.X, y As Single = a.Y
                Select Case mAlign
                    Case BackPictureAlignments.mdpAlTopRight : x = a.Right - w
                    Case BackPictureAlignments.mdpAlMiddleCenter : x = a.X + (a.Width - w) / 2 : y = a.Y + (a.Height - h) / 2
                    Case BackPictureAlignments.mdpAlMiddleRight : x = a.Right - w : y = a.Y + (a.Height - h) / 2
                    Case BackPictureAlignments.mdpAlBottomRight : x = a.Right - w : y = a.Bottom - h
                    Case BackPictureAlignments.mdpAlTopCenter : x = a.X + (a.Width - w) / 2
                    Case BackPictureAlignments.mdpAlMiddleLeft : y = a.Y + (a.Height - h) / 2
                    Case BackPictureAlignments.mdpAlBottomLeft : y = a.Bottom - h
                    Case BackPictureAlignments.mdpAlBottomCenter : x = a.X + (a.Width - w) / 2 : y = a.Bottom - h
                End Select
                g.DrawImage(img, x, y, w, h)
        End Select
    End Sub

    Private Shared Function FillBrush(ByVal o As MDObj) As Brush
        Select Case o.FillStyle
            Case 0
                Return New SolidBrush(Opaque(o.FillColor))
            Case 1
                Return Nothing
        End Select
        Dim hs() As HatchStyle = {HatchStyle.Horizontal, HatchStyle.Vertical, HatchStyle.BackwardDiagonal, HatchStyle.ForwardDiagonal, HatchStyle.Cross, HatchStyle.DiagonalCross, HatchStyle.Percent25, HatchStyle.Percent50, HatchStyle.Percent75}
        Dim back As Color = If(o.BackStyle = 1, Opaque(o.BackColor), Color.Transparent)
        Return New HatchBrush(hs(Math.Min(o.FillStyle - 2, hs.Length - 1)), Opaque(o.FillColor), back)
    End Function

    Private Shared Function LinePen(ByVal o As MDObj, ByVal c As Color) As Pen
        If o.LineStyle = 5 Then Return Nothing
        Dim p As New Pen(Opaque(c), Math.Max(o.LineWidth, 1))
        Dim ds() As DashStyle = {DashStyle.Solid, DashStyle.Dash, DashStyle.Dot, DashStyle.DashDot, DashStyle.DashDotDot}
        If o.LineStyle < ds.Length Then p.DashStyle = ds(o.LineStyle)
        Return p
    End Function

    Private Sub PaintObject(ByVal g As Graphics, ByVal m As Matrix, ByVal o As MDObj, ByVal marks As Boolean)
        If o.Shadow <> 0 Then
            Dim s As MDObj = o.Clone()
            s.Offset(o.ShadowOfsX, o.ShadowOfsY)
            s.FillColor = o.ShadowColor : s.LineColor = o.ShadowColor : s.TextColor = o.ShadowColor
            s.FillStyle = If(o.Closed, 0, 1) : s.Shadow = 0 : s.Image = Nothing : s.BackStyle = 0
            PaintShape(g, m, s)
        End If
        PaintShape(g, m, o)
        If marks AndAlso (o.Selected OrElse (o.Status And Global.BTIS.MetaDraw.ObjStatus.ShowHandles) <> 0) AndAlso MarkerSize > 0 Then
            Dim r As RectangleF = Transform(m, o.Bounds)
            Dim k As Single = MarkerSize
            For Each p In {r.Location, New PointF(r.Right, r.Top), New PointF(r.Left, r.Bottom), New PointF(r.Right, r.Bottom)}
                g.FillRectangle(If(o.Selected, Brushes.Black, Brushes.Gray), p.X - k / 2, p.Y - k / 2, k, k)
            Next
        End If
        If marks AndAlso Mode = 12 Then
            For Each p In o.Pts
                Dim c As PointF = ToClient(p)
                g.DrawRectangle(Pens.Blue, c.X - 3, c.Y - 3, 6, 6)
            Next
        End If
    End Sub

    Friend Shared Function Transform(ByVal m As Matrix, ByVal r As Rectangle) As RectangleF
        Dim a() As PointF = {New PointF(r.Left, r.Top), New PointF(r.Right, r.Bottom)}
        m.TransformPoints(a)
        Return RectangleF.FromLTRB(Math.Min(a(0).X, a(1).X), Math.Min(a(0).Y, a(1).Y), Math.Max(a(0).X, a(1).X), Math.Max(a(0).Y, a(1).Y))
    End Function

    Private Sub PaintShape(ByVal g As Graphics, ByVal m As Matrix, ByVal o As MDObj)
        Dim r As RectangleF = Transform(m, o.Bounds)
        Select Case o.Type
            Case 10, 30
                PaintText(g, m, o, r)
                Return
            Case 11
                If o.Image IsNot Nothing Then g.DrawImage(o.Image, r)
                Return
        End Select
        Using path As GraphicsPath = o.Path()
            path.Transform(m)
            If o.Closed Then
                If o.BackStyle = 1 AndAlso o.FillStyle > 1 Then
                    Using b As New SolidBrush(Opaque(o.BackColor))
                        g.FillPath(b, path)
                    End Using
                End If
                Dim br As Brush = FillBrush(o)
                ' Hot areas are filled see-through, so the picture under them shows.
                If (o.Status And Global.BTIS.MetaDraw.ObjStatus.MDHotArea) <> 0 AndAlso TypeOf br Is SolidBrush Then br = New SolidBrush(Color.FromArgb(80, DirectCast(br, SolidBrush).Color))
                If br IsNot Nothing Then g.FillPath(br, path) : br.Dispose()
            End If
            Dim pen As Pen = LinePen(o, o.LineColor)
            If pen IsNot Nothing Then
                g.DrawPath(pen, path)
                If o.Type = 22 Then PaintLinkEnds(g, m, o, pen)
                pen.Dispose()
            End If
        End Using
    End Sub

    ''' <summary>Draws the link end shapes (style, width and length per end).</summary>
    Private Shared Sub PaintLinkEnds(ByVal g As Graphics, ByVal m As Matrix, ByVal o As MDObj, ByVal pen As Pen)
        Dim e() As PointF = Array.ConvertAll(o.LinkEnds(), Function(p) New PointF(p.X, p.Y))
        m.TransformPoints(e)
        For i As Integer = 0 To 1
            Dim st As Integer = o.LinkStyle(i)
            If st < 1 OrElse st > 7 Then Continue For
            Dim tip As PointF = e(i), from As PointF = e(1 - i)
            Dim ang As Single = CSng(Math.Atan2(tip.Y - from.Y, tip.X - from.X) * 180 / Math.PI)
            Dim w As Single = Math.Max(o.LinkWidth(i), 2), l As Single = Math.Max(o.LinkLength(i), 2)
            Dim s As New GraphicsPath()
            Select Case st
                Case 1 : s.AddRectangle(New RectangleF(-l, -w / 2, l, w))
                Case 2 : s.AddPolygon({New PointF(0, 0), New PointF(-l / 2, -w / 2), New PointF(-l, 0), New PointF(-l / 2, w / 2)})
                Case 3
                    Dim pts(7) As PointF
                    For k As Integer = 0 To 7
                        pts(k) = New PointF(CSng(-l / 2 + l / 2 * Math.Cos(k * Math.PI / 4 + Math.PI / 8)), CSng(w / 2 * Math.Sin(k * Math.PI / 4 + Math.PI / 8)))
                    Next
                    s.AddPolygon(pts)
                Case 4 : s.AddEllipse(-l, -w / 2, l, w)
                Case 5 : s.AddLines({New PointF(-l, -w / 2), New PointF(0, 0), New PointF(-l, w / 2)})
                Case 6 : s.AddPolygon({New PointF(0, 0), New PointF(-l, -w / 2), New PointF(-l * 2 / 3, 0), New PointF(-l, w / 2)})
                Case 7 : s.AddPolygon({New PointF(0, 0), New PointF(-l, -w / 2), New PointF(-l, w / 2)})
            End Select
            Using t As New Matrix()
                t.Translate(tip.X, tip.Y)
                t.Rotate(ang)
                s.Transform(t)
            End Using
            Using b As New SolidBrush(Opaque(o.FillColor)), p As New Pen(pen.Color, 1)
                If st <> 5 Then g.FillPath(b, s)
                g.DrawPath(p, s)
            End Using
            s.Dispose()
        Next
    End Sub

    Private Sub PaintText(ByVal g As Graphics, ByVal m As Matrix, ByVal o As MDObj, ByVal r As RectangleF)
        If o.Type = 30 Then
            ControlPaint.DrawButton(g, Rectangle.Round(r), ButtonState.Normal)
            If o.FillStyle = 0 Then
                Using b As New SolidBrush(Opaque(o.FillColor))
                    g.FillRectangle(b, RectangleF.Inflate(r, -2, -2))
                End Using
            End If
        ElseIf o.BackStyle = 1 Then
            Using b As New SolidBrush(Opaque(o.BackColor))
                g.FillRectangle(b, r)
            End Using
        End If
        Dim px As Single = TextPixels(o, m)
        Dim st As FontStyle = If(o.FontBold OrElse (o.TextStyle And Global.BTIS.MetaDraw.TextStyle.sdTextBold) <> 0, FontStyle.Bold, FontStyle.Regular)
        If (o.TextStyle And Global.BTIS.MetaDraw.TextStyle.sdTextItalic) <> 0 Then st = st Or FontStyle.Italic
        Using f As New Font(o.FontName, Math.Max(px, 1), st, GraphicsUnit.Pixel), b As New SolidBrush(Opaque(o.TextColor)), sf As New StringFormat()
            sf.Alignment = CType(Math.Min(o.HAlign, 2), StringAlignment)
            sf.LineAlignment = CType(If(o.VAlign = 3, 2, Math.Min(o.VAlign, 2)), StringAlignment)
            Dim style As Integer = o.TextStyle And 3
            If style < 2 Then sf.FormatFlags = StringFormatFlags.NoWrap
            Dim box As RectangleF = r
            If r.Width < 2 OrElse r.Height < 2 Then
                Dim sz As SizeF = g.MeasureString(o.Text, f)
                box = New RectangleF(r.X - sz.Width / 2, r.Y - sz.Height / 2, sz.Width, sz.Height)
            End If
            Dim state As GraphicsState = g.Save()
            If o.FontOrient <> 0 Then
                Dim c As New PointF(box.X + box.Width / 2, box.Y + box.Height / 2)
                g.TranslateTransform(c.X, c.Y) : g.RotateTransform(-o.FontOrient) : g.TranslateTransform(-c.X, -c.Y)
            End If
            g.DrawString(o.Text, f, b, box, sf)
            If style = 1 OrElse style = 2 Then
                Using p As New Pen(Opaque(o.LineColor))
                    g.DrawRectangle(p, box.X, box.Y, box.Width, box.Height)
                End Using
            End If
            g.Restore(state)
        End Using
    End Sub

    ''' <summary>Text height in pixels: points scaled with the picture's zoom, or a negative size
    ''' in logical units.</summary>
    Private Function TextPixels(ByVal o As MDObj, ByVal m As Matrix) As Single
        Dim sy As Single = Math.Abs(m.Elements(3))
        If o.FontSize < 0 Then Return -o.FontSize * sy
        Return o.FontSize * 96 / 72 * sy * mPicHeight / (OrigHeight / 15)
    End Function

    ''' <summary>Renders objects over the picture's extent into a bitmap of the shown size.</summary>
    Friend Function RenderBitmap(ByVal list As IEnumerable(Of MDObj)) As Bitmap
        Dim v As RectangleF = View()
        Dim bmp As New Bitmap(Math.Max(CInt(v.Width), 1), Math.Max(CInt(v.Height), 1))
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim m As Matrix = LogicToClientMatrix()
            Dim t As New Matrix()
            t.Translate(-v.X, -v.Y)
            t.Multiply(m)
            If Flat IsNot Nothing Then g.DrawImage(Flat, 0, 0, bmp.Width, bmp.Height)
            For Each o In list
                If o.Visible Then PaintShape(g, t, o)
            Next
        End Using
        Return bmp
    End Function
End Class

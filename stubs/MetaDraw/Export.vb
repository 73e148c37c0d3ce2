' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: drawing the
' picture on another device (printing) and HTML image maps of the hot areas.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class MetaDraw
    ''' <summary>Draws the Current objects on g: ClipLeft/Top/Width/Height (twips of the original
    ''' picture, with SetSrcRect) onto ExportLeft/Top/Width/Height (twips on g; one size 0 keeps the
    ''' aspect ratio, both 0 fit the page). Without Scale the source keeps its original size.</summary>
    Public Sub ExportDC(ByVal g As Graphics)
        ExportDC(g, g.VisibleClipBounds)
    End Sub

    ' page: the area that both export sizes 0 fit into, in the page units of g.
    Private Sub ExportDC(ByVal g As Graphics, ByVal page As RectangleF)
        Dim ow As Single = OrigWidth, oh As Single = OrigHeight
        Dim src As New RectangleF(0, 0, ow, oh)
        If (ExportOptions And ExportFlags.SetSrcRect) <> 0 AndAlso ClipWidth > 0 AndAlso ClipHeight > 0 Then src = New RectangleF(ClipLeft, ClipTop, ClipWidth, ClipHeight)
        ' Page units per inch: g is a printer's page, whose Display unit is 1/100 inch at any resolution.
        Dim perInch As Single = g.DpiX
        Select Case g.PageUnit
            Case GraphicsUnit.Display : perInch = 100
            Case GraphicsUnit.Point : perInch = 72
            Case GraphicsUnit.Inch : perInch = 1
            Case GraphicsUnit.Document : perInch = 300
            Case GraphicsUnit.Millimeter : perInch = 25.4F
        End Select
        Dim k As Single = perInch / g.PageScale / 1440
        Dim x As Single = ExportLeft, y As Single = ExportTop
        Dim w As Single = ExportWidth, h As Single = ExportHeight
        If w = 0 AndAlso h = 0 Then
            x += page.X / k : y += page.Y / k
            Dim s As Single = Math.Min((page.Right / k - x) / src.Width, (page.Bottom / k - y) / src.Height)
            w = src.Width * s : h = src.Height * s
        ElseIf h = 0 Then
            h = w * src.Height / src.Width
        ElseIf w = 0 Then
            w = h * src.Width / src.Height
        End If
        Dim sx As Single = 1, sy As Single = 1
        If (ExportOptions And ExportFlags.Scale) <> 0 Then sx = w / src.Width : sy = h / src.Height
        Dim m As New Matrix()
        m.Scale(k, k)
        m.Translate(x, y)
        m.Scale(sx, sy)
        m.Translate(-src.X, -src.Y)
        m.Scale(ow / mPicWidth, oh / mPicHeight)
        m.Translate(-mPicLeft, -mPicTop)
        Dim state As GraphicsState = g.Save()
        g.SetClip(New RectangleF(x * k, y * k, w * k, h * k))
        PaintPicture(g, m, Transform(m, New Rectangle(mPicLeft, mPicTop, mPicWidth, mPicHeight)), If(cur = 0 OrElse cur = 4, Objs, Targets(cur)), False)
        g.Restore(state)
    End Sub

    ''' <summary>-2 prints the Current objects on one page of the default printer, fitted into
    ''' its margins when both export sizes are 0.</summary>
    Public Sub ExportDC(ByVal device As Integer)
        If device <> -2 Then Throw New NotSupportedException("Only -2 (the default printer) is a device here")
        Using pd As New PrintDocument()
            pd.DocumentName = "MetaDraw picture"
            AddHandler pd.PrintPage, Sub(s As Object, e As PrintPageEventArgs) ExportDC(e.Graphics, e.MarginBounds)
            pd.Print()
        End Using
    End Sub

    ''' <summary>Maps logical units to the pixels of the image that SavePicture writes.</summary>
    Private Function ImageMatrix() As Matrix
        Dim v As RectangleF = View()
        Dim t As New Matrix()
        t.Translate(-v.X, -v.Y)
        t.Multiply(LogicToClientMatrix())
        Return t
    End Function

    ''' <summary>An HTML map of the hot areas (top object first, as browsers take the first hit).</summary>
    Public Function CreateImageMap(ByVal name As String) As String
        Dim t As Matrix = ImageMatrix()
        Dim sb As New StringBuilder()
        sb.AppendFormat("<map name=""{0}"">", WebUtility.HtmlEncode(name)).AppendLine()
        For i As Integer = Objs.Count - 1 To 0 Step -1
            Dim o As MDObj = Objs(i)
            If (o.Status And ObjStatus.MDHotArea) = 0 AndAlso o.URL = "" Then Continue For
            Dim r As Rectangle = Rectangle.Round(Transform(t, o.Bounds))
            Dim shape As String, coords As String
            If o.Type = 2 OrElse o.Type = 10 OrElse o.Type = 11 OrElse o.Type = 30 Then
                shape = "rect" : coords = String.Format("{0},{1},{2},{3}", r.Left, r.Top, r.Right, r.Bottom)
            ElseIf o.Type = 4 AndAlso Math.Abs(r.Width - r.Height) <= 2 Then
                shape = "circle" : coords = String.Format("{0},{1},{2}", r.Left + r.Width \ 2, r.Top + r.Height \ 2, (r.Width + r.Height) \ 4)
            Else
                Using p As GraphicsPath = o.Path()
                    p.Flatten(t, 0.5F)
                    shape = "poly" : coords = String.Join(",", Array.ConvertAll(p.PathPoints, Function(q) CInt(q.X) & "," & CInt(q.Y)))
                End Using
            End If
            sb.AppendFormat("<area shape=""{0}"" coords=""{1}"" href=""{2}"" alt=""{3}"">", shape, coords, WebUtility.HtmlEncode(o.URL), WebUtility.HtmlEncode(o.Tag)).AppendLine()
        Next
        Return sb.Append("</map>").AppendLine().ToString()
    End Function

    ''' <summary>Reads the first map of an HTML file back as hot areas (rect, circle, poly).
    ''' Returns 0, 53 when the file is missing, 1 when it holds no map.</summary>
    Public Function ReadImageMap(ByVal file As String) As Integer
        If Not IO.File.Exists(file) Then Return 53
        Dim map As Match = Regex.Match(IO.File.ReadAllText(file), "<map\b[^>]*>(.*?)</map>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not map.Success Then Return 1
        Dim t As Matrix = ImageMatrix()
        t.Invert()
        Dim areas As MatchCollection = Regex.Matches(map.Groups(1).Value, "<area\b([^>]*)>", RegexOptions.IgnoreCase)
        For i As Integer = areas.Count - 1 To 0 Step -1
            Dim at As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each a As Match In Regex.Matches(areas(i).Groups(1).Value, "(\w+)\s*=\s*(?:""([^""]*)""|'([^']*)'|([^\s>]+))")
                at(a.Groups(1).Value) = WebUtility.HtmlDecode(a.Groups(2).Value & a.Groups(3).Value & a.Groups(4).Value)
            Next
            Dim c() As Integer = If(at.ContainsKey("coords"), Array.ConvertAll(at("coords").Split(","c), Function(x) CInt(Val(x))), New Integer() {})
            Dim shape As String = If(at.ContainsKey("shape"), at("shape").ToLowerInvariant(), "rect")
            Dim pts() As PointF
            Dim type As ObjectTypes
            If shape.StartsWith("circ") AndAlso c.Length >= 3 Then
                type = ObjectTypes.mdEllipse : pts = {New PointF(c(0) - c(2), c(1) - c(2)), New PointF(c(0) + c(2), c(1) + c(2))}
            ElseIf shape.StartsWith("poly") AndAlso c.Length >= 6 Then
                type = ObjectTypes.mdPolygon
                ReDim pts(c.Length \ 2 - 1)
                For j As Integer = 0 To pts.Length - 1
                    pts(j) = New PointF(c(2 * j), c(2 * j + 1))
                Next
            ElseIf shape.StartsWith("rect") AndAlso c.Length >= 4 Then
                type = ObjectTypes.mdRect : pts = {New PointF(c(0), c(1)), New PointF(c(2), c(3))}
            Else
                Continue For
            End If
            t.TransformPoints(pts)
            Dim lp() As Point = Array.ConvertAll(pts, Function(q) Point.Round(q))
            AddObject(type, lp(0).X, lp(0).Y, lp(1).X, lp(1).Y)
            Dim o As MDObj = Find(cur)
            If type = ObjectTypes.mdPolygon Then o.Pts = New List(Of Point)(lp) : o.FitBounds()
            o.Status = ObjStatus.MDHotArea : o.FillStyle = 1
            o.URL = If(at.ContainsKey("href"), at("href"), "")
            o.Tag = If(at.ContainsKey("alt"), at("alt"), "")
        Next
        Redisplay()
        Return 0
    End Function
End Class

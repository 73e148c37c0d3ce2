' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: reads the
' records of a Windows metafile into drawing objects.
Imports System.IO

Friend Module Wmf
    Private Class GdiObj
        Public IsPen As Boolean
        Public IsFont As Boolean
        Public Style As Integer
        Public Width As Integer
        Public Color As Color
        Public Hatch As Integer
        Public Height As Integer
    End Class

    Private Function Rgb(ByVal v As UInteger) As Color
        Return Color.FromArgb(CInt(v And &HFF), CInt((v >> 8) And &HFF), CInt((v >> 16) And &HFF))
    End Function

    ''' <summary>
    ''' Only the record kinds matched below become objects or drawing state; any other record is
    ''' skipped by its size word.
    ''' </summary>
    Public Function Read(ByVal data As Byte()) As MetaDraw.Pic
        Dim r As New BinaryReader(New MemoryStream(data))
        Dim p As New MetaDraw.Pic()
        Dim inch As Integer = 1440
        Dim bbox As Rectangle = Rectangle.Empty
        If r.ReadUInt32() = &H9AC6CDD7UI Then
            r.ReadInt16()
            Dim l As Short = r.ReadInt16(), t As Short = r.ReadInt16(), rr As Short = r.ReadInt16(), b As Short = r.ReadInt16()
            bbox = Rectangle.FromLTRB(Math.Min(l, rr), Math.Min(t, b), Math.Max(l, rr), Math.Max(t, b))
            inch = r.ReadUInt16()
            r.ReadBytes(6)
        Else
            r.BaseStream.Position = 0
        End If
        r.BaseStream.Position += 18
        Dim table As New List(Of GdiObj)
        Dim pen As New GdiObj With {.IsPen = True, .Color = Color.Black, .Width = 1}
        Dim brush As New GdiObj With {.Color = Color.White}
        Dim font As New GdiObj With {.IsFont = True, .Height = 12}
        Dim org As Point = Point.Empty, ext As Size = Size.Empty
        Dim pos As Point = Point.Empty
        While r.BaseStream.Position + 6 <= data.Length
            Dim start As Long = r.BaseStream.Position
            Dim size As Long = r.ReadUInt32()
            Dim fn As Integer = r.ReadUInt16()
            If fn = 0 OrElse size < 3 Then Exit While
            Dim o As MDObj = Nothing
            Select Case fn
                Case &H20B : org.Y = r.ReadInt16() : org.X = r.ReadInt16()
                Case &H20C : ext.Height = r.ReadInt16() : ext.Width = r.ReadInt16()
                Case &H2FA, &H2FC, &H2FB
                    Dim g As New GdiObj()
                    If fn = &H2FA Then
                        g.IsPen = True : g.Style = r.ReadUInt16() : g.Width = r.ReadInt16() : r.ReadInt16() : g.Color = Rgb(r.ReadUInt32())
                    ElseIf fn = &H2FC Then
                        g.Style = r.ReadUInt16() : g.Color = Rgb(r.ReadUInt32()) : g.Hatch = r.ReadUInt16()
                    Else
                        g.IsFont = True : g.Height = Math.Abs(r.ReadInt16())
                    End If
                    Dim i As Integer = table.IndexOf(Nothing)
                    If i < 0 Then table.Add(g) Else table(i) = g
                Case &H12D
                    Dim i As Integer = r.ReadUInt16()
                    If i < table.Count AndAlso table(i) IsNot Nothing Then
                        Dim g As GdiObj = table(i)
                        If g.IsPen Then pen = g Else If g.IsFont Then font = g Else brush = g
                    End If
                Case &H1F0
                    Dim i As Integer = r.ReadUInt16()
                    If i < table.Count Then table(i) = Nothing
                Case &H214 : pos.Y = r.ReadInt16() : pos.X = r.ReadInt16()
                Case &H213
                    Dim q As New Point(0, r.ReadInt16()) : q.X = r.ReadInt16()
                    o = New MDObj With {.Type = 1}
                    o.Pts.AddRange({pos, q}) : pos = q
                Case &H324, &H325
                    Dim n As Integer = r.ReadInt16()
                    o = New MDObj With {.Type = If(fn = &H324, 9, 8)}
                    For k As Integer = 1 To n
                        o.Pts.Add(New Point(r.ReadInt16(), r.ReadInt16()))
                    Next
                Case &H41B, &H418, &H61C
                    Dim ch As Integer = 0, cw As Integer = 0
                    If fn = &H61C Then ch = r.ReadInt16() : cw = r.ReadInt16()
                    Dim b As Integer = r.ReadInt16(), rr As Integer = r.ReadInt16(), t As Integer = r.ReadInt16(), l As Integer = r.ReadInt16()
                    o = New MDObj With {.Type = If(fn = &H41B, 2, If(fn = &H418, 4, 3)), .Bounds = Rectangle.FromLTRB(Math.Min(l, rr), Math.Min(t, b), Math.Max(l, rr), Math.Max(t, b))}
                    If fn = &H61C Then o.Pts.Add(New Point(cw, ch))
                Case &H817, &H81A, &H830
                    Dim ye As Integer = r.ReadInt16(), xe As Integer = r.ReadInt16(), ys As Integer = r.ReadInt16(), xs As Integer = r.ReadInt16()
                    Dim b As Integer = r.ReadInt16(), rr As Integer = r.ReadInt16(), t As Integer = r.ReadInt16(), l As Integer = r.ReadInt16()
                    o = New MDObj With {.Type = If(fn = &H817, 5, If(fn = &H81A, 6, 7)), .Bounds = Rectangle.FromLTRB(Math.Min(l, rr), Math.Min(t, b), Math.Max(l, rr), Math.Max(t, b))}
                    o.Pts.AddRange({New Point(xs, ys), New Point(xe, ye)})
                Case &H521
                    Dim n As Integer = r.ReadInt16()
                    Dim s As String = Text.Encoding.Default.GetString(r.ReadBytes(n))
                    If n Mod 2 = 1 Then r.ReadByte()
                    Dim y As Integer = r.ReadInt16(), x As Integer = r.ReadInt16()
                    o = New MDObj With {.Type = 10, .Text = s, .FontSize = -font.Height, .FillStyle = 1}
                    ' Text width here is a fixed estimate of three fifths of the font height for
                    ' each byte, not a measured width.
                    o.Bounds = New Rectangle(x, y, font.Height * n * 3 \ 5, font.Height)
                    o.TextColor = pen.Color
            End Select
            If o IsNot Nothing Then
                o.LineColor = pen.Color : o.LineWidth = Math.Max(pen.Width, 1)
                o.LineStyle = If(pen.Style = 5, 5, Math.Min(pen.Style, 4))
                o.FillColor = brush.Color
                o.FillStyle = If(brush.Style = 1, 1, If(brush.Style = 2, {2, 3, 5, 4, 6, 7}(Math.Min(brush.Hatch, 5)), 0))
                If o.Type = 10 Then o.FillStyle = 1
                o.FitBounds()
                p.Objs.Add(o)
            End If
            r.BaseStream.Position = start + size * 2
        End While
        Dim logical As Rectangle = If(ext.IsEmpty, bbox, New Rectangle(org, ext))
        If logical.IsEmpty Then
            logical = p.Objs(0).Bounds
            For Each o In p.Objs
                logical = Rectangle.Union(logical, o.Bounds)
            Next
        End If
        p.Extent = Rectangle.FromLTRB(Math.Min(logical.Left, logical.Right), Math.Min(logical.Top, logical.Bottom), Math.Max(logical.Left, logical.Right), Math.Max(logical.Top, logical.Bottom))
        Dim dev As Rectangle = If(bbox.IsEmpty, p.Extent, bbox)
        ' Without a placeable header, inch stays 1440, so one logical unit is taken as one twip.
        p.OrigW = dev.Width * 1440.0F / inch : p.OrigH = dev.Height * 1440.0F / inch
        Return p
    End Function
End Module

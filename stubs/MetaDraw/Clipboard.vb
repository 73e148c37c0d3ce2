' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: the picture
' on the clipboard. Formats: MetaDraw (.mdp text), Bitmap, DIB, Metafile (Windows metafile bytes
' written here). Palette and Enhanced Metafile are not produced: a true-colour rendering has no
' palette, and this machine's GDI+ (libgdiplus) cannot record an enhanced metafile. Mono's X11
' clipboard drops Bitmap and DIB, so the data object last copied here is kept in the process and
' used while the clipboard still holds it (the forms of one program exchange them that way).
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Text
Imports System.Windows.Forms

<Flags()> Public Enum ClipFormats
    None = 0
    MetaDraw = 1
    Bitmap = 2
    Dib = 4
    Palette = 8
    Metafile = 16
    EnhMetafile = 32
End Enum

Partial Public Class MetaDraw
    Public Const MdpClipFormat As String = "MetaDraw Picture"
    Private Const IdClipFormat As String = "MetaDraw Clip Id"
    Private Shared held As DataObject

    ''' <summary>The clipboard's data, or the same data object as copied here.</summary>
    Private Shared Function ClipData() As IDataObject
        Dim d As IDataObject = Clipboard.GetDataObject()
        If d IsNot Nothing AndAlso held IsNot Nothing AndAlso d.GetDataPresent(IdClipFormat) AndAlso Equals(d.GetData(IdClipFormat), held.GetData(IdClipFormat)) Then Return held
        Return d
    End Function

    Private Shared ReadOnly Names() As String = {MdpClipFormat, DataFormats.Bitmap, DataFormats.Dib, DataFormats.Palette, DataFormats.MetafilePict, DataFormats.EnhancedMetafile}

    ''' <summary>The ClipFormats bits of the formats a data object holds.</summary>
    Private Shared Function Bits(ByVal d As IDataObject) As Integer
        Dim r As Integer = 0
        For i As Integer = 0 To Names.Length - 1
            If d IsNot Nothing AndAlso d.GetDataPresent(Names(i), False) Then r = r Or (1 << i)
        Next
        Return r
    End Function

    ''' <summary>Copies the picture (or only the selected objects) in the asked formats; without
    ''' clearFirst the formats already on the clipboard stay. Returns the formats it now holds.</summary>
    Public Function CopyToClipboard(ByVal formats As ClipFormats, Optional ByVal onlySelected As Boolean = False, Optional ByVal clearFirst As Boolean = True) As Integer
        Dim list As List(Of MDObj) = If(onlySelected, Objs.FindAll(Function(o) o.Selected), New List(Of MDObj)(Objs))
        Dim d As New DataObject()
        If list.Count > 0 OrElse Not onlySelected Then
            If (formats And ClipFormats.MetaDraw) <> 0 Then d.SetData(MdpClipFormat, Encoding.UTF8.GetString(WriteMdp(list)))
            If (formats And (ClipFormats.Bitmap Or ClipFormats.Dib)) <> 0 Then
                Dim bmp As Bitmap = ClipBitmap(list, onlySelected)
                If (formats And ClipFormats.Bitmap) <> 0 Then d.SetData(DataFormats.Bitmap, bmp)
                If (formats And ClipFormats.Dib) <> 0 Then
                    Dim m As New MemoryStream()
                    bmp.Save(m, Imaging.ImageFormat.Bmp)
                    d.SetData(DataFormats.Dib, New MemoryStream(m.ToArray(), 14, CInt(m.Length) - 14))
                End If
            End If
            If (formats And ClipFormats.Metafile) <> 0 Then d.SetData(DataFormats.MetafilePict, New MemoryStream(WriteWmf(list)))
        End If
        If Not clearFirst Then
            Dim old As IDataObject = ClipData()
            If old IsNot Nothing Then
                For Each f In old.GetFormats(False)
                    Dim v As Object = If(f = IdClipFormat OrElse d.GetDataPresent(f, False), Nothing, old.GetData(f, False))
                    If v IsNot Nothing Then d.SetData(f, v)
                Next
            End If
        End If
        d.SetData(IdClipFormat, Guid.NewGuid().ToString())
        held = d
        Clipboard.SetDataObject(d, True)
        Return Bits(d)
    End Function

    ''' <summary>Pastes the first of the asked formats the clipboard holds (MetaDraw, Metafile,
    ''' Enhanced Metafile, DIB, Bitmap), replacing the picture or inserted as the new selection.
    ''' Returns the format pasted, 0 when none.</summary>
    Public Function PasteFromClipboard(ByVal formats As ClipFormats, Optional ByVal insert As Boolean = False) As Integer
        Dim d As IDataObject = ClipData()
        If d Is Nothing Then Return 0
        For Each i In {0, 4, 5, 2, 1}
            If (formats And (1 << i)) = 0 OrElse Not d.GetDataPresent(Names(i), False) Then Continue For
            Dim data As Object = d.GetData(Names(i), False)
            Dim b As Byte()
            If TypeOf data Is String Then
                b = Encoding.UTF8.GetBytes(CStr(data))
            ElseIf TypeOf data Is Image Then
                Dim m As New MemoryStream()
                Using bmp As New Bitmap(DirectCast(data, Image))
                    bmp.Save(m, Imaging.ImageFormat.Png)
                End Using
                b = m.ToArray()
            ElseIf TypeOf data Is Stream Then
                Dim m As New MemoryStream()
                Dim s As Stream = DirectCast(data, Stream)
                s.Position = 0 : s.CopyTo(m)
                b = m.ToArray()
                If i = 2 Then b = DibToBmp(b)
            Else
                Continue For
            End If
            LoadPicture(b, If(insert, PictureSource.psFile, PictureSource.File))
            Return 1 << i
        Next
        Return 0
    End Function

    ''' <summary>A BMP file from DIB bytes (header, colour table, bits).</summary>
    Private Shared Function DibToBmp(ByVal dib As Byte()) As Byte()
        Dim hs As Integer = BitConverter.ToInt32(dib, 0), bits As Integer = BitConverter.ToInt16(dib, 14)
        Dim used As Integer = If(hs >= 40, BitConverter.ToInt32(dib, 32), 0)
        Dim off As Integer = 14 + hs + If(bits <= 8, If(used > 0, used, 1 << bits) * 4, 0)
        If hs = 40 AndAlso BitConverter.ToInt32(dib, 16) = 3 Then off += 12
        Dim b(dib.Length + 13) As Byte
        b(0) = AscW("B"c) : b(1) = AscW("M"c)
        BitConverter.GetBytes(b.Length).CopyTo(b, 2)
        BitConverter.GetBytes(off).CopyTo(b, 10)
        dib.CopyTo(b, 14)
        Return b
    End Function

    ''' <summary>The whole picture as shown, or the selected objects cut to their bounds.</summary>
    Private Function ClipBitmap(ByVal list As List(Of MDObj), ByVal onlySelected As Boolean) As Bitmap
        If Not onlySelected Then Return SaveImage()
        Dim t As Matrix = ImageMatrix()
        Dim a As RectangleF = Transform(t, list(0).Bounds)
        For Each o In list
            a = RectangleF.Union(a, Transform(t, o.Bounds))
        Next
        a.Inflate(2, 2)
        Dim bmp As New Bitmap(Math.Max(CInt(Math.Ceiling(a.Width)), 1), Math.Max(CInt(Math.Ceiling(a.Height)), 1))
        Using g As Graphics = Graphics.FromImage(bmp), m As New Matrix()
            g.Clear(Opaque(mPicBack))
            g.SmoothingMode = SmoothingMode.AntiAlias
            m.Translate(-a.X, -a.Y)
            m.Multiply(t)
            For Each o In list
                If o.Visible Then PaintObject(g, m, o, False)
            Next
        End Using
        Return bmp
    End Function

    ''' <summary>A placeable Windows metafile of the objects in logical units, in the records the
    ''' metafile reader takes back (images are left out).</summary>
    Friend Function WriteWmf(ByVal list As List(Of MDObj)) As Byte()
        Dim recs As New List(Of Short)
        Dim maxRec As Integer = 0
        Dim rec = Sub(fn As Integer, p As IEnumerable(Of Integer))
                      Dim a As New List(Of Integer)(p)
                      Dim size As Integer = 3 + a.Count
                      maxRec = Math.Max(maxRec, size)
                      recs.Add(CShort(size And &HFFFF)) : recs.Add(CShort(size >> 16)) : recs.Add(CShort(fn))
                      For Each v In a
                          recs.Add(CShort((v And &HFFFF) - If((v And &H8000) <> 0, 65536, 0)))
                      Next
                  End Sub
        Dim cref = Function(c As Color) New Integer() {c.R Or (CInt(c.G) << 8), c.B}
        Dim pts = Function(l As IEnumerable(Of Point)) As Integer()
                      Dim r As New List(Of Integer)
                      For Each q In l
                          r.Add(q.X) : r.Add(q.Y)
                      Next
                      Return r.ToArray()
                  End Function
        rec(&H20B, {mPicTop, mPicLeft})
        rec(&H20C, {mPicHeight, mPicWidth})
        Dim hatch() As Integer = {0, 0, 0, 1, 3, 2, 4, 5}
        For Each o In list
            If o.Type = 11 OrElse Not o.Visible Then Continue For
            Dim text As Boolean = o.Type = 10 OrElse o.Type = 30
            Dim pc As Color = If(text, o.TextColor, o.LineColor)
            rec(&H2FA, {If(o.LineStyle = 5, 5, Math.Min(o.LineStyle, 4)), CInt(o.LineWidth), 0}.Concat(cref(pc)))
            Dim bs As Integer = If(o.FillStyle = 1, 1, If(o.FillStyle >= 2 AndAlso o.FillStyle <= 7, 2, 0))
            rec(&H2FC, {bs}.Concat(cref(o.FillColor)).Concat({If(bs = 2, hatch(o.FillStyle), 0)}))
            rec(&H12D, {0}) : rec(&H12D, {1})
            Dim r As Rectangle = o.Bounds
            Select Case o.Type
                Case 10, 30
                    Dim hgt As Integer = CInt(If(o.FontSize < 0, -o.FontSize, o.FontSize * 20 * mPicHeight / OrigHeight))
                    Dim f(24) As Integer
                    f(0) = -hgt : f(4) = If(o.FontBold, 700, 400)
                    Dim name As Byte() = Encoding.ASCII.GetBytes((o.FontName & New String(ChrW(0), 32)).Substring(0, 31) & ChrW(0))
                    For j As Integer = 0 To 15
                        f(9 + j) = name(2 * j) Or (CInt(name(2 * j + 1)) << 8)
                    Next
                    rec(&H2FB, f)
                    rec(&H12D, {2})
                    Dim s As Byte() = Encoding.Default.GetBytes(o.Text)
                    Dim w As New List(Of Integer) From {s.Length}
                    For j As Integer = 0 To s.Length - 1 Step 2
                        w.Add(s(j) Or (If(j + 1 < s.Length, CInt(s(j + 1)), 0) << 8))
                    Next
                    rec(&H521, w.Concat({r.Top, r.Left}))
                    rec(&H1F0, {2})
                Case 2, 4
                    rec(If(o.Type = 2, &H41B, &H418), {r.Bottom, r.Right, r.Top, r.Left})
                Case 3
                    rec(&H61C, {If(o.Pts.Count > 0, o.Pts(0).Y, r.Height \ 4), If(o.Pts.Count > 0, o.Pts(0).X, r.Width \ 4), r.Bottom, r.Right, r.Top, r.Left})
                Case 5, 6, 7
                    If o.Pts.Count >= 2 Then rec(If(o.Type = 5, &H817, If(o.Type = 6, &H81A, &H830)), {o.Pts(1).Y, o.Pts(1).X, o.Pts(0).Y, o.Pts(0).X, r.Bottom, r.Right, r.Top, r.Left})
                Case 22
                    rec(&H325, {2}.Concat(pts(o.LinkEnds())))
                Case Else
                    Dim l As List(Of Point) = o.Pts
                    If Not o.IsPointShape OrElse l.Count < 2 Then
                        Using g As GraphicsPath = o.Path()
                            g.Flatten()
                            l = New List(Of Point)(Array.ConvertAll(g.PathPoints, Function(q) Point.Round(q)))
                        End Using
                    End If
                    rec(If(o.Closed, &H324, &H325), {l.Count}.Concat(pts(l)))
            End Select
            rec(&H1F0, {0}) : rec(&H1F0, {1})
        Next
        rec(0, {})
        Dim ms As New MemoryStream()
        Dim bw As New BinaryWriter(ms)
        Dim inch As Integer = CInt(Math.Max(1, Math.Min(65535, mPicWidth * 1440.0 / OrigWidth)))
        Dim head() As Short = {CShort(&HCDD7 - 65536), CShort(&H9AC6 - 65536), 0, CShort(mPicLeft), CShort(mPicTop), CShort(mPicLeft + mPicWidth), CShort(mPicTop + mPicHeight), CShort(inch - If(inch > 32767, 65536, 0)), 0, 0}
        Dim sum As Short = 0
        For Each v In head
            bw.Write(v) : sum = sum Xor v
        Next
        bw.Write(sum)
        Dim total As Integer = 9 + recs.Count
        For Each v In New Short() {1, 9, &H300, CShort(total And &HFFFF), CShort(total >> 16), 3, CShort(maxRec And &HFFFF), CShort(maxRec >> 16), 0}
            bw.Write(v)
        Next
        For Each v In recs
            bw.Write(v)
        Next
        Return ms.ToArray()
    End Function
End Class

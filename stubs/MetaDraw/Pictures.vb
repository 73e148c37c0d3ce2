' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs: pictures in
' and out (.mdp text pictures, Windows metafiles, images, image maps, export).
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>A picture: the stand-in's .mdp bytes, or an image.</summary>
<TypeConverter(GetType(MDPictureConverter))>
Public Class MDPicture
    Friend ReadOnly Data As Byte()
    Friend ReadOnly Image As Image
    Public Sub New(ByVal image As Image)
        Me.Image = image
    End Sub
    Public Sub New(ByVal data As Byte())
        Me.Data = data
    End Sub
End Class

''' <summary>Lets resource files hold pictures as .mdp bytes.</summary>
Public Class MDPictureConverter
    Inherits TypeConverter
    Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
        Return sourceType Is GetType(Byte()) OrElse MyBase.CanConvertFrom(context, sourceType)
    End Function
    Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
        If TypeOf value Is Byte() Then Return New MDPicture(DirectCast(value, Byte()))
        Return MyBase.ConvertFrom(context, culture, value)
    End Function
End Class

Partial Public Class MetaDraw
    ''' <summary>A loaded picture before it joins the control.</summary>
    Friend Class Pic
        Public Extent As Rectangle
        Public OrigW, OrigH As Single
        Public Objs As New List(Of MDObj)
    End Class

#Region "Loading"
    ''' <summary>
    ''' The type argument is ignored in this stub; the format is chosen from the data's first bytes
    ''' alone.
    ''' </summary>
    Public Sub LoadPicture(ByVal path As String, Optional ByVal source As PictureSource = 0, Optional ByVal type As PictureType = 0)
        LoadPicture(File.ReadAllBytes(path), source)
    End Sub
    Public Sub LoadPicture(ByVal stream As Stream, Optional ByVal source As PictureSource = 0)
        Using m As New MemoryStream()
            stream.CopyTo(m)
            LoadPicture(m.ToArray(), source)
        End Using
    End Sub
    Public Sub LoadPicture(ByVal data As Byte(), Optional ByVal source As PictureSource = 0)
        Dim p As Pic = ReadPicture(data)
        If source = PictureSource.mdpSrcBackPicture Then
            BackPicture = If(p.Objs.Count = 1 AndAlso p.Objs(0).Type = 11, p.Objs(0).Image, RenderPic(p))
            Return
        End If
        If source = PictureSource.psFile AndAlso Objs.Count > 0 Then
            ' Merged pictures keep their original size: twips map to this picture's logical units.
            Dim sx As Double = mPicWidth / OrigWidth * p.OrigW / p.Extent.Width, sy As Double = mPicHeight / OrigHeight * p.OrigH / p.Extent.Height
            For Each o In Objs
                o.Selected = False
            Next
            overlayStart = Objs.Count
            For Each o In p.Objs
                Dim b As Rectangle = o.Bounds
                o.SetBounds(New Rectangle(CInt(mPicLeft + (b.Left - p.Extent.Left) * sx), CInt(mPicTop + (b.Top - p.Extent.Top) * sy), CInt(b.Width * sx), CInt(b.Height * sy)))
                o.Selected = True
                o.Handle = nextHandle : nextHandle += 1
                Objs.Add(o)
            Next
            FitLinks()
            cur = ObjHandle.MDSelected
        Else
            Objs.Clear() : Flat = Nothing
            overlayStart = If(source = PictureSource.psFile, 0, p.Objs.Count)
            For Each o In p.Objs
                o.Handle = nextHandle : nextHandle += 1
                o.Selected = False
                Objs.Add(o)
            Next
            FitLinks()
            mPicLeft = p.Extent.Left : mPicTop = p.Extent.Top
            mPicWidth = Math.Max(p.Extent.Width, 1) : mPicHeight = Math.Max(p.Extent.Height, 1)
            mOrigW = p.OrigW : mOrigH = p.OrigH
            mXSize = p.OrigW : mYSize = p.OrigH
            cur = If(source = PictureSource.psFile, CInt(ObjHandle.All), 0)
        End If
        Redisplay()
    End Sub

    Friend Shared Function ReadPicture(ByVal data As Byte()) As Pic
        If data.Length > 4 AndAlso Encoding.ASCII.GetString(data, 0, 4) = "MDP1" Then Return ReadMdp(data)
        If data.Length > 22 AndAlso (BitConverter.ToUInt32(data, 0) = &H9AC6CDD7UI OrElse (BitConverter.ToUInt16(data, 2) = 9 AndAlso data(0) <= 2)) Then Return Wmf.Read(data)
        Dim img As Image
        Try
            img = Image.FromStream(New MemoryStream(data))
        Catch ex As Exception
            Throw New ArgumentException("Unknown picture format", ex)
        End Try
        ' Raster images are given a fixed 15 twips a pixel here, which is 96 dpi, whatever
        ' resolution the image file itself records.
        Dim p As New Pic With {.Extent = New Rectangle(0, 0, img.Width, img.Height), .OrigW = img.Width * 15.0F, .OrigH = img.Height * 15.0F}
        p.Objs.Add(New MDObj With {.Type = 11, .Image = New Bitmap(img), .Bounds = p.Extent, .FillStyle = 1})
        Return p
    End Function

    Private Function RenderPic(ByVal p As Pic) As Bitmap
        Dim bmp As New Bitmap(Math.Max(CInt(p.OrigW / 15), 1), Math.Max(CInt(p.OrigH / 15), 1))
        Using g As Graphics = Graphics.FromImage(bmp), m As New Drawing2D.Matrix()
            m.Scale(CSng(bmp.Width / p.Extent.Width), CSng(bmp.Height / p.Extent.Height))
            m.Translate(-p.Extent.Left, -p.Extent.Top)
            For Each o In p.Objs
                PaintShape(g, m, o)
            Next
        End Using
        Return bmp
    End Function

    Public Property Picture As MDPicture
        Get
            Return New MDPicture(WriteMdp(Objs))
        End Get
        Set(ByVal value As MDPicture)
            If value Is Nothing Then Clear() : Return
            If value.Image IsNot Nothing Then
                Clear() : InsertImage(value.Image)
            Else
                LoadPicture(value.Data)
            End If
        End Set
    End Property
    ''' <summary>The picture as one image; setting it loads a picture.</summary>
    Public Property PictureImage As MDPicture
        Get
            Return New MDPicture(RenderBitmap(Objs))
        End Get
        Set(ByVal value As MDPicture)
            Picture = value
        End Set
    End Property
    ''' <summary>The selected objects; setting it inserts a picture as the new selection.</summary>
    Public Property PictureClip As MDPicture
        Get
            Return New MDPicture(WriteMdp(Objs.FindAll(Function(o) o.Selected)))
        End Get
        Set(ByVal value As MDPicture)
            If value.Image IsNot Nothing Then
                For Each o In Objs
                    o.Selected = False
                Next
                InsertImage(value.Image)
                Find(cur).Selected = True
            Else
                LoadPicture(value.Data, PictureSource.psFile)
            End If
        End Set
    End Property

    ''' <summary>Adds an image object at its pixel size, centred in the picture.</summary>
    Private Sub InsertImage(ByVal img As Image)
        Dim w As Integer = CInt(img.Width * mPicWidth / Math.Max(View().Width, 1)), h As Integer = CInt(img.Height * mPicHeight / Math.Max(View().Height, 1))
        Dim o As New MDObj With {.Type = 11, .Image = New Bitmap(img), .FillStyle = 1}
        o.Bounds = New Rectangle(mPicLeft + (mPicWidth - w) \ 2, mPicTop + (mPicHeight - h) \ 2, w, h)
        Insert(o)
    End Sub
#End Region

#Region "Saving"
    Public Sub SavePicture(ByVal path As String, Optional ByVal source As PictureSource = 0, Optional ByVal type As PictureType = 0)
        Using f As FileStream = File.Create(path)
            SavePicture(f, source, type)
        End Using
    End Sub
    Public Sub SavePicture(ByVal stream As Stream, Optional ByVal source As PictureSource = 0, Optional ByVal type As PictureType = 0)
        If type = PictureType.MDpngFile Then
            SaveImage().Save(stream, Imaging.ImageFormat.Png)
        Else
            Dim b As Byte() = WriteMdp(Objs)
            stream.Write(b, 0, b.Length)
        End If
    End Sub

    ''' <summary>The whole picture, background included, at its shown size.</summary>
    Friend Function SaveImage() As Bitmap
        Dim v As RectangleF = View()
        Dim bmp As New Bitmap(Math.Max(CInt(v.Width), 1), Math.Max(CInt(v.Height), 1))
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim t As New Drawing2D.Matrix()
            t.Translate(-v.X, -v.Y)
            t.Multiply(LogicToClientMatrix())
            PaintPicture(g, t, New RectangleF(0, 0, v.Width, v.Height), Objs, False)
        End Using
        Return bmp
    End Function
#End Region

#Region "The .mdp format: a header line, then one object a line as tab-separated key=value"
    Private Shared Function Esc(ByVal s As String) As String
        Return s.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbCr, "\r").Replace(vbLf, "\n")
    End Function
    Private Shared Function Unesc(ByVal s As String) As String
        Dim sb As New StringBuilder()
        Dim i As Integer = 0
        While i < s.Length
            If s(i) = "\"c AndAlso i + 1 < s.Length Then
                i += 1
                sb.Append(If(s(i) = "t"c, vbTab, If(s(i) = "r"c, vbCr, If(s(i) = "n"c, vbLf, s(i).ToString()))))
            Else
                sb.Append(s(i))
            End If
            i += 1
        End While
        Return sb.ToString()
    End Function
    Private Shared Function Hex(ByVal c As Color) As String
        Return c.ToArgb().ToString("X8")
    End Function

    Friend Function WriteMdp(ByVal list As List(Of MDObj)) As Byte()
        Dim sb As New StringBuilder()
        Dim ci As CultureInfo = CultureInfo.InvariantCulture
        sb.AppendFormat(ci, "MDP1 {0} {1} {2} {3} {4} {5}", mPicLeft, mPicTop, mPicWidth, mPicHeight, OrigWidth, OrigHeight).Append(vbLf)
        For Each o In list
            Dim f As New List(Of String) From {
                "t=" & o.Type, "id=" & o.Handle,
                String.Format("b={0},{1},{2},{3}", o.Bounds.Left, o.Bounds.Top, o.Bounds.Right, o.Bounds.Bottom),
                "fc=" & Hex(o.FillColor), "lc=" & Hex(o.LineColor), "tc=" & Hex(o.TextColor), "bc=" & Hex(o.BackColor), "sc=" & Hex(o.ShadowColor),
                "fs=" & o.FillStyle, "ls=" & o.LineStyle, "lw=" & o.LineWidth.ToString(ci), "bs=" & o.BackStyle,
                "fn=" & Esc(o.FontName), "fz=" & o.FontSize.ToString(ci), "fb=" & If(o.FontBold, 1, 0), "fo=" & o.FontOrient.ToString(ci),
                "ts=" & o.TextStyle, "ha=" & o.HAlign, "va=" & o.VAlign, "hs=" & o.HotSpot, "vis=" & If(o.Visible, 1, 0),
                "sh=" & o.Shadow, "so=" & o.ShadowOfsX & "," & o.ShadowOfsY, "st=" & o.Status,
                "lk=" & String.Join(",", o.LinkStyle) & "," & String.Join(",", o.LinkWidth) & "," & String.Join(",", o.LinkLength) & "," & String.Join(",", o.LinkFlags)}
            If o.Pts.Count > 0 Then f.Add("p=" & String.Join(";", o.Pts.ConvertAll(Function(q) q.X & "," & q.Y)))
            If o.Text <> "" Then f.Add("tx=" & Esc(o.Text))
            If o.Tag <> "" Then f.Add("tag=" & Esc(o.Tag))
            If o.URL <> "" Then f.Add("url=" & Esc(o.URL))
            For Each kv In o.Tags
                f.Add("g:" & Esc(kv.Key) & "=" & Esc(kv.Value))
            Next
            If o.LinkFrom IsNot Nothing AndAlso o.LinkTo IsNot Nothing Then f.Add("join=" & o.LinkFrom.Handle & "," & o.LinkTo.Handle)
            If o.Image IsNot Nothing Then
                Using m As New MemoryStream()
                    o.Image.Save(m, Imaging.ImageFormat.Png)
                    f.Add("img=" & Convert.ToBase64String(m.ToArray()))
                End Using
            End If
            sb.Append(String.Join(vbTab, f)).Append(vbLf)
        Next
        Return Encoding.UTF8.GetBytes(sb.ToString())
    End Function

    Private Shared Function Ints(ByVal s As String) As Integer()
        Return Array.ConvertAll(s.Split(","c), Function(x) CInt(Double.Parse(x, CultureInfo.InvariantCulture)))
    End Function

    Friend Shared Function ReadMdp(ByVal data As Byte()) As Pic
        Dim ci As CultureInfo = CultureInfo.InvariantCulture
        Dim lines() As String = Encoding.UTF8.GetString(data).TrimEnd(ChrW(0)).Split(ChrW(10))
        Dim h() As String = lines(0).Trim().Split(" "c)
        Dim p As New Pic With {.Extent = New Rectangle(CInt(h(1)), CInt(h(2)), CInt(h(3)), CInt(h(4)))}
        p.OrigW = If(h.Length > 5, Single.Parse(h(5), ci), p.Extent.Width * 15.0F)
        p.OrigH = If(h.Length > 6, Single.Parse(h(6), ci), p.Extent.Height * 15.0F)
        Dim ids As New Dictionary(Of Integer, MDObj), joins As New Dictionary(Of MDObj, Integer())
        For Each line In lines.Skip(1)
            If line.Trim(ChrW(0), " "c, ChrW(13)) = "" Then Continue For
            Dim o As New MDObj()
            For Each field In line.TrimEnd(ChrW(13)).Split(ChrW(9))
                Dim k As Integer = field.IndexOf("="c)
                If k < 0 Then Continue For
                Dim key As String = field.Substring(0, k), v As String = field.Substring(k + 1)
                If key.StartsWith("g:") Then o.TagValue(Unesc(key.Substring(2))) = Unesc(v) : Continue For
                Select Case key
                    Case "t" : o.Type = CInt(v)
                    Case "id" : ids(CInt(v)) = o
                    Case "b" : Dim b() As Integer = Ints(v) : o.Bounds = Rectangle.FromLTRB(b(0), b(1), b(2), b(3))
                    Case "p" : o.Pts = New List(Of Point)(Array.ConvertAll(v.Split(";"c), Function(q) New Point(Ints(q)(0), Ints(q)(1))))
                    Case "fc" : o.FillColor = Color.FromArgb(Convert.ToInt32(v, 16))
                    Case "lc" : o.LineColor = Color.FromArgb(Convert.ToInt32(v, 16))
                    Case "tc" : o.TextColor = Color.FromArgb(Convert.ToInt32(v, 16))
                    Case "bc" : o.BackColor = Color.FromArgb(Convert.ToInt32(v, 16))
                    Case "sc" : o.ShadowColor = Color.FromArgb(Convert.ToInt32(v, 16))
                    Case "fs" : o.FillStyle = CInt(v)
                    Case "ls" : o.LineStyle = CInt(v)
                    Case "lw" : o.LineWidth = Single.Parse(v, ci)
                    Case "bs" : o.BackStyle = CInt(v)
                    Case "fn" : o.FontName = Unesc(v)
                    Case "fz" : o.FontSize = Single.Parse(v, ci)
                    Case "fb" : o.FontBold = v = "1"
                    Case "fo" : o.FontOrient = Single.Parse(v, ci)
                    Case "ts" : o.TextStyle = CInt(v)
                    Case "ha" : o.HAlign = CInt(v)
                    Case "va" : o.VAlign = CInt(v)
                    Case "hs" : o.HotSpot = CInt(v)
                    Case "vis" : o.Visible = v <> "0"
                    Case "sh" : o.Shadow = CInt(v)
                    Case "so" : o.ShadowOfsX = Ints(v)(0) : o.ShadowOfsY = Ints(v)(1)
                    Case "st" : o.Status = CInt(v)
                    Case "lk"
                        Dim a() As Integer = Ints(v)
                        o.LinkStyle = {a(0), a(1)} : o.LinkWidth = {a(2), a(3)} : o.LinkLength = {a(4), a(5)} : o.LinkFlags = {a(6), a(7)}
                    Case "tx" : o.Text = Unesc(v)
                    Case "tag" : o.Tag = Unesc(v)
                    Case "url" : o.URL = Unesc(v)
                    Case "join" : joins(o) = Ints(v)
                    Case "img" : o.Image = New Bitmap(New MemoryStream(Convert.FromBase64String(v)))
                End Select
            Next
            p.Objs.Add(o)
        Next
        For Each j In joins
            If ids.ContainsKey(j.Value(0)) AndAlso ids.ContainsKey(j.Value(1)) Then j.Key.LinkFrom = ids(j.Value(0)) : j.Key.LinkTo = ids(j.Value(1))
        Next
        Return p
    End Function
#End Region
End Class

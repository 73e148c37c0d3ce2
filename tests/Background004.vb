''' <summary>
''' Checks the Background form's options by their effect on the MetaDraw control. For alignment, the
''' test hides every object and sets an 8x8 magenta back picture at 50% zoom. It then renders the
''' control for each of the nine grid buttons, allows 1 to 64 magenta pixels and keeps their
''' smallest X and Y. Buttons in the same column (index mod 3) must share X, and those in the same
''' row (index \ 3) must share Y, so rbAlignTR (2) and rbAlignBR (8) share X but not Y. File loads
''' answer the dialog with ChooseFile, and shrinking the form to 50x50 must leave its width at
''' iInitSize and its height at 300.
''' </summary>
Public Class Background004
    Inherits FormTest

    <Fact>
    Public Sub Start_LoadsSignAndBackPicture_TimerCyclesBorderAndBackColours()
        Dim f = Open("Background.Form1"), md = MDOf(f)
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
        Assert.NotNull(md.BackPicture)
        Dim c = md.PicBorderColor.ToArgb() & md.PicBackColor.ToArgb()
        Pump(400)
        Assert.NotEqual(c, md.PicBorderColor.ToArgb() & md.PicBackColor.ToArgb())
    End Sub

    <Fact>
    Public Sub GradientAlignmentPictureOptionsAndZoomBar()
        Dim f = Open("Background.Form1"), md = MDOf(f)
        Ctl(Of RadioButton)(f, "rbGradTop").Checked = True
        Assert.Equal(GradientStyle.GradientTopBottom, md.GradientStyle)
        Ctl(Of RadioButton)(f, "rbAlignS").Checked = True
        Assert.Equal(BackPictureAlignments.mdpAlStretch, md.BackPictureAlignment)
        ' Each of the nine grid buttons places one copy of the back picture in its row and column.
        md.BackPicture = New Bitmap(8, 8) : Graphics.FromImage(md.BackPicture).Clear(Color.Magenta)
        md.Current = ObjHandle.All : md.ObjVisible = False
        Invoke(Ctl(Of ScrollBar)(f, "sbZoom"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 50))
        Dim grid = {"rbAlignTL", "rbAlignTC", "rbAlignTR", "rbAlignCL", "rbAlignCC", "rbAlignCR", "rbAlignBL", "rbAlignBC", "rbAlignBR"}
        Dim at = grid.Select(Function(n)
                                 Ctl(Of RadioButton)(f, n).Checked = True
                                 Dim b As New Bitmap(md.Width, md.Height), pts As New List(Of Point)
                                 md.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                                 For x = 0 To b.Width - 1 : For y = 0 To b.Height - 1
                                         If b.GetPixel(x, y).ToArgb() = Color.Magenta.ToArgb() Then pts.Add(New Point(x, y))
                                     Next : Next
                                 Assert.True(pts.Count > 0 AndAlso pts.Count <= 64, n & " " & pts.Count)
                                 Return New Point(pts.Min(Function(p) p.X), pts.Min(Function(p) p.Y))
                             End Function).ToArray()
        For i = 0 To 8
            For j = 0 To 8
                Assert.Equal(i Mod 3 = j Mod 3, at(i).X = at(j).X)
                Assert.Equal(i \ 3 = j \ 3, at(i).Y = at(j).Y)
            Next
        Next
        Dim cbPicture = Ctl(Of CheckBox)(f, "cbPicture"), cbFull = Ctl(Of CheckBox)(f, "cbFull")
        cbPicture.Checked = Not cbPicture.Checked
        Assert.Equal(cbPicture.Checked, (md.PictureOptions And PictureFlags.mdpPoCenter) <> 0)
        Assert.Equal(cbPicture.Checked, cbFull.Enabled)
        cbFull.Checked = Not cbFull.Checked
        Assert.Equal(cbFull.Checked, (md.PictureOptions And PictureFlags.mdpPoFullDraw) <> 0)
        Invoke(Ctl(Of ScrollBar)(f, "sbZoom"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 150))
        Assert.Equal("150%", Ctl(Of Label)(f, "lblZoom").Text)
        Assert.Equal(md.OrigWidth * 1.5, md.PicXSize, 0)
    End Sub

    <Fact>
    Public Sub LoadPictureAndBackPictureFromFiles_ClearBackPicture_MinimumSize()
        Dim f = Open("Background.Form1"), md = MDOf(f)
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), "bg004.png")
        Using b As New Bitmap(40, 30)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Dim wmf = IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF"), size = md.OrigWidth & "x" & md.OrigHeight
        Dim came = Answer("", ChooseFile(wmf))
        Click(f, "btnLoadPicture")
        Assert.True(came())
        Assert.Equal(wmf, md.Tag)
        Assert.NotEqual(size, md.OrigWidth & "x" & md.OrigHeight)
        came = Answer("", ChooseFile(png))
        Click(f, "btnLoadBP")
        Assert.True(came())
        Assert.Equal(40, md.BackPicture.Width)
        Click(f, "btnClearBP")
        Assert.Null(md.BackPicture)
        f.Width = 50 : f.Height = 50
        Assert.Equal(CLng(Get_(f, "iInitSize")), CLng(f.Width))
        Assert.Equal(300, f.Height)
    End Sub

    <Fact>
    Public Sub ClickingTheDrawingFreezesAndResumesTheColourCycle()
        Dim f = Open("Background.Form1"), md = MDOf(f), t = Ctl(Of Timer)(f, "Timer1")
        Dim was = t.Enabled
        ClickAt(md, New Point(20, 20))
        Assert.NotEqual(was, t.Enabled)
        ClickAt(md, New Point(20, 20))
        Assert.Equal(was, t.Enabled)
    End Sub
End Class

''' <summary>
''' Tests the picture viewer against a temporary folder. Folder fills it with a metafile, a PNG, a
''' text file named .jpg and a .txt. The directory list is pointed at that folder through reflection
''' on its Path property. Choosing files must load them and report their sizes, the bad file must
''' raise an error, fit and zoom must keep picture width consistent, toolbar buttons must set edit
''' modes, and the colour button must recolour lines. Modal dialogs are answered through Answer
''' before the click that opens them.
''' </summary>
Public Class Viewer019
    Inherits FormTest

    ''' <summary>A folder holding a metafile, a bitmap and a file that is no picture.</summary>
    Shared Function Folder() As String
        ' The folder is reused across runs: the copy with overwrite and Save replace earlier
        ' files.
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "viewer019")
        IO.Directory.CreateDirectory(d)
        IO.File.Copy(IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF"), IO.Path.Combine(d, "image.wmf"), True)
        ' The bitmap is 64x48 pixels, and its width is checked later as 64 * 15 twips.
        Using b As New Bitmap(64, 48)
            b.Save(IO.Path.Combine(d, "pic.png"), Imaging.ImageFormat.Png)
        End Using
        ' Text content under a .jpg name is listed as a picture but fails to load.
        IO.File.WriteAllText(IO.Path.Combine(d, "bad.jpg"), "not a picture")
        IO.File.WriteAllText(IO.Path.Combine(d, "notes.txt"), "text")
        Return d
    End Function

    Function Files(f As Form) As String()
        ' Items are converted to strings so they can be compared and searched by name.
        Return Ctl(Of ListBox)(f, "lstFile").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub DirectoryAndFileLists_FollowEachOther_ChoosingAFileLoadsItAndShowsItsSizes()
        Dim f = Open("Viewer.Viewer"), md = MDOf(f, "MetaDraw"), d = Folder()
        Dim drives = Ctl(Of ComboBox)(f, "lstDrive"), dir = Get_(f, "lstDir")
        Assert.Contains("/", drives.Items.Cast(Of String))
        ' Both lists must fit in the client area, to the right of the drawing.
        Assert.True(drives.Right <= f.ClientSize.Width AndAlso md.Right <= drives.Left, "the lists stand beside the drawing")
        ' lstDir's type is not known at compile time, so Path is set through reflection.
        Get_(f, "lstDir").GetType().GetProperty("Path").SetValue(Get_(f, "lstDir"), d)
        ' notes.txt must be absent, so only picture extensions are listed. The names are sorted
        ' because list order is not asserted.
        Assert.Equal({"bad.jpg", "image.wmf", "pic.png"}, Files(f).OrderBy(Function(s) s).ToArray())
        Dim lst = Ctl(Of ListBox)(f, "lstFile")
        lst.SelectedIndex = Array.IndexOf(Files(f), "image.wmf")
        Check()
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
        Assert.Equal("Picture Viewer [image.wmf]", f.Text)
        Assert.Contains("Width = " & md.PicWidth, Ctl(Of Label)(f, "lblInfo").Text)
        Assert.Contains("Original Size (twips):   Width = " & md.OrigWidth & "  Height = " & md.OrigHeight, Ctl(Of Label)(f, "lblInfo").Text)
        lst.SelectedIndex = Array.IndexOf(Files(f), "pic.png")
        Assert.Equal({ObjectTypes.mdImage}, Each_(md, Function(m) m.ObjType))
        ' At 96 dots per inch, one pixel is 1440 / 96 = 15 twips, so 64 pixels are 960 twips.
        Assert.Equal(64 * 15.0F, md.OrigWidth)
    End Sub

    <Fact>
    Public Sub ABadFile_RaisesTheErrorTheViewerShows()
        Dim f = Open("Viewer.Viewer"), md = MDOf(f, "MetaDraw"), d = Folder()
        ' Loading bad.jpg directly must throw with a message, and selecting it must show an error
        ' box, which is answered with OK.
        Dim ex = Assert.ThrowsAny(Of Exception)(Sub() md.LoadPicture(IO.Path.Combine(d, "bad.jpg"), CType(0, PictureSource), CType(0, PictureType)))
        Assert.NotEqual("", ex.Message)
        Dim came = Answer("", Sub(m) m.DialogResult = DialogResult.OK)
        Get_(f, "lstDir").GetType().GetProperty("Path").SetValue(Get_(f, "lstDir"), d)
        Ctl(Of ListBox)(f, "lstFile").SelectedIndex = Array.IndexOf(Files(f), "bad.jpg")
        Assert.True(came(), "the error is shown")
    End Sub

    <Fact>
    Public Sub FitToWindowThenZoomFromTheFittedRatio_ToolbarEditModes_ColorRecoloursSelectionAndTop()
        Dim f = Open("Viewer.Viewer"), md = MDOf(f, "MetaDraw"), d = Folder()
        Get_(f, "lstDir").GetType().GetProperty("Path").SetValue(Get_(f, "lstDir"), d)
        Dim fit = Ctl(Of CheckBox)(f, "chkFitToWindow"), zoom = Ctl(Of NumericUpDown)(f, "nupdZoom")
        fit.Checked = True
        ' Loading the PNG and then the metafile leaves the metafile loaded, with fit on.
        For Each name In {"pic.png", "image.wmf"}
            Ctl(Of ListBox)(f, "lstFile").SelectedIndex = Array.IndexOf(Files(f), name)
        Next
        fit.Checked = False
        ' Unticking fit sets zoom to the fitted ratio, capped at 10. For example, ClientWidth 600
        ' over OrigWidth 12000 gives 0.05, checked to 3 decimal places.
        Assert.Equal(Math.Min(10, md.ClientWidth / md.OrigWidth), CDbl(zoom.Value), 3)
        ' PicXSize must follow the zoom: 12000 * 0.05 = 600, compared at whole-unit precision.
        Assert.Equal(md.OrigWidth * CSng(zoom.Value), md.PicXSize, 0)
        ' One step down must still give OrigWidth times the new zoom.
        zoom.DownButton()
        Assert.Equal(md.OrigWidth * CSng(zoom.Value), md.PicXSize, 0)
        fit.Checked = True
        Assert.Equal(BTIS.MetaDraw.AutoScaleMode.ASM_FIT_WIDTH_HEIGHT, md.AutoScale)
        Assert.False(zoom.Enabled)
        Dim bar = Ctl(Of ToolBar)(f, "ToolBar1")
        For Each b As ToolBarButton In bar.Buttons
            ' Only buttons with a numeric Tag set an edit mode, and the mode must equal that
            ' number.
            If IsNumeric(b.Tag) Then
                Invoke(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(b))
                Assert.Equal(CInt(b.Tag), CInt(md.EditMode))
            End If
        Next
        ' Everything is deselected first, so that only the first object is selected before red is
        ' chosen.
        md.Current = ObjHandle.All : md.ObjSelected = False
        md.ObjMove(ObjMove.MoveFirst) : md.ObjSelected = True
        Ctl(Of ColorDialog)(f, "ColorDialog1").Color = Color.Red
        Dim came = Answer("", Sub(m) m.DialogResult = DialogResult.OK)
        Click(f, "btnColor")
        Assert.True(came())
        Dim lines = Each_(md, Function(m) m.LineColor.ToArgb())
        ' The first object is the selected one, and the last object must also be red.
        Assert.Equal(Color.Red.ToArgb(), lines.First())
        Assert.Equal(Color.Red.ToArgb(), lines.Last())
        ' The expected colour is red with each RGB channel inverted: 255-255, 255-0, 255-0.
        Assert.Equal(Color.FromArgb(255, 0, 255, 255), Ctl(Of Button)(f, "btnColor").ForeColor)
        md.Current = ObjHandle.All : md.ObjSelected = False
        md.ObjMove(ObjMove.MoveFirst) : md.ObjMove(ObjMove.MoveNext) : md.ObjSelected = True
        md.LineColor = Color.Green
        lines = Each_(md, Function(m) m.LineColor.ToArgb())
        ' With the second object made green and its colours recorded, cancelling the dialog must
        ' leave every line colour unchanged.
        came = Answer("", Sub(m) m.DialogResult = DialogResult.Cancel)
        Click(f, "btnColor")
        Assert.True(came())
        Assert.Equal(lines, Each_(md, Function(m) m.LineColor.ToArgb()))
    End Sub
End Class

''' <summary>
''' Drops data on the drag-drop form's MetaDraw control by calling its drag handlers directly, then
''' checks what was placed and where. DropData turns a client point into a drop: first OnDragEnter,
''' which must choose an effect, then OnDragDrop with that effect. Centre gives the point that each
''' dropped object's bounds are measured from. The tests drop the PictureBox, two image files and
''' the button, and also load a file through the form's button.
''' </summary>
Public Class MDDragDrop015
    Inherits FormTest

    Shared Sub DropData(c As Control, p As Point, data As DataObject)
        ' DragEventArgs carries screen coordinates. Without this conversion, the drop would land
        ' offset by the control's position on screen.
        Dim s = c.PointToScreen(p)
        Dim e As New DragEventArgs(data, 0, s.X, s.Y, DragDropEffects.All, DragDropEffects.None)
        Invoke(c, "OnDragEnter", e)
        ' An effect of None means the enter step accepted nothing. The drop below reuses whichever
        ' effect enter chose.
        Assert.NotEqual(DragDropEffects.None, e.Effect)
        Invoke(c, "OnDragDrop", New DragEventArgs(data, 0, s.X, s.Y, DragDropEffects.All, e.Effect))
    End Sub

    Shared Function Centre(r As Rectangle) As Point
        ' Integer halves are used, so Left 10, Width 5, Top 20 and Height 7 give (12, 23).
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    <Fact>
    Public Sub DraggingThePictureBoxImage_DropsItAtTheMouse_AndADroppedFileLoadsThere()
        Dim f = Open("MD_DragDrop.frmDragDrop"), md = MDOf(f, "MetaDraw1")
        Dim p = New Point(md.ClientSize.Width \ 2, md.ClientSize.Height \ 3)
        DropData(md, p, New DataObject(Ctl(Of PictureBox)(f, "PictureBox1")))
        Assert.Equal(ObjectTypes.mdImage, md.ObjType)
        ' The tolerance is two client pixels expressed in PicWidth units, plus 2. For example,
        ' PicWidth 1000 over a 500-pixel client gives 2*1000\500+2 = 6.
        Near(New Rectangle(md.ClientToLogic(p), Size.Empty), New Rectangle(Centre(md.ObjGetBounds(0)), Size.Empty), 2 * md.PicWidth \ md.ClientSize.Width + 2)
        Dim n = md.ObjCount(ObjHandle.All)
        Dim q = New Point(md.ClientSize.Width \ 3, md.ClientSize.Height \ 2)
        DropData(md, q, New DataObject(DataFormats.FileDrop, {IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF")}))
        Assert.True(md.ObjCount(ObjHandle.All) > n)
        md.Current = ObjHandle.MDSelected
        ' If the drop leaves nothing selected, the last object is taken as the dropped one.
        If md.ObjCount(ObjHandle.MDSelected) = 0 Then md.ObjMove(ObjMove.MDLast)
        Near(New Rectangle(md.ClientToLogic(q), Size.Empty), New Rectangle(Centre(md.ObjGetBounds(0)), Size.Empty), 2 * md.PicWidth \ md.ClientSize.Width + 2)
        ' A dropped 64x64 picture keeps its own size and shape where it lands.
        q = New Point(md.ClientSize.Width * 2 \ 3, md.ClientSize.Height * 2 \ 3)
        DropData(md, q, New DataObject(DataFormats.FileDrop, {IO.Path.Combine(Root(), "004_Background", "src", "BEANY.PNG")}))
        md.Current = ObjHandle.MDSelected
        ' q is the picture's centre, so its bounds should span q-32 to q+32 on both axes, within 3
        ' device units.
        Near(New Rectangle(q.X - 32, q.Y - 32, 64, 64), md.ObjGetBounds(CoordType.sdDevice), 3)
    End Sub

    <Fact>
    Public Sub DraggingTheButton_DropsAButtonObjectWithItsTextColoursAndFont()
        Dim f = Open("MD_DragDrop.frmDragDrop"), md = MDOf(f, "MetaDraw1"), btn = Ctl(Of Button)(f, "btnLoad")
        f.Activate() : Pump(100)
        DropData(md, New Point(md.ClientSize.Width \ 2, md.ClientSize.Height \ 2), New DataObject(btn))
        Assert.Equal(ObjectTypes.sdCommandButton, md.ObjType)
        Assert.Equal(btn.Text, md.Text)
        Assert.Equal(btn.ForeColor.ToArgb(), md.TextColor.ToArgb())
        Assert.Equal(btn.BackColor.ToArgb(), md.FillColor.ToArgb())
        ' Name and size are joined so that one assertion checks both, e.g. "Arial" and 9 become
        ' "Arial9".
        Assert.Equal(btn.Font.Name & btn.Font.Size, md.FontName & md.FontSize)
    End Sub

    <Fact>
    Public Sub LoadPicture_FromAFile()
        Dim f = Open("MD_DragDrop.frmDragDrop"), md = MDOf(f, "MetaDraw1")
        Dim wmf = IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF")
        Dim came = Answer("", ChooseFile(wmf))
        Click(f, "btnLoad")
        Assert.True(came())
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
        Assert.Equal(wmf, md.Tag)
    End Sub
End Class

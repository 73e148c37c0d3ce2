Partial Class DestForm
    Private Sub cmdPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Formats are combined with Or as on the copy side, but there is no palette box, so only
        ' five format bits can be asked for here.
        Dim f As BTIS.MetaDraw.ClipFormats = 0
        If chkMetaDraw.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.MetaDraw
        If chkBMP.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Bitmap
        If chkDIB.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Dib
        If chkWMF.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Metafile
        If chkEWMF.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.EnhMetafile
        Dim r As Short = MDraw1.PasteFromClipboard(f, chkInsert.Checked)
        ' A result of 0 is reported as nothing pasted; any other value is described through
        ' ParseFormat.
        lblInfo.Text = If(r = 0, "Nothing pasted", "Pasted: " & ParseFormat(r))
        With MDraw1
            lblPicLeft.Text = .PicLeft
            lblPicTop.Text = .PicTop
            ' The width and height labels show the right and bottom edges, not the sizes: PicLeft
            ' 100 with PicWidth 400 shows 500.
            lblPicWidth.Text = .PicLeft + .PicWidth
            lblPicHeight.Text = .PicTop + .PicHeight
            ' Current is set before the Obj bounds are read, so they describe the selection after
            ' an insert paste and all objects otherwise.
            .Current = If(chkInsert.Checked, BTIS.MetaDraw.ObjHandle.MDSelected, BTIS.MetaDraw.ObjHandle.All)
            lblObjLeft.Text = .ObjLeft
            lblObjTop.Text = .ObjTop
            lblObjRight.Text = .ObjRight
            lblObjBottom.Text = .ObjBottom
        End With
    End Sub
End Class

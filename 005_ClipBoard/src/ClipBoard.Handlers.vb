Partial Class ClipBoard
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each checked box ORs its format bit into f, so one call can put several formats on the
        ' clipboard; with no box checked, f stays 0.
        Dim f As BTIS.MetaDraw.ClipFormats = 0
        If chkMetaDraw.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.MetaDraw
        If chkBMP.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Bitmap
        If chkDIB.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Dib
        If chkMDPalette.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Palette
        If chkWMF.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.Metafile
        If chkEWMF.Checked Then f = f Or BTIS.MetaDraw.ClipFormats.EnhMetafile
        ' The two checkbox states are passed straight through as the second and third arguments,
        ' and the Short result is turned into text by ParseFormat for the button's tooltip.
        Dim r As Short = MDraw1.CopyToClipboard(f, chkSelObj.Checked, chkClrBeforeCopy.Checked)
        ToolTip1.SetToolTip(cmdCopy, "Clipboard: " & ParseFormat(r))
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub chkAutoScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoScale.CheckedChanged
        ' CheckState converts to Boolean here: Unchecked (0) selects None, while Checked (1) and
        ' Indeterminate (2) both select Both.
        If chkAutoScale.CheckState Then
            MDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.Both
        Else
            MDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.None
        End If
    End Sub
End Class

Imports BTIS.MetaDraw
Partial Class frmLinkDemo
    Private Sub btnLnkStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SelectOnlyLinks()
        ' A random style, 0 to 7 as cbStyle lists them, for each end of the selected links.
        MDraw.LinkStyle(mdStart) = CType(Int(Rnd() * 8!), LinkStyle)
        MDraw.LinkStyle(mdEnd) = CType(Int(Rnd() * 8!), LinkStyle)
        UpdateComboBoxes()
    End Sub
End Class

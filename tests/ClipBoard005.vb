''' <summary>
''' Works the ClipBoard source form together with the DestForm it opens, which Dest finds as the
''' single open form of that type name. Formats checks exactly the named format boxes and clears the
''' others, skipping any box the given form lacks, so each copy or paste uses only the formats a
''' test names. A copy with chkClrBeforeCopy set leaves only its own formats, and one without it
''' adds to them, which the cmdCopy tooltip shows as METADRAW and then METADRAW,BMP. By the asserts,
''' lblPicWidth and lblPicHeight show the right and bottom edges. Each AutoScale box is set before
''' it is cleared, so the clearing is a real change whatever its starting state.
''' </summary>
Public Class ClipBoard005
    Inherits FormTest

    Function Dest() As Form
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().Name = "DestForm")
    End Function

    Sub Formats(f As Form, ParamArray names As String())
        For Each c In {"chkMetaDraw", "chkBMP", "chkDIB", "chkMDPalette", "chkWMF", "chkEWMF"}
            If f.GetType().GetProperty(c, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing Then Ctl(Of CheckBox)(f, c).Checked = names.Contains(c)
        Next
    End Sub

    Function Text(f As Form, ParamArray labels As String()) As String
        Return String.Join(" ", labels.Select(Function(l) Ctl(Of Label)(f, l).Text))
    End Function

    <Fact>
    Public Sub Start_OpensSourceAndDestination_DragObjectsInTheSource_Clear_Exit()
        Dim src = Open("ClipBoard.ClipBoard"), md = MDOf(src, "MDraw1")
        Assert.True(Dest().Visible)
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
        md.ObjMove(ObjMove.MDLast)
        Dim r = md.ObjGetBounds(0)
        DragL(md, r.Left + r.Width \ 2, r.Top + r.Height \ 2, r.Left + r.Width \ 2 + 40, r.Top + r.Height \ 2 + 30)
        md.ObjMove(ObjMove.MDLast)
        Near(New Rectangle(r.X + 40, r.Y + 30, r.Width, r.Height), md.ObjGetBounds(0), 8)
        Click(src, "cmdClear")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
        Click(src, "cmdExit")
        Assert.False(src.Visible)
    End Sub

    <Fact>
    Public Sub CopyWithTheChosenFormats_PasteReplacingAndInserting_LabelsShowTheBounds()
        Dim src = Open("ClipBoard.ClipBoard"), md = MDOf(src, "MDraw1"), dst = Dest(), md2 = MDOf(dst, "MDraw1")
        Dim n = md.ObjCount(ObjHandle.All)
        Formats(src, "chkMetaDraw")
        Ctl(Of CheckBox)(src, "chkSelObj").Checked = False
        Ctl(Of CheckBox)(src, "chkClrBeforeCopy").Checked = True
        Click(src, "cmdCopy")
        Assert.Equal("Clipboard: METADRAW", Ctl(Of ToolTip)(src, "ToolTip1").GetToolTip(Ctl(Of Button)(src, "cmdCopy")))
        Ctl(Of CheckBox)(src, "chkClrBeforeCopy").Checked = False
        Formats(src, "chkBMP")
        Click(src, "cmdCopy")
        Assert.Equal("Clipboard: METADRAW,BMP", Ctl(Of ToolTip)(src, "ToolTip1").GetToolTip(Ctl(Of Button)(src, "cmdCopy")))
        Formats(dst, "chkMetaDraw")
        Ctl(Of CheckBox)(dst, "chkInsert").Checked = False
        Click(dst, "cmdPaste")
        Assert.Equal("Pasted: METADRAW", Text(dst, "lblInfo"))
        Assert.Equal(n, md2.ObjCount(ObjHandle.All))
        md2.Current = ObjHandle.All
        Assert.Equal(md2.ObjLeft & " " & md2.ObjTop & " " & md2.ObjRight & " " & md2.ObjBottom, Text(dst, "lblObjLeft", "lblObjTop", "lblObjRight", "lblObjBottom"))
        Assert.Equal(md2.PicLeft & " " & md2.PicTop & " " & (md2.PicLeft + md2.PicWidth) & " " & (md2.PicTop + md2.PicHeight), Text(dst, "lblPicLeft", "lblPicTop", "lblPicWidth", "lblPicHeight"))
        Ctl(Of CheckBox)(dst, "chkInsert").Checked = True
        Click(dst, "cmdPaste")
        Assert.Equal(2 * n, md2.ObjCount(ObjHandle.All))
        Assert.Equal(n, md2.ObjCount(ObjHandle.MDSelected))
        Formats(dst, "chkBMP")
        Ctl(Of CheckBox)(dst, "chkInsert").Checked = False
        Click(dst, "cmdPaste")
        Assert.Equal("Pasted: BMP", Text(dst, "lblInfo"))
        Assert.Equal({ObjectTypes.mdImage}, Each_(md2, Function(m) m.ObjType))
    End Sub

    <Fact>
    Public Sub Load_ShowsTheChosenFile()
        Dim src = Open("ClipBoard.ClipBoard"), md = MDOf(src, "MDraw1")
        Dim wmf = IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF"), size = md.OrigWidth & "x" & md.OrigHeight
        Dim came = Answer("", ChooseFile(wmf))
        Click(src, "cmdLoad")
        Assert.True(came())
        Assert.NotEqual(size, md.OrigWidth & "x" & md.OrigHeight)
    End Sub

    <Fact>
    Public Sub CopyOnlySelected_AndAutoFitOnBothForms()
        Dim src = Open("ClipBoard.ClipBoard"), md = MDOf(src, "MDraw1"), dst = Dest(), md2 = MDOf(dst, "MDraw1")
        md.Current = ObjHandle.All : md.ObjSelected = False
        md.ObjMove(ObjMove.MDLast) : md.ObjSelected = True
        Formats(src, "chkMetaDraw")
        Ctl(Of CheckBox)(src, "chkSelObj").Checked = True
        Click(src, "cmdCopy")
        Formats(dst, "chkMetaDraw")
        Click(dst, "cmdPaste")
        Assert.Equal(1, md2.ObjCount(ObjHandle.All))
        For Each pair In {Tuple.Create(src, md), Tuple.Create(dst, md2)}
            Dim chk = Ctl(Of CheckBox)(pair.Item1, "chkAutoScale")
            chk.Checked = True : chk.Checked = False
            Assert.Equal(BTIS.MetaDraw.AutoScaleMode.None, pair.Item2.AutoScale)
            chk.Checked = True
            Assert.Equal(BTIS.MetaDraw.AutoScaleMode.Both, pair.Item2.AutoScale)
        Next
    End Sub
End Class

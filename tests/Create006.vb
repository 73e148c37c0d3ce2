''' <summary>
''' Tests the Create form, whose type combo offers 19 object types. Adding each type must raise the
''' count by one, give the type held in the item's ObjTypeIndex and update the total label. With
''' nothing selected, btnChange and btnBounds act on the last object, but once the first object is
''' selected, btnBounds changes that one instead. The last check searches seeds 1 to 100000 for one
''' whose first four Rnd values give edge pairs closer than a fifteenth of the picture and beyond an
''' eighth from its left and top. It replays that seed with Rnd(-1) and Randomize and expects a box
''' at least about that fifteenth wide and high.
''' </summary>
Public Class Create006
    Inherits FormTest

    <Fact>
    Public Sub Start_FillsTheTypeComboAndLoadsImageWmf()
        Dim f = Open("Create.Form1")
        Assert.Equal(19, Ctl(Of ComboBox)(f, "cmbObjType").Items.Count)
        Assert.True(MDOf(f, "MetaDraw1").ObjCount(ObjHandle.All) > 0)
    End Sub

    <Fact>
    Public Sub AddNewObject_OfEveryOfferedType_TotalLabelFollows_ClearEmpties()
        Dim f = Open("Create.Form1"), md = MDOf(f, "MetaDraw1"), cb = Ctl(Of ComboBox)(f, "cmbObjType")
        Dim lbl = Ctl(Of Label)(f, "lblInfo")
        For i = 0 To cb.Items.Count - 1
            cb.SelectedIndex = i
            Dim n = md.ObjCount(ObjHandle.All)
            Click(f, "btnAdd")
            Assert.Equal(n + 1, md.ObjCount(ObjHandle.All))
            Assert.Equal(CInt(Get_(cb.SelectedItem, "ObjTypeIndex")), CInt(md.ObjType))
            Assert.Equal("Total Objects: " & (n + 1), lbl.Text)
        Next
        Click(f, "btnClear")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
        Assert.Equal("Total Objects: 0", lbl.Text)
    End Sub

    <Fact>
    Public Sub ChangeAttributesAndBounds_ActOnTheLastObjectWhenNoneIsSelected()
        Dim f = Open("Create.Form1"), md = MDOf(f, "MetaDraw1")
        Click(f, "btnAdd")
        md.ObjMove(ObjMove.MDLast)
        Dim r = md.ObjGetBounds(0), lc = md.LineColor, fc = md.FillColor
        Click(f, "btnChange")
        Click(f, "btnBounds")
        md.ObjMove(ObjMove.MDLast)
        Assert.NotEqual(r, md.ObjGetBounds(0))
        Assert.NotEqual(lc.ToArgb() & fc.ToArgb(), md.LineColor.ToArgb() & md.FillColor.ToArgb())
        md.ObjMove(ObjMove.MoveFirst)
        Dim first = md.ObjGetBounds(0)
        md.ObjSelected = True
        Click(f, "btnBounds")
        md.ObjMove(ObjMove.MoveFirst)
        Assert.NotEqual(first, md.ObjGetBounds(0))
        ' Random edges closer than the minimum span and away from the top left still give a box
        ' of that span.
        Dim w = md.PicWidth, h = md.PicHeight
        Dim seed = Enumerable.Range(1, 100000).First(Function(n)
                                                         Rnd(-1) : Randomize(n)
                                                         Dim v = {Int(Rnd() * w), Int(Rnd() * w), Int(Rnd() * h), Int(Rnd() * h)}
                                                         Return Math.Abs(v(1) - v(0)) < w / 15 AndAlso Math.Min(v(0), v(1)) > w / 8 AndAlso Math.Abs(v(3) - v(2)) < h / 15 AndAlso Math.Min(v(2), v(3)) > h / 8
                                                     End Function)
        Rnd(-1) : Randomize(seed)
        Click(f, "btnBounds")
        md.ObjMove(ObjMove.MoveFirst)
        Dim small = md.ObjGetBounds(0)
        Assert.True(small.Width >= w / 15 - 1 AndAlso small.Height >= h / 15 - 1, small.ToString())
    End Sub
End Class

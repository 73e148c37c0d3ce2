''' <summary>
''' Tests the Links demo form, whose picture holds elements joined by link objects, through drags,
''' clicks and its buttons. LinkBounds and LinkState read every link bottom first, so results taken
''' before and after an action line up index by index. LinkState packs colours, widths, styles,
''' lengths and bounds into one string, so any change shows up as inequality. Tests that click or
''' drag set the select edit mode first.
''' </summary>
Public Class Links013
    Inherits FormTest

    Function LinkBounds(md As MetaDraw) As Rectangle()
        ' Non-link objects map to Rectangle.Empty and are dropped.
        Return Each_(md, Function(m) If(m.ObjType = ObjectTypes.mdLink, m.ObjGetBounds(0), Rectangle.Empty)).Where(Function(r) Not r.IsEmpty).ToArray()
    End Function

    Function LinkState(md As MetaDraw) As String
        ' Non-link objects add empty entries that never change, so only changes to links alter the
        ' string.
        Return String.Join(";", Each_(md, Function(m) If(m.ObjType = ObjectTypes.mdLink, m.LineColor.ToArgb() & "," & m.FillColor.ToArgb() & "," & m.LineWidth & "," & CInt(m.LineStyle) & "," & m.LinkStyle(0) & "," & m.LinkStyle(1) & "," & m.LinkWidth(0) & "," & m.LinkWidth(1) & "," & m.LinkLength(0) & "," & m.LinkLength(1) & "," & m.ObjGetBounds(0).ToString(), "")))
    End Function

    <Fact>
    Public Sub DraggingAnElement_KeepsItsLinksAttached()
        Dim f = Open("Links.frmLinkDemo"), md = MDOf(f)
        Assert.True(md.ObjCount(ObjHandle.All) > 10)
        Dim links = LinkBounds(md)
        Assert.NotEmpty(links)
        md.EditMode = EditMode.mdSelect
        ' Collects all four corners of each link's bounds, because a link's ends lie on opposite
        ' corners of its box whichever way it runs.
        Dim ends = links.SelectMany(Function(l) {l.Location, New Point(l.Right, l.Bottom), New Point(l.Left, l.Bottom), New Point(l.Right, l.Top)}).ToArray()
        ' Takes the first non-link element that has a link corner within 3 units of its bounds,
        ' that is, an element with a link attached.
        Dim el = Each_(md, Function(m) If(m.ObjType <> ObjectTypes.mdLink, m.ObjGetBounds(0), Rectangle.Empty)).First(Function(r) Not r.IsEmpty AndAlso ends.Any(Function(p) Rectangle.Inflate(r, 3, 3).Contains(p)))
        ' A point a quarter of the way into the element, which lies inside it for any positive
        ' size.
        Dim c = New Point(el.Left + el.Width \ 4, el.Top + el.Height \ 4)
        DragL(md, c.X, c.Y, c.X + 60, c.Y + 40)
        Assert.Equal(1, md.ObjCount(ObjHandle.MDSelected))
        md.ObjMove(ObjMove.FirstSelected)
        Near(New Rectangle(el.X + 60, el.Y + 40, el.Width, el.Height), md.ObjGetBounds(0), 6)
        Dim moved = LinkBounds(md)
        ' At least one link must have changed, and the moved element must still touch a link
        ' corner within 3 units.
        Assert.Contains(True, Enumerable.Range(0, links.Length).Select(Function(i) links(i) <> moved(i)))
        Dim ends2 = moved.SelectMany(Function(l) {l.Location, New Point(l.Right, l.Bottom), New Point(l.Left, l.Bottom), New Point(l.Right, l.Top)})
        Dim el2 = md.ObjGetBounds(0)
        Assert.Contains(True, ends2.Select(Function(p) Rectangle.Inflate(el2, 3, 3).Contains(p)))
    End Sub

    <Fact>
    Public Sub SelectingALink_FillsTheCombos_AndTheCombosApplyToIt()
        Dim f = Open("Links.frmLinkDemo"), md = MDOf(f)
        md.EditMode = EditMode.mdSelect
        Dim l = LinkBounds(md)(0)
        ' Clicking the middle of the first link's bounds selects that link.
        ClickAt(md, ClientOf(md, l.Left + l.Width \ 2, l.Top + l.Height \ 2))
        Assert.Equal(ObjectTypes.mdLink, md.ObjType)
        Dim cbStyle = Ctl(Of ComboBox)(f, "cbStyle")
        Assert.True(cbStyle.Enabled)
        Assert.Equal(CInt(md.LinkStyle(0)), cbStyle.SelectedIndex)
        Assert.Equal(CStr(md.LinkWidth(0)), Ctl(Of ComboBox)(f, "cbWidth").Text)
        ' Moves to the next style index and wraps to 0 after the last one.
        cbStyle.SelectedIndex = (cbStyle.SelectedIndex + 1) Mod cbStyle.Items.Count
        Dim cbColor = Ctl(Of ComboBox)(f, "cbColor")
        ' Uses the position of Red among the KnownColor names, which relies on cbColor listing
        ' colours in that order.
        cbColor.SelectedIndex = Array.IndexOf([Enum].GetNames(GetType(KnownColor)), "Red")
        md.ObjMove(ObjMove.FirstSelected)
        Assert.Equal(cbStyle.SelectedIndex, CInt(md.LinkStyle(0)))
        Assert.Equal(Color.Red.ToArgb(), md.LineColor.ToArgb())
    End Sub

    <Fact>
    Public Sub SelectingALink_KeepsItsColour_AlsoOneFromChangeColors()
        Dim f = Open("Links.frmLinkDemo"), md = MDOf(f), cbColor = Ctl(Of ComboBox)(f, "cbColor")
        md.EditMode = EditMode.mdSelect
        ' The second pass first recolours the links with btnLnkColor.
        For Each recolour In {False, True}
            If recolour Then Click(f, "btnLnkColor")
            Dim l = LinkBounds(md)(0)
            md.ObjMove(ObjMove.MoveFirst)
            Do Until md.ObjType = ObjectTypes.mdLink
                md.ObjMove(ObjMove.MoveNext)
            Loop
            Dim colour = md.LineColor.ToArgb()
            ' Sets a gold fill on the link before deselecting and reselecting it; the reselect
            ' must keep both its line colour and its fill.
            md.FillColor = Color.Gold
            ' A point near the client's top-left corner is taken as empty space, so this click
            ' deselects.
            ClickAt(md, New Point(3, 3))
            ClickAt(md, ClientOf(md, l.Left + l.Width \ 2, l.Top + l.Height \ 2))
            Assert.Equal(colour, md.LineColor.ToArgb())
            Assert.Equal(Color.Gold.ToArgb(), md.FillColor.ToArgb())
            ' cbColor must show the link's colour by name.
            Assert.Equal(colour, Color.FromName(CStr(cbColor.SelectedItem)).ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub ChangeColorsStyleWidthAndMove_ChangeTheSelectedLinks()
        Dim f = Open("Links.frmLinkDemo"), md = MDOf(f)
        For Each b In {"btnLnkColor", "btnLnkStyle", "btnWidth"}
            Dim before = LinkState(md)
            ' Five clicks make a change likely even if a single click happens to leave every value
            ' as it was.
            For i = 1 To 5
                Click(f, b)
            Next
            Assert.True(before <> LinkState(md), b & " changed nothing")
            ' After each button, the first selected object must still be a link.
            md.ObjMove(ObjMove.FirstSelected)
            Assert.Equal(ObjectTypes.mdLink, md.ObjType)
        Next
        md.Current = ObjHandle.All
        md.ObjSelected = False
        Dim all = String.Join(";", Each_(md, Function(m) m.ObjGetBounds(0).ToString()))
        ' Two presses of btnMove; a change in any object's bounds passes.
        Click(f, "btnMove") : Click(f, "btnMove")
        Assert.NotEqual(all, String.Join(";", Each_(md, Function(m) m.ObjGetBounds(0).ToString())))
    End Sub

    <Fact>
    Public Sub Animation_StartsRunsRandomActionsAndStops_Quit()
        Dim f = Open("Links.frmLinkDemo"), md = MDOf(f), t = Ctl(Of Timer)(f, "Timer1")
        Dim before = LinkState(md) & String.Join(";", Each_(md, Function(m) m.ObjGetBounds(0).ToString()))
        Click(f, "btnAnim")
        Assert.True(t.Enabled)
        ' Pumps for at least 1.5 s or twelve timer ticks, whichever is longer; Check then fails
        ' the test on any error a timer handler raised.
        Pump(Math.Max(1500, t.Interval * 12))
        Check()
        Click(f, "btnAnim")
        Assert.False(t.Enabled)
        ' Some link state or object bounds must differ after the run.
        Assert.NotEqual(before, LinkState(md) & String.Join(";", Each_(md, Function(m) m.ObjGetBounds(0).ToString())))
        Click(f, "Command3")
        Assert.False(f.Visible)
    End Sub
End Class

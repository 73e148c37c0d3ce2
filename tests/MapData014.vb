''' <summary>
''' Exercises the map form through its MetaDraw control. A state is any object with a non-empty
''' StateName tag. The tests hover over, click and double-click a state's centre, toggle the density
''' checkbox, and read back tags, labels, fill styles and the blink timer. States, shades and ranks
''' all walk every object through Each_ and keep only tagged objects, so unlabelled shapes never
''' affect the results.
''' </summary>
Public Class MapData014
    Inherits FormTest

    Function States(md As MetaDraw) As Rectangle()
        ' Untagged objects map to Rectangle.Empty, which the Where removes, leaving only state
        ' bounds.
        Return Each_(md, Function(m) If(m.ObjTags("StateName") <> "", m.ObjGetBounds(0), Rectangle.Empty)).Where(Function(r) Not r.IsEmpty).ToArray()
    End Function

    Function Label(f As Form, name As String) As String
        Return Ctl(Of Label)(f, name).Text
    End Function

    <Fact>
    Public Sub HoverShowsAStatesNameAndPopulation_ClickSelectsItAndItBlinks()
        Dim f = Open("MapData.frmMapData"), md = MDOf(f, "MetaDraw1")
        ' The probe point is the centre of the first state's bounds, and ClientOf turns it into
        ' client coordinates for the mouse calls.
        Dim r = States(md)(0), p = ClientOf(md, r.Left + r.Width \ 2, r.Top + r.Height \ 2)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Dim hit = md.Current
        Assert.True(hit > 10)
        ' After the hover, the current object is the state under the mouse, so its tags are
        ' compared with the labels.
        Assert.Equal(md.ObjTags("StateName"), Label(f, "lblState"))
        Assert.Equal(md.ObjTags("Population"), Label(f, "lblPopulation"))
        Mouse(md, "Down", p.X, p.Y) : Mouse(md, "Up", p.X, p.Y)
        Assert.True(Ctl(Of Timer)(f, "Timer1").Enabled)
        ' Across six 150 ms pumps, the state must be seen both shown and hidden, so the set ends
        ' with two values. Current is reset on every pass before ObjVisible is read.
        Dim seen As New HashSet(Of Boolean)
        For i = 1 To 6
            Pump(150)
            md.Current = hit
            seen.Add(md.ObjVisible)
        Next
        Assert.Equal(2, seen.Count)
        ' Moving to and clicking the client corner, off the state, must stop the timer and leave
        ' the state visible.
        Mouse(md, "Move", 0, 0, MouseButtons.None)
        Mouse(md, "Down", 0, 0) : Mouse(md, "Up", 0, 0)
        Assert.False(Ctl(Of Timer)(f, "Timer1").Enabled)
        md.Current = hit
        Assert.True(md.ObjVisible)
    End Sub

    <Fact>
    Public Sub DoubleClickOpensStateData_TheValuesEnteredAreWrittenToTheTags()
        Dim f = Open("MapData.frmMapData"), md = MDOf(f, "MetaDraw1")
        Dim r = States(md)(0), p = ClientOf(md, r.Left + r.Width \ 2, r.Top + r.Height \ 2)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Mouse(md, "Down", p.X, p.Y) : Mouse(md, "Up", p.X, p.Y)
        Dim hit = md.Current
        Dim shown = ""
        ' The handler records the text the dialog opened with, types new values and presses OK.
        ' came() then confirms that the dialog appeared.
        Dim came = Answer("frmStateData", Sub(d)
                                               shown = Ctl(Of TextBox)(d, "txtState").Text
                                               Ctl(Of TextBox)(d, "txtState").Text = "Newstate"
                                               Ctl(Of TextBox)(d, "txtPopulation").Text = "12345"
                                               Click(d, "btnOK")
                                           End Sub)
        ' The earlier click has already made the state current, so this double-click edits that
        ' state's tags.
        Invoke(md, "OnDoubleClick", EventArgs.Empty)
        Assert.True(came())
        md.Current = hit
        Assert.Equal("Newstate", md.ObjTags("StateName"))
        Assert.Equal("12345", md.ObjTags("Population"))
        Assert.NotEqual("", shown)
    End Sub

    <Fact>
    Public Sub DensityCheckbox_TickedAtStartWithTheStatesShaded_ShadesStatesByPopulation()
        Dim f = Open("MapData.frmMapData"), md = MDOf(f, "MetaDraw1"), chk = Ctl(Of CheckBox)(f, "chkShow")
        ' Each state becomes a "FillStyle/ARGB" string, so comparisons require both the style and
        ' the colour to match.
        Dim shades = Function() Each_(md, Function(m) If(m.ObjTags("StateName") <> "", m.FillStyle & "/" & m.BackColor.ToArgb(), Nothing)).Where(Function(s) s IsNot Nothing).ToArray()
        Dim atStart = shades()
        Assert.True(chk.Checked)
        chk.Checked = False
        chk.Checked = True
        ' Unticking and reticking must reproduce the starting shading exactly.
        Assert.Equal(atStart, shades())
        Assert.True(atStart.Distinct().Count() >= 3, String.Join(",", atStart))
        ' Fill styles are ordered from empty to solid, so a style's index serves as its density
        ' rank.
        Dim dense = {FillStyle.fsStcTransparent, FillStyle.fsStcVerticalLine, FillStyle.fsStcDiagonalCross, FillStyle.fsStc25Percent, FillStyle.fsStc50Percent, FillStyle.fsStc75Percent, FillStyle.FSSolid}
        ' States are sorted by population and their ranks listed in that order. For example,
        ' populations 5, 10 and 20 with ranks 1, 3 and 2 give [1,3,2], which fails the sorted
        ' comparison below; equal or rising ranks pass.
        Dim ranks = Each_(md, Function(m) If(m.ObjTags("StateName") <> "", Tuple.Create(CSng(m.ObjTags("Population")), Array.IndexOf(dense, m.FillStyle)), Nothing)).Where(Function(t) t IsNot Nothing).OrderBy(Function(t) t.Item1).Select(Function(t) t.Item2).ToArray()
        Assert.Equal(ranks.OrderBy(Function(r) r), ranks)
        chk.Checked = False
        ' Non-state objects also yield fsStcTransparent, so only the states are really tested.
        Assert.All(Each_(md, Function(m) If(m.ObjTags("StateName") <> "", m.FillStyle, FillStyle.fsStcTransparent)), Sub(s) Assert.Equal(FillStyle.fsStcTransparent, s))
    End Sub
End Class

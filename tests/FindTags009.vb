''' <summary>
''' Drives the FindTags form by setting its text boxes and check boxes and pressing its buttons,
''' then reads the outcome from the picture's selection count and the objects' tags. Search fills in
''' the tag name and value, clicks Search and returns how many objects end up selected. Each count
''' therefore depends on the Full String and Match Case flags set before that call. The last test
''' also calls FindObjectTags directly to show where a search begins.
''' </summary>
Public Class FindTags009
    Inherits FormTest

    ''' <summary>
    ''' Returns the number of selected objects, not the search call's own result; a search that
    ''' matches nothing gives 0.
    ''' </summary>
    Function Search(f As Form, name As String, value As String) As Integer
        Ctl(Of TextBox)(f, "txtTagName").Text = name
        Ctl(Of TextBox)(f, "txtTagVal").Text = value
        Click(f, "btnSearch")
        Return MDOf(f).ObjCount(ObjHandle.MDSelected)
    End Function

    <Fact>
    Public Sub Start_NineTaggedShapesAndFramedHelp_MoveInsertSizeFlagsRemoved()
        Dim f = Open("FindTags.frmFindTags"), md = MDOf(f)
        Assert.Equal(9, md.ObjCount(ObjHandle.All))
        Assert.Equal(9, Each_(md, Function(m) m.ObjTags("Type")).Count(Function(t) t <> ""))
        md.ObjMove(ObjMove.MDLast)
        Assert.Equal(TextStyle.mdTextFrame, md.TextStyle)
        ' Move, insert and size must all be cleared; if any one is left set, the masked value is
        ' nonzero.
        Assert.Equal(0, md.EditFlags And (EditFlags.mdEditMove Or EditFlags.mdEditInsert Or EditFlags.mdEditSize))
    End Sub

    <Fact>
    Public Sub ClickAnObject_ShowsItsThreeTags_TypingChangesTheTag()
        Dim f = Open("FindTags.frmFindTags"), md = MDOf(f)
        Dim p = ClientOf(md, 325, 200)
        ClickAt(md, p) : ClickAt(md, p)
        Assert.Equal("Rectangle|Stratched square|Almost rectangle", Ctl(Of TextBox)(f, "txtType").Text & "|" & Ctl(Of TextBox)(f, "txtName").Text & "|" & Ctl(Of TextBox)(f, "txtInfo").Text)
        Ctl(Of TextBox)(f, "txtName").Text = "Box"
        ' Makes the selected object current so its Name tag can be read; typing in txtName must
        ' already have written the tag.
        md.ObjMove(ObjMove.FirstSelected)
        Assert.Equal("Box", md.ObjTags("Name"))
        ' A click far to the right is taken as empty space; it clears the selection and leaves the
        ' tag boxes showing a disabled prompt.
        ClickAt(md, ClientOf(md, 900, 20))
        Assert.Equal("There are", Ctl(Of TextBox)(f, "txtType").Text)
        Assert.False(Ctl(Of TextBox)(f, "txtType").Enabled)
        ' Exactly one object has the new name, so the edit reached no other object.
        Assert.Equal(1, Each_(md, Function(m) m.ObjTags("Name")).Count(Function(t) t = "Box"))
    End Sub

    <Fact>
    Public Sub Search_SelectsAndBlinksTheMatches_MouseDownStopsTheBlink_Quit()
        Dim f = Open("FindTags.frmFindTags"), md = MDOf(f)
        Assert.Equal(2, Search(f, "Type", "Rect"))
        ' Lets Timer1 run, so the blink has started before sampling begins.
        Pump(700)
        md.Current = ObjHandle.MDSelected
        Assert.True(Ctl(Of Timer)(f, "Timer1").Enabled)
        Dim seen As New HashSet(Of Boolean)
        ' Eight samples 150 ms apart must show the first match both visible and hidden.
        For i = 1 To 8
            Pump(150)
            md.ObjMove(ObjMove.FirstSelected)
            seen.Add(md.ObjVisible)
        Next
        Assert.Equal(2, seen.Count)
        Mouse(md, "Down", 5, 5)
        Mouse(md, "Up", 5, 5)
        Assert.False(Ctl(Of Timer)(f, "Timer1").Enabled)
        ' Once the mouse-down stops the blink, every object must be visible, not left hidden.
        Assert.All(Each_(md, Function(m) m.ObjVisible), Sub(v) Assert.True(v))
        Click(f, "btnQuit")
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub FindObjectTags_StarFullStringAndCaseFlags_StartAfterCurrent()
        Dim f = Open("FindTags.frmFindTags"), md = MDOf(f)
        ' A tag name of * searches every tag.
        Assert.Equal(4, Search(f, "*", "line"))
        Assert.Equal(2, Search(f, "Type", "rectangle"))
        Ctl(Of CheckBox)(f, "chkFullString").Checked = True
        Assert.Equal(1, Search(f, "Type", "RECTANGLE"))
        Ctl(Of CheckBox)(f, "chkMatchCase").Checked = True
        Assert.Equal(1, Search(f, "*", "Ellipse"))
        ' From here FindObjectTags is called directly with raw flag values. Moving to the first
        ' object changes the second search's result from 2 to 1, which shows that a search begins
        ' after Current.
        md.Current = 0
        Assert.Equal(0, md.FindObjectTags("Type", "rectangle", &H7000))
        Assert.Equal(2, md.FindObjectTags("*", "Line", &H6000))
        md.ObjMove(ObjMove.MoveFirst)
        Assert.Equal(1, md.FindObjectTags("*", "Line", &H6000))
    End Sub
End Class

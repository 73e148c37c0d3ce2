''' <summary>
''' Tests the ImageMap editor by drawing hot areas with mouse input and filling in frmParams, which
''' opens modally while an area is drawn. Each dialog is answered by an Answer timer that must be
''' armed before the action that opens it. DrawAreas draws a rectangle, a circle and a polygon, then
''' returns Areas: the type, URL and tag of every hot-area object, bottom first. The later tests
''' build on those three areas. The save test catches the hand-off of the page to the system opener
''' by changing PATH, and it deletes the files written beside the program.
''' </summary>
Public Class ImageMap010
    Inherits FormTest

    ''' <summary>
    ''' Call this before the action that opens the dialog, because Answer polls from inside the
    ''' dialog's modal loop; the returned function tells whether the dialog came. When shown is
    ''' given, it records the values the dialog opened with before they are overwritten.
    ''' </summary>
    Function Params(url As String, tag As String, Optional shown As List(Of String) = Nothing) As Func(Of Boolean)
        Return Answer("frmParams", Sub(d)
                                       shown?.Add(Ctl(Of TextBox)(d, "txtURL").Text & "|" & Ctl(Of TextBox)(d, "txtTag").Text)
                                       Ctl(Of TextBox)(d, "txtURL").Text = url
                                       Ctl(Of TextBox)(d, "txtTag").Text = tag
                                       Click(d, "btnOK")
                                   End Sub)
    End Function

    Function Areas(md As MetaDraw) As String()
        ' Keeps only objects whose status has the hot-area bit; the others map to Nothing and are
        ' dropped, and bottom-first order is kept.
        Return Each_(md, Function(m) If((m.ObjStatus And ObjStatus.MDHotArea) <> 0, CInt(m.ObjType) & ":" & m.ObjURL & ":" & m.ObjTag, Nothing)).Where(Function(a) a IsNot Nothing).ToArray()
    End Function

    ''' <summary>Draws the three kinds of hot area, each answered in the parameter dialog.</summary>
    Function DrawAreas(f As Form, md As MetaDraw) As String()
        ' The form must still be in its starting mode, in which the first drag draws the rectangle
        ' area.
        Assert.Equal(CType(2, EditMode), md.EditMode)
        Dim came = Params("http://r.example/", "rect")
        DragL(md, 100, 100, 300, 250)
        Assert.True(came(), "frmParams opened for the rectangle")
        Ctl(Of RadioButton)(f, "_cmdMode_4").Checked = True
        came = Params("http://c.example/", "circle")
        DragL(md, 500, 100, 700, 300)
        Assert.True(came(), "frmParams opened for the circle")
        Ctl(Of RadioButton)(f, "_cmdMode_9").Checked = True
        came = Params("http://p.example/", "poly")
        ' Three single clicks place the polygon's vertices, given in logical units.
        For Each p In {New Point(100, 500), New Point(300, 500), New Point(200, 700)}
            Dim c = ClientOf(md, p.X, p.Y)
            Mouse(md, "Down", c.X, c.Y) : Mouse(md, "Up", c.X, c.Y)
        Next
        ' At the last vertex, a down with a click count of 2 followed by OnDoubleClick closes the
        ' polygon, the same pair of events a real double-click delivers.
        Dim q = ClientOf(md, 200, 700)
        Mouse(md, "Down", q.X, q.Y, MouseButtons.Left, 2)
        Invoke(md, "OnDoubleClick", EventArgs.Empty)
        Mouse(md, "Up", q.X, q.Y)
        Assert.True(came(), "frmParams opened for the polygon")
        Return Areas(md)
    End Function

    <Fact>
    Public Sub DrawingRectangleCircleAndPolygonAreas_OpensTheParameterDialogForEach()
        Dim f = Open("ImageMap.frmMain"), md = MDOf(f)
        Assert.True(md.ObjCount(ObjHandle.All) > 0, "the designer's picture")
        Assert.Equal({"2:http://r.example/:rect", "4:http://c.example/:circle", "9:http://p.example/:poly"}, DrawAreas(f, md))
    End Sub

    <Fact>
    Public Sub ViewModeHoverShowsUrlAndTag_DoubleClickEdits_DeleteRemoves()
        Dim f = Open("ImageMap.frmMain"), md = MDOf(f), info = Ctl(Of Label)(f, "lblInfo")
        DrawAreas(f, md)
        ' Switches to the mode in which hovering shows an area's URL and tag in lblInfo.
        Ctl(Of RadioButton)(f, "_cmdMode_0").Checked = True
        ' 200,175 is the middle of the rectangle area dragged from 100,100 to 300,250.
        Dim p = ClientOf(md, 200, 175)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Assert.Equal("http://r.example/" & vbNewLine & "rect", info.Text)
        ' A client corner lies outside all three areas, so the prompt text comes back.
        Mouse(md, "Move", md.ClientSize.Width - 2, md.ClientSize.Height - 2, MouseButtons.None)
        Assert.Equal("Point the mouse to desired area...", info.Text)
        Ctl(Of RadioButton)(f, "_cmdMode_11").Checked = True
        ' Selects the circle, dragged from 500,100 to 700,300, by clicking its centre at 600,200.
        ClickAt(md, ClientOf(md, 600, 200))
        Dim shown As New List(Of String)
        Dim came = Params("http://c2.example/", "circle2", shown)
        Invoke(md, "OnDoubleClick", EventArgs.Empty)
        Assert.True(came())
        ' The dialog must open with the circle's existing URL and tag, which shows the
        ' double-click edits the area rather than creating a new one.
        Assert.Equal({"http://c.example/|circle"}, shown.ToArray())
        Assert.Contains("4:http://c2.example/:circle2", Areas(md))
        ' Delete on key-up removes the selected circle; the other two areas stay in order.
        Invoke(md, "OnKeyUp", New KeyEventArgs(Keys.Delete))
        Assert.Equal({"2:http://r.example/:rect", "9:http://p.example/:poly"}, Areas(md))
    End Sub

    <Fact>
    Public Sub SaveWithMap_WritesPictureAndHtmlMapAndOpensIt_ReadHtmlLoadsItBack_Clear_Quit()
        Dim f = Open("ImageMap.frmMain"), md = MDOf(f)
        DrawAreas(f, md)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "browser010"), mark = IO.Path.Combine(dir, "opened")
        IO.Directory.CreateDirectory(dir)
        ' Removes any mark file left from an earlier run, which would otherwise end the wait at
        ' once.
        IO.File.Delete(mark)
        ' A shell script named xdg-open, put first on PATH, writes the argument it receives into
        ' the mark file, so the test sees the page handed over without any browser running.
        IO.File.WriteAllText(IO.Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > '" & mark & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(dir, "xdg-open")).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Joins with the Unix PATH separator; the old PATH is restored in Finally.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Dim htm = IO.Path.Combine(Application.StartupPath, "ImageMap.htm"), png = IO.Path.Combine(Application.StartupPath, "ImageMap.PNG")
        Try
            Click(f, "cmdSave")
            Dim t = Environment.TickCount
            ' Waits up to 5 s while pumping messages, since the opener runs as a separate process.
            Do Until IO.File.Exists(mark) OrElse Environment.TickCount - t > 5000
                Pump(50)
            Loop
            Assert.True(IO.File.Exists(mark), "the page was handed to the browser")
            Dim html = IO.File.ReadAllText(htm)
            Assert.Contains("<map name=""ImageMap"">", html)
            Assert.Contains("usemap=""#ImageMap""", html)
            ' \b stops longer tag names that begin with "area" from counting; one area element is
            ' expected per drawn area.
            Assert.Equal(3, Text.RegularExpressions.Regex.Matches(html, "<area\b").Count)
            Assert.Contains("href=""http://c.example/""", html)
            Using img = Image.FromFile(png)
                Assert.True(img.Width > 0)
            End Using
            Click(f, "cmdClear")
            Assert.Equal(0, md.ObjCount(ObjHandle.All))
            ' The test expects ReadImageMap to return 0 on the emptied picture and to rebuild all
            ' three areas from the saved page.
            Assert.Equal(0, md.ReadImageMap(htm))
            Assert.Equal(3, Areas(md).Length)
            Assert.Contains("http://p.example/", String.Join(" ", Areas(md)))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            ' Runs even when an assertion fails; IO.File.Delete does nothing when the file does
            ' not exist.
            IO.File.Delete(htm) : IO.File.Delete(png)
        End Try
        Click(f, "_cmdQuit_0")
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub LoadPicture_ReplacesThePictureAndReturnsToHotAreaMode()
        ' Records the picture size before loading, so the test can show afterwards that the new
        ' picture replaced it.
        Dim f = Open("ImageMap.frmMain"), md = MDOf(f), size = md.OrigWidth & "x" & md.OrigHeight
        ' Armed before cmdLoad, this answers whatever modal form comes next, the file dialog, by
        ' typing the path of a picture from the Animate sample.
        Dim came = Answer("", ChooseFile(IO.Path.Combine(Root(), "003_Animate", "src", "bat.wmf")))
        Click(f, "cmdLoad")
        Assert.True(came())
        Assert.Equal(EditMode.MDHotArea, md.EditMode)
        Assert.True(md.ObjCount(ObjHandle.All) <= 1, "the loaded picture is flattened into the backdrop")
        Assert.Equal(0, Areas(md).Length)
        Assert.NotEqual(size, md.OrigWidth & "x" & md.OrigHeight)
    End Sub
End Class

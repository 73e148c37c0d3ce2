''' <summary>
''' Drives the Eyes form with pointer moves sent straight to the control's mouse handlers, then
''' reads the picture's objects back through Each_, which lists them bottom first. Each test opens
''' its own form, so no state carries from one test to the next. The ball test never names its
''' objects: it finds the balls as the objects that move between two pointer positions, then pairs
''' each ball with the narrowest other object whose starting bounds contain it.
''' </summary>
Public Class Eyes001
    Inherits FormTest

    ''' <summary>
    ''' Integer halving rounds toward the top-left: a rectangle at 10,20 sized 5x7 gives 12,23.
    ''' </summary>
    Function Centre(r As Rectangle) As Point
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    <Fact>
    Public Sub Start_LoadsBothEyePictures_HotSpotsOn()
        Dim f = Open("Eyes.Form1"), md = MDOf(f, "MetaDraw1")
        Assert.True(md.ObjCount(ObjHandle.All) >= 6, "circle, ball, circle, ball and the two bottom objects")
        Assert.True(md.HotSpots)
        ' Passes if at least one object has a nonzero hot spot.
        Assert.Contains(True, Each_(md, Function(m) m.ObjHotSpot <> 0))
    End Sub

    <Fact>
    Public Sub MovingThePointer_MovesEachBallInsideItsCircleTowardIt()
        Dim f = Open("Eyes.Form1"), md = MDOf(f, "MetaDraw1")
        Dim before = Each_(md, Function(m) m.ObjGetBounds(0))
        ' The pointer goes to the right edge, then the left edge, both at mid-height, so each ball
        ' should sit right of its circle's centre and then left of it.
        Mouse(md, "Move", md.ClientSize.Width - 1, md.ClientSize.Height \ 2, MouseButtons.None)
        Dim right = Each_(md, Function(m) m.ObjGetBounds(0))
        Mouse(md, "Move", 0, md.ClientSize.Height \ 2, MouseButtons.None)
        Dim left = Each_(md, Function(m) m.ObjGetBounds(0))
        ' The balls are the indices whose bounds differ between the two pointer positions; exactly
        ' two objects may move.
        Dim balls = Enumerable.Range(0, before.Length).Where(Function(i) right(i) <> left(i)).ToList()
        Assert.Equal(2, balls.Count)
        For Each i In balls
            ' Takes the narrowest other object whose starting bounds contain the ball's, and skips
            ' any wider container; First throws if no object contains the ball.
            Dim circle = before.Where(Function(c) c <> before(i) AndAlso c.Contains(before(i))).OrderBy(Function(c) c.Width).First()
            Assert.True(circle.Contains(right(i)) AndAlso circle.Contains(left(i)), "the ball stays in its circle")
            Assert.True(Centre(right(i)).X > Centre(circle).X AndAlso Centre(left(i)).X < Centre(circle).X, "the ball looks at the pointer")
        Next
    End Sub

    <Fact>
    Public Sub HotSpotEnterAndExit_SwapWhichBottomObjectIsShown_ClickClearsSelection()
        Dim f = Open("Eyes.Form1"), md = MDOf(f, "MetaDraw1")
        ' Re-reads visibility on each call; since Each_ walks bottom first, the first two values
        ' belong to the two bottom objects.
        Dim bottom = Function() Each_(md, Function(m) m.ObjVisible).Take(2).ToArray()
        Dim spots = Each_(md, Function(m) If(m.ObjHotSpot <> 0, m.ObjGetBounds(0), Rectangle.Empty)).Where(Function(r) Not r.IsEmpty).ToList()
        ' Converts the centre of the first hot spot's logical bounds to client pixels, which the
        ' mouse event needs.
        Dim p = ClientOf(md, Centre(spots(0)).X, Centre(spots(0)).Y)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Assert.Equal({True, False}, bottom())
        ' The bottom-right client corner is taken as outside every hot spot, so leaving the spot
        ' must swap the pair back.
        Mouse(md, "Move", md.ClientSize.Width - 1, md.ClientSize.Height - 1, MouseButtons.None)
        Assert.Equal({False, True}, bottom())
        ' Selects every object first, so the click at 1,1 has a selection to clear.
        md.Current = ObjHandle.All
        md.ObjSelected = True
        ClickAt(md, New Point(1, 1))
        Assert.Equal(0, md.ObjCount(ObjHandle.MDSelected))
    End Sub
End Class


''' <summary>
''' Polls the form's TimerType through Get_, and RunUntil pumps messages in 20 ms steps until
''' TimerType reaches the wanted value or a limit of 200 ms per object plus 5 seconds. Start must
''' reach TimerType 2 and, two timer intervals plus 100 ms later, leave exactly one object visible.
''' Stop must reach 0, disable MyTimer and move more than half the objects. Zoom expects PicXSize to
''' be OrigWidth times the percentage, so 50 on an OrigWidth of 3000 gives 1500, with the picture's
''' centre within PicWidth*15/PicXSize plus one logic units of the control's centre. Each
''' double-click swaps the picture, and the second one restores it.
''' </summary>
Public Class Animate003
    Inherits FormTest

    Function Visible(md As MetaDraw) As Integer
        Return Each_(md, Function(m) m.ObjVisible).Count(Function(v) v)
    End Function

    Sub RunUntil(f As Form, timerType As Short, ms As Integer)
        Dim t = Environment.TickCount
        Do While CShort(Get_(f, "TimerType")) <> timerType AndAlso Environment.TickCount - t < ms
            Pump(20)
        Loop
    End Sub

    <Fact>
    Public Sub Start_FitsTheHorseThenFliesObjectsInAndAnimatesThemOneByOne()
        Dim f = Open("Animate.frmAnimante"), md = MDOf(f)
        Dim n = md.ObjCount(ObjHandle.All)
        Assert.True(n > 1, "hor.wmf gives objects")
        Assert.InRange(md.PicXSize, 1, md.Width * 15 + 15)
        Click(f, "btnStart")
        RunUntil(f, 2, 200 * n + 5000)
        Assert.Equal(2S, CShort(Get_(f, "TimerType")))
        Pump(2 * Ctl(Of Timer)(f, "MyTimer").Interval + 100)
        Assert.Equal(1, Visible(md))
    End Sub

    <Fact>
    Public Sub Stop_FliesEveryObjectOutAndStopsTheTimer()
        Dim f = Open("Animate.frmAnimante"), md = MDOf(f)
        Dim before = Each_(md, Function(m) m.ObjGetBounds(0))
        Click(f, "btnStop")
        RunUntil(f, 0, 200 * before.Length + 5000)
        Dim t = Environment.TickCount
        Do While Ctl(Of Timer)(f, "MyTimer").Enabled AndAlso Environment.TickCount - t < 3000
            Pump(20)
        Loop
        Assert.False(Ctl(Of Timer)(f, "MyTimer").Enabled)
        Dim after = Each_(md, Function(m) m.ObjGetBounds(0))
        Assert.True(Enumerable.Range(0, before.Length).Count(Function(i) before(i) <> after(i)) > before.Length \ 2)
    End Sub

    <Fact>
    Public Sub ZoomBarKeepsThePictureCentred_SpeedBar_DoubleClickSwapsHorseAndBat_Quit()
        Dim f = Open("Animate.frmAnimante"), md = MDOf(f)
        For Each zoom In {200, 50}
            Invoke(Ctl(Of ScrollBar)(f, "scrZoom"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, zoom))
            Assert.Equal(md.OrigWidth * zoom / 100, md.PicXSize, 0)
            ' The picture's centre stays at the control's centre.
            Dim c = md.ClientToLogic(New Point(md.ClientSize.Width \ 2, md.ClientSize.Height \ 2))
            Near(New Rectangle(md.PicLeft + md.PicWidth \ 2, md.PicTop + md.PicHeight \ 2, 0, 0), New Rectangle(c, Size.Empty), CInt(md.PicWidth * 15 / md.PicXSize) + 1)
        Next
        Invoke(Ctl(Of ScrollBar)(f, "scrSpeed"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 77))
        Assert.Equal(77, Ctl(Of Timer)(f, "MyTimer").Interval)
        Dim horse = md.OrigWidth & "x" & md.OrigHeight & ":" & md.ObjCount(ObjHandle.All)
        Invoke(md, "OnDoubleClick", EventArgs.Empty)
        Assert.NotEqual(horse, md.OrigWidth & "x" & md.OrigHeight & ":" & md.ObjCount(ObjHandle.All))
        Invoke(md, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal(horse, md.OrigWidth & "x" & md.OrigHeight & ":" & md.ObjCount(ObjHandle.All))
        Click(f, "btnQuit")
        Assert.False(f.Visible)
    End Sub
End Class

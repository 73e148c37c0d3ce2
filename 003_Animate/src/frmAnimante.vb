' Loads one of two embedded metafile pictures into the MDraw control, then runs a timer state
' machine that moves its objects one at a time and flips through them. Start walks the objects in
' order, glides each from its own position to the picture centre over MAX_COUNT milliseconds and
' hides it, then shows one object per tick in turn. Stop refits the view and sends each object
' from the centre to a random point. TimerType picks each tick's work, and btnType records which
' button chose the final mode.
Partial Public Class frmAnimante
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' TickCount when the current object's move began; MoveObject measures elapsed milliseconds
    ''' from it.
    ''' </summary>
    Dim timStr As Integer
    Dim nxtObj As Integer
    Dim cenX As Short
    Dim cenY As Short
    Dim incX As Single
    Dim incY As Single
    ''' <summary>
    ''' Tick mode: 0 stops the timer, 1 moves the current object, 2 flips objects, 3 advances to the
    ''' next object or ends the pass.
    ''' </summary>
    Dim TimerType As Short
    ''' <summary>
    ''' 2 after Start and 0 after Stop; copied into TimerType once every object is handled, so Start
    ''' ends in flipping and Stop ends with the timer off.
    ''' </summary>
    Dim btnType As Short
    Dim picType As Short
    Const MAX_COUNT As Short = 200
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        picType = 0
        btnType = -1
        TimerType = 0
        InitPicture(scrZoom.Value)

    End Sub
    Private Sub InitPicture(ByVal Zm As Short)
        ' picType alternates so each call loads the other picture; Load sets 0, so the first
        ' picture shown is hor.wmf.
        Select Case picType
            Case 1
                Dim strm As System.IO.Stream = Me.GetType.Module.Assembly.GetManifestResourceStream("Animate.bat.wmf")
                MDraw.LoadPicture(strm)
                strm.Close()
                picType = 0
            Case 0
                Dim strm As System.IO.Stream = Me.GetType.Module.Assembly.GetManifestResourceStream("Animate.hor.wmf")
                MDraw.LoadPicture(strm)
                strm.Close()
                picType = 1
        End Select
        AdjustView(-1)
        MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveFirst)
    End Sub
    Private Sub AdjustView(ByRef Zm As Single)
        If Zm < 0 Then
            ' Fitting once and then switching scaling off keeps the fitted size but lets the zoom
            ' bar resize it later.
            MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.AutoScaleFit
            MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.AutoScaleOff
            Zm = MDraw.ZoomFactor
            ' The zoom bar holds percent, so a ZoomFactor of 1.5 shows as 150; the scroll handler
            ' divides by 100 again.
            scrZoom.Value = Zm * 100
        Else
            MDraw.Redraw = False
            MDraw.PicXSize = MDraw.OrigWidth * Zm
            MDraw.PicYSize = MDraw.OrigHeight * Zm
            ' For example, PicXSize 6000 and ClientWidth 4740 (twips) give an offset of 630, which
            ' centres the picture.
            MDraw.PicXOfs = (MDraw.PicXSize / 2) - (MDraw.ClientWidth / 2)
            MDraw.PicYOfs = (MDraw.PicYSize / 2) - (MDraw.ClientHeight / 2)
            MDraw.Redraw = True
        End If
        ' Both branches end here so the movement target matches the picture as currently scaled.
        cenX = MDraw.PicLeft + MDraw.PicWidth / 2
        cenY = MDraw.PicTop + MDraw.PicHeight / 2
    End Sub


    Private Sub MDraw_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MDraw.DoubleClick
        InitPicture(scrZoom.Value)
        ' A running animation is restarted on the new picture through Start.
        If TimerType > 0 Then
            btnStart_Click(btnStart, New System.EventArgs())
        End If
    End Sub

    Private Sub scrZoom_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles scrZoom.Scroll

        AdjustView(eventArgs.NewValue / 100)

    End Sub
    Private Sub scrSpeed_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles scrSpeed.Scroll

        MyTimer.Interval = eventArgs.NewValue

    End Sub
    Private Sub Animate()
        ' Hides the current object, steps on, and wraps to the first when the list runs out, so
        ' one object shows at a time.
        If MDraw.Current Then
            MDraw.ObjVisible = False
            MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveNext)
        End If
        If MDraw.Current = 0 Then
            MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveFirst)
        End If
        MDraw.ObjVisible = True
    End Sub
    Private Sub MoveObject()
        Dim tmpX As Integer
        Dim tmpY As Integer
        Dim tnow As Integer

        ' Elapsed time is capped at MAX_COUNT, so each move lasts 200 ms whatever the timer
        ' interval.
        tnow = System.Environment.TickCount - timStr
        If tnow > MAX_COUNT Then tnow = MAX_COUNT
        If btnType = 2 Then
            ' With cenX 3000 and a start of 1000, incX is 10; at tnow 50 this gives 1500 and at
            ' 200 exactly the centre. The other branch runs from the centre out to the start
            ' point.
            tmpX = cenX - (MAX_COUNT - tnow) * incX
            tmpY = cenY - (MAX_COUNT - tnow) * incY
        Else
            tmpX = cenX - tnow * incX
            tmpY = cenY - tnow * incY
        End If
        ' The target becomes a displacement from the object's current centre before MoveObjects is
        ' called.
        tmpX = tmpX - ((MDraw.ObjLeft + MDraw.ObjRight) / 2)
        tmpY = tmpY - ((MDraw.ObjTop + MDraw.ObjBottom) / 2)

        MDraw.MoveObjects(tmpX, tmpY, BTIS.MetaDraw.MoveFlags.PointRefCenter Or BTIS.MetaDraw.MoveFlags.DontMoveMark)
        If tnow = MAX_COUNT Then

            TimerType = 3

        End If
    End Sub
    Private Sub MoveStart(ByVal strX As Short, ByVal strY As Short)

        ' A zero coordinate means the object's own centre is used as the start.
        If strX = 0 Then strX = (MDraw.ObjLeft + MDraw.ObjRight) / 2
        If strY = 0 Then strY = (MDraw.ObjTop + MDraw.ObjBottom) / 2
        ' An object already at the centre has nothing to move, so it goes straight to the
        ' next-object step.
        If (strX <> cenX) Or (strY <> cenY) Then
            incX = (cenX - strX) / MAX_COUNT
            incY = (cenY - strY) / MAX_COUNT

            TimerType = 1

        Else

            TimerType = 3

            MyTimer_Tick(MyTimer, New System.EventArgs())
        End If
        If MDraw.Current Then
            MDraw.ObjVisible = True
            timStr = System.Environment.TickCount
            MyTimer.Enabled = True
        End If
    End Sub

    Private Sub MyTimer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyTimer.Tick
        Select Case TimerType
            Case 0
                MyTimer.Enabled = False
            Case 1 'MoveObject
                MoveObject()
            Case 2 ' Animate
                Animate()
            Case 3 'CheckOperation
                If btnType = 2 Then
                    MDraw.ObjVisible = False
                End If
                MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveNext)
                ' No objects left: restore the user's speed and switch to the mode chosen by the
                ' button.
                If MDraw.Current = 0 Then

                    MyTimer.Interval = scrSpeed.Value
                    TimerType = btnType

                ElseIf btnType = 2 Then
                    MoveStart(0, 0)

                Else

                    ' Rnd lies in [0, 1), so the destination falls inside the picture bounds.
                    MoveStart((MDraw.PicLeft + Rnd() * MDraw.PicWidth), (MDraw.PicTop + Rnd() * MDraw.PicHeight))

                End If
        End Select

    End Sub


    Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click

        MDraw.EditMode = BTIS.MetaDraw.EditMode.edAction
        MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveFirst)
        btnType = 2
        MoveStart(0, 0)

    End Sub
    Private Sub btnStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStop.Click

        AdjustView(-1)
        MDraw.ObjMove(BTIS.MetaDraw.ObjMove.MoveFirst)
        btnType = 0
        MoveStart(0, 0)
        MDraw.EditMode = BTIS.MetaDraw.EditMode.edView


    End Sub
    Private Sub btnQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnQuit.Click


        Me.Close()

    End Sub
End Class

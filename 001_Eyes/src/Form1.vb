Imports BTIS.MetaDraw

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' First load the image from an embedded resource
        Dim Stream As System.IO.Stream
        'The embedded resource is Eyes.eye1.mdp where Eyes is the name
        'of the project
        Stream = Me.GetType.Module.Assembly.GetManifestResourceStream("Eyes.eye1.mdp")
        MetaDraw1.LoadPicture(Stream, CType(0, PictureSource))
        Stream.Close()
        ' Next load the second image from an embedded resource
        Stream = Me.GetType.Module.Assembly.GetManifestResourceStream("Eyes.eye2.mdp")
        MetaDraw1.LoadPicture(Stream, CType(1, PictureSource))
        Stream.Close()

        'First enable the HotSpot logic
        MetaDraw1.HotSpots = True
        ' Make the marker sizes zero so that they don't look odd
        MetaDraw1.MarkerSize = 0.0!

    End Sub

    Private Sub MetaDraw1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MetaDraw1.Click

        ' Get rid of the selection marker
        MetaDraw1.Action(Actions.ZeroSelection)

    End Sub

    ' This moves the eyeball relative to the mouse location.
    Private Sub MetaDraw1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MetaDraw1.MouseMove
        MoveEyes(e.X, e.Y)
    End Sub

    Private Sub MoveEyes(ByVal X As Integer, ByVal Y As Integer)
        ' Remove any overlay that has gotten screwed up
        ' Otherwise, we might neglect to put back things under the
        ' overlay.
        MetaDraw1.ObjMove(ObjMove.RemoveOverlay)

        ' First move the "high" eye
        ' Make sure that the next object is the one
        ' which needs moving
        MetaDraw1.ObjMove(ObjMove.NextObj)
        SetEllipseOff(X, Y)

        'Now move the "low" eye
        MetaDraw1.ObjMove(ObjMove.NextObj)
        SetEllipseOff(X, Y)
    End Sub


    ' SetEllipseOff(X, Y)
    ' Move the ball inside the current circle so that it points
    ' toward (X, Y).

    Private Sub SetEllipseOff(ByVal X As Integer, ByVal Y As Integer)
        Dim EllipseRadiusX As Single
        Dim EllipseRadiusY As Single
        Dim EllipseOffX As Single
        Dim EllipseOffY As Single
        Dim XMove As Integer
        Dim YMove As Integer

        ' Convert the mouse point to logical coordinates

        X = MetaDraw1.ClientToLogicX(X)
        ' From here X and Y are logical units, matching the bounds read below.
        Y = MetaDraw1.ClientToLogicY(Y)

        Dim val As Single
        ' Get the bounding box of the circle
        Dim rect1 As Rectangle = MetaDraw1.ObjGetBounds(CoordType.MetaDrawLogic)
        ' Select the next object (the ball) and get its bounding box
        MetaDraw1.ObjMove(ObjMove.NextObj)
        ' This leaves the ball as the current object, so the caller's next NextObj reaches the
        ' following circle. The picture must hold circle, ball, circle, ball in that order.
        Dim rect2 As Rectangle = MetaDraw1.ObjGetBounds(CoordType.MetaDrawLogic)

        ' (EllipseOffX, EllipseOffY) is the circle center
        EllipseOffX = (rect1.Left + rect1.Right) / 2
        EllipseOffY = (rect1.Top + rect1.Bottom) / 2

        ' Calculate the range the ball can move in on the X and Y axis.
        ' if the circle bounds is less than the ball bounds, then something is wrong
        EllipseRadiusX = rect1.Width - rect2.Width
        ' These are full width and height differences, not radii. Scaling to length 0.5 below puts
        ' the ball center half that range from the circle center, so the edges meet.
        EllipseRadiusY = rect1.Height - rect2.Height

        ' (X, Y) is the mouse point to circle center vector
        X -= EllipseOffX
        Y -= EllipseOffY


        ' calculate (X, Y) on the unit circle
        EllipseRadiusX = X / EllipseRadiusX
        EllipseRadiusY = Y / EllipseRadiusY


        ' If the point (X, Y) is too close to the center then don't amplify it
        val = Math.Sqrt(EllipseRadiusX * EllipseRadiusX + EllipseRadiusY * EllipseRadiusY)
        ' Example: circle 100 wide, ball 20, range 80. A pointer 160 right of center gives 2, so
        ' val = 0.5/2 = 0.25 and the offset is 160*0.25 = 40, half of 80. At 0.001 or less, val
        ' keeps the tiny length, so the ball stays near the center.
        If val > 0.001 Then val = 0.5 / val

        ' amplify (X, Y) to reach the circumference
        ' and move X, Y back to the circle center
        X = Math.Round(EllipseOffX + val * X)
        Y = Math.Round(EllipseOffY + val * Y)

        ' Calculate (XMove, YMove) based on (X, Y), object bounding box,
        ' and the object location before the last move.

        ' note that origin must be adjusted when the object is moved.

        XMove = Math.Round(X - (rect2.Left + rect2.Right) / 2)
        ' This is a delta from the ball's current center, so a repeated call with the same pointer
        ' moves nothing.
        YMove = Math.Round(Y - (rect2.Top + rect2.Bottom) / 2)

        MetaDraw1.MoveObjects(XMove, YMove, MoveFlags.FromTemplate Or MoveFlags.ControlOrigin)

    End Sub

    ' We can set things based upon whether the mouse is or is not over
    ' the hotspot.
    ' Use ObjMove/ObjVisible to turn eyes on and off
    Private Sub MetaDraw1_OnHotSpot(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles MetaDraw1.OnHotSpot
        Select Case e.State
            ' Enter and Exit give the same two objects opposite visibility, so one of them shows
            ' at a time.
            Case HotSpot.Enter
                MetaDraw1.ObjMove(ObjMove.Bottom)
                MetaDraw1.ObjVisible = True
                MetaDraw1.ObjMove(ObjMove.NextObj)
                MetaDraw1.ObjVisible = False
                MetaDraw1.ObjMove(ObjMove.NextObj)

            Case HotSpot.Exit
                MetaDraw1.ObjMove(ObjMove.Bottom)
                MetaDraw1.ObjVisible = False
                MetaDraw1.ObjMove(ObjMove.NextObj)
                MetaDraw1.ObjVisible = True
                MetaDraw1.ObjMove(ObjMove.NextObj)
        End Select
    End Sub
End Class

' Button handlers read numbers from text boxes and add shapes to MetaDraw1: an oval from a
' bounding box, or an arc with two dash-dot lines running from a center to points at the start and
' end angles. Clear empties the drawing.
Imports BTIS.MetaDraw
Public Class DrawArc
    Private Sub CmdCreateEllipse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCreateEllipse.Click

        ' CInt raises an exception if a box holds non-numeric text.
        MetaDraw1.AddObject(ObjectTypes.Ovals, CInt(edtLeft.Text), CInt(edtTop.Text), CInt(edtRight.Text), CInt(edtBottom.Text))
        MetaDraw1.LineWidth = 1

    End Sub

    Private Sub CmdCreateArc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCreateArc.Click

        Dim x0, y0, r As Long
        Dim StartAngle, EndAngle As Single
        Dim p(2) As Point

        x0 = Val(txtX0.Text)
        y0 = Val(txtY0.Text)
        r = Val(txtRadius.Text)

        ' Converts degrees to radians, so 90 gives about 1.5708.
        StartAngle = CDbl(edtStartAngleDegrees.Text) * 3.1415926 / 180
        EndAngle = CDbl(edtEndAngleDegrees.Text) * 3.1415926 / 180


        ' Arc anchor is the angle vertex, the center of the circle.
        p(0).X = x0 + 100 * Math.Cos(StartAngle)
        ' Y is subtracted because screen Y grows downward, so at 90 degrees the point lies 100
        ' units above the center.
        p(0).Y = y0 - 100 * Math.Sin(StartAngle)
        p(1).X = x0 + 100 * Math.Cos(EndAngle)
        p(1).Y = y0 - 100 * Math.Sin(EndAngle)

        ' Non square "circles" will give non-circular arcs.
        MetaDraw1.AddObject(ObjectTypes.Arcs, CInt(x0), CInt(y0 + r), CInt(x0 + r), CInt(y0))
        MetaDraw1.LineColor = System.Drawing.Color.FromArgb(Rnd() * 255, Rnd() * 255, Rnd() * 255)
        MetaDraw1.LineWidth = 2
        ' Passes both angle points to the arc; the lines added below end on these same points.
        MetaDraw1.ObjSetParams(0, 2, p)
        MetaDraw1.LinkStyle(1) = LinkStyle.Output
        MetaDraw1.LinkFlags(1) = LinkFlags.AttachToVertex

        ' Shows how to attach a line to an arc.
        MetaDraw1.AddObject(ObjectTypes.Lines, CInt(x0), CInt(y0), p(0).X, p(0).Y)
        MetaDraw1.LineStyle = LineStyle.DashDot
        MetaDraw1.AddObject(ObjectTypes.Lines, CInt(x0), CInt(y0), p(1).X, p(1).Y)
        MetaDraw1.LineStyle = LineStyle.DashDot

        ' Switches the surface to vertex editing after the shapes are added.
        MetaDraw1.EditMode = EditMode.VertexEdit

    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        MetaDraw1.Clear()
    End Sub

End Class

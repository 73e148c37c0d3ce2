''' <summary>
''' Fills text boxes through SetText, which takes alternating box names and values, and checks the
''' objects the create buttons make. An arc centred at (500,500) with radius 200 from 0 to 90
''' degrees must have bounds 300,300,400,400. It must also come with two dash-dot lines from the
''' centre, to (600,500) and up to (500,400). Hit tests on the device ellipse at 45, 135 and 270
''' degrees, with y inverted for screen coordinates, must find the arc only at 45, so its angles run
''' anticlockwise from the right. Empty centre and radius boxes still yield three objects.
''' </summary>
Public Class DrawArc007
    Inherits FormTest

    Sub SetText(f As Form, ParamArray nv As String())
        For i = 0 To nv.Length - 1 Step 2
            Ctl(Of TextBox)(f, nv(i)).Text = nv(i + 1)
        Next
    End Sub

    <Fact>
    Public Sub Ellipse_FromTheFourBoxes()
        Dim f = Open("DrawArc.DrawArc"), md = MDOf(f, "MetaDraw1")
        SetText(f, "edtLeft", "100", "edtTop", "200", "edtRight", "400", "edtBottom", "300")
        Click(f, "CmdCreateEllipse")
        Assert.Equal(1, md.ObjCount(ObjHandle.All))
        Assert.Equal(ObjectTypes.Ovals, md.ObjType)
        Assert.Equal(Rectangle.FromLTRB(100, 200, 400, 300), md.ObjGetBounds(0))
    End Sub

    <Fact>
    Public Sub Arc_FromCentreRadiusAndAngles_WithTwoDashDotLinesFromTheCentre_ThenVertexEdit_ThenClear()
        Dim f = Open("DrawArc.DrawArc"), md = MDOf(f, "MetaDraw1")
        SetText(f, "txtX0", "500", "txtY0", "500", "txtRadius", "200", "edtStartAngleDegrees", "0", "edtEndAngleDegrees", "90")
        Click(f, "CmdCreateArc")
        Assert.Equal({ObjectTypes.Arcs, ObjectTypes.Lines, ObjectTypes.Lines}, Each_(md, Function(m) m.ObjType))
        Assert.Equal({LineStyle.DashDot, LineStyle.DashDot}, Each_(md, Function(m) m.LineStyle).Skip(1).ToArray())
        Dim b = Each_(md, Function(m) m.ObjGetBounds(0))
        Assert.Equal(New Rectangle(300, 300, 400, 400), b(0))
        Assert.Equal({Rectangle.FromLTRB(500, 500, 600, 500), Rectangle.FromLTRB(500, 400, 500, 500)}, b.Skip(1))
        ' The arc is the quarter between 0 and 90 degrees: hit at 45, not at 135 or 270.
        md.ObjMove(ObjMove.MoveFirst)
        Dim d = md.ObjGetBounds(CoordType.sdDevice)
        Dim hits = Function(deg As Double) md.ObjectsHitTest(New Point(CInt(d.X + d.Width / 2 * (1 + Math.Cos(deg * Math.PI / 180))), CInt(d.Y + d.Height / 2 * (1 - Math.Sin(deg * Math.PI / 180)))))
        Assert.Equal({1, 0, 0}, {hits(45), hits(135), hits(270)})
        Assert.Equal(EditMode.VertexEdit, md.EditMode)
        Click(f, "cmdClear")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
    End Sub

    <Fact>
    Public Sub Arc_EmptyCentreAndRadiusBoxesCountAsZero()
        Dim f = Open("DrawArc.DrawArc"), md = MDOf(f, "MetaDraw1")
        SetText(f, "txtX0", "", "txtY0", "", "txtRadius", "")
        Click(f, "CmdCreateArc")
        Assert.Equal(3, md.ObjCount(ObjHandle.All))
    End Sub
End Class

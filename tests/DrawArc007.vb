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
    Public Sub Arc_WithTwoDashDotRadiusLines_ThenVertexEdit_ThenClear()
        Dim f = Open("DrawArc.DrawArc"), md = MDOf(f, "MetaDraw1")
        SetText(f, "txtX0", "500", "txtY0", "500", "txtRadius", "200", "edtStartAngleDegrees", "0", "edtEndAngleDegrees", "90")
        Click(f, "CmdCreateArc")
        Assert.Equal({ObjectTypes.Arcs, ObjectTypes.Lines, ObjectTypes.Lines}, Each_(md, Function(m) m.ObjType))
        Assert.Equal({LineStyle.DashDot, LineStyle.DashDot}, Each_(md, Function(m) m.LineStyle).Skip(1).ToArray())
        Dim lines = Each_(md, Function(m) m.ObjGetBounds(0)).Skip(1).ToArray()
        Dim corners = Function(r As Rectangle) {r.Location, New Point(r.Right, r.Top), New Point(r.Left, r.Bottom), New Point(r.Right, r.Bottom)}
        Assert.Contains(New Point(600, 500), corners(lines(0)))
        Assert.Contains(New Point(500, 400), corners(lines(1)))
        Assert.NotEmpty(corners(lines(0)).Intersect(corners(lines(1))))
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

''' <summary>
''' Drives the simple drawing form. Hovering over a sample names it, clicking a sample switches
''' EditMode so that a drag draws that shape, and the checkbox selects a mode in which a drag
''' selects an object. Caption reads the first object and returns its text only while that object is
''' visible.
''' </summary>
Public Class SimpDraw017
    Inherits FormTest

    Function Caption(md As MetaDraw) As String
        ' This moves Current to the first object, so callers must reposition it before reading
        ' other objects.
        md.ObjMove(ObjMove.MoveFirst)
        Return If(md.ObjVisible, md.Text, "")
    End Function

    <Fact>
    Public Sub HoveringASample_NamesItInTheCaption()
        Dim f = Open("SimpDraw.frmDraw"), md = MDOf(f)
        Assert.Equal(10, md.ObjCount(ObjHandle.All))
        Dim p = ClientOf(md, 225, 250)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Assert.Equal("Click to paint a rectangle", Caption(md))
        p = ClientOf(md, 855, 300)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Assert.Equal("Click to paint a polygon", Caption(md))
        p = ClientOf(md, 500, 600)
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        ' Off the samples, Caption returns "" because the first object is hidden there.
        Assert.Equal("", Caption(md))
    End Sub

    <Fact>
    Public Sub ClickingASample_DrawsThatShapeInItsFill_RightClickReturnsToSelect()
        Dim f = Open("SimpDraw.frmDraw"), md = MDOf(f)
        ClickAt(md, ClientOf(md, 415, 250))
        Assert.Equal(CType(4, EditMode), md.EditMode)
        DragL(md, 200, 500, 500, 700)
        Assert.Equal(11, md.ObjCount(ObjHandle.All))
        md.ObjMove(ObjMove.MDLast)
        Assert.Equal(ObjectTypes.mdEllipse, md.ObjType)
        ' The expected colour has alpha 0, so the stored fill must also have zero alpha for ToArgb
        ' to match.
        Assert.Equal(Color.FromArgb(0, 255, 255, 0).ToArgb(), md.FillColor.ToArgb())
        Near(Rectangle.FromLTRB(200, 500, 500, 700), md.ObjGetBounds(0))
        ' A right-click near the client corner returns the control to mode 0.
        ClickAt(md, New Point(3, 3), MouseButtons.Right)
        Assert.Equal(CType(0, EditMode), md.EditMode)
    End Sub

    <Fact>
    Public Sub Checkbox_TurnsOnSelectMoveResize()
        Dim f = Open("SimpDraw.frmDraw"), md = MDOf(f)
        Ctl(Of CheckBox)(f, "Check1").Checked = True
        Assert.Equal(CType(11, EditMode), md.EditMode)
        DragL(md, 225, 250, 325, 350)
        Assert.Equal(1, md.ObjCount(ObjHandle.MDSelected))
        md.ObjMove(ObjMove.FirstSelected)
        Near(Rectangle.FromLTRB(290, 200, 360, 500), md.ObjGetBounds(0))
    End Sub
End Class

''' <summary>
''' Checks the Lamp form's light switch, pointer-driven shadows, shadow colour and edit-mode combo
''' by setting its controls and reading every object's properties through Each_. Pointer moves go
''' straight to the control's OnMouseMove, so shadows are recomputed without a real pointer. Colours
''' are compared as ARGB values, because Color equality also compares how a colour was named.
''' </summary>
Public Class Lamp011
    Inherits FormTest

    <Fact>
    Public Sub LightOnAndOff_SwitchColoursShadowsAndCursor()
        Dim f = Open("Lamp.Form1"), md = MDOf(f, "MetaDraw1")
        Assert.True(md.ObjCount(ObjHandle.All) > 0)
        Ctl(Of RadioButton)(f, "rbtnLightOff").Checked = True
        Assert.Equal(Color.DarkGray, md.PicBackColor)
        Assert.All(Each_(md, Function(m) m.FillColor), Sub(c) Assert.Equal(Color.DarkGreen.ToArgb(), c.ToArgb()))
        ' With the light off, a move to the top-left corner must still leave every shadow off.
        Mouse(md, "Move", 0, 0, MouseButtons.None)
        Assert.All(Each_(md, Function(m) m.ObjShadow), Sub(s) Assert.Equal(ObjShadow.None, s))
        Ctl(Of RadioButton)(f, "rbtnLightOn").Checked = True
        Assert.Equal(Color.LightGray, md.PicBackColor)
        Assert.All(Each_(md, Function(m) m.LineColor), Sub(c) Assert.Equal(Color.Green.ToArgb(), c.ToArgb()))
        Assert.All(Each_(md, Function(m) m.ObjShadow), Sub(s) Assert.NotEqual(ObjShadow.None, s))
        ' Turning the light on also switches the control's cursor.
        Assert.Equal(MousePointer.Custom18, md.MousePointer)
    End Sub

    <Fact>
    Public Sub Shadows_FallAwayFromThePointer_OffsetBarAndStyleNone()
        Dim f = Open("Lamp.Form1"), md = MDOf(f, "MetaDraw1")
        ' Turns shadows on in the normal style, so the moves below produce offsets.
        Ctl(Of RadioButton)(f, "rbtnShadowStyleNormal").Checked = True
        ' With the pointer at the top-left, every X offset is zero or more and at least one Y
        ' offset is positive, so shadows fall away from the pointer.
        Mouse(md, "Move", 0, 0, MouseButtons.None)
        Assert.All(Each_(md, Function(m) m.ObjShadowOfsX), Sub(x) Assert.True(x >= 0))
        Assert.Contains(True, Each_(md, Function(m) m.ObjShadowOfsY > 0))
        ' At the bottom-right corner every X offset must turn zero or negative.
        Mouse(md, "Move", md.ClientSize.Width - 1, md.ClientSize.Height - 1, MouseButtons.None)
        Assert.All(Each_(md, Function(m) m.ObjShadowOfsX), Sub(x) Assert.True(x <= 0))
        Dim bar = Ctl(Of HScrollBar)(f, "hscShadowOffset")
        ' Capped at the bar's maximum so setting Value cannot throw; Scroll is raised by hand
        ' because setting Value raises only ValueChanged.
        bar.Value = Math.Min(bar.Maximum, 300)
        Invoke(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value))
        ' Each shadow's offset length must match the bar within 2 units; for example, offsets of
        ' 180 and 240 give a length of 300.
        Assert.All(Each_(md, Function(m) Math.Sqrt(m.ObjShadowOfsX ^ 2 + m.ObjShadowOfsY ^ 2)), Sub(d) Assert.InRange(d, bar.Value - 2, bar.Value + 2))
        Ctl(Of RadioButton)(f, "rbtnShadowStyleNone").Checked = True
        Assert.All(Each_(md, Function(m) m.ObjShadow), Sub(s) Assert.Equal(ObjShadow.None, s))
    End Sub

    <Fact>
    Public Sub ShadowColourDialog_ColoursEveryShadow()
        Dim f = Open("Lamp.Form1"), md = MDOf(f, "MetaDraw1")
        ' The dialog is cancelled, so the shadows must take the colour already in lblShadowColor,
        ' which is set to red first.
        Ctl(Of Label)(f, "lblShadowColor").BackColor = Color.Red
        Dim came = Answer("", Sub(d) d.DialogResult = DialogResult.Cancel)
        Click(f, "btnShadowColor")
        Assert.True(came())
        Assert.All(Each_(md, Function(m) m.ObjShadowColor), Sub(c) Assert.Equal(Color.Red.ToArgb(), c.ToArgb()))
        ' Nothing is left selected afterwards.
        Assert.Equal(0, md.ObjCount(ObjHandle.MDSelected))
    End Sub

    <Fact>
    Public Sub EditModeCombo_ViewEditRotate()
        Dim f = Open("Lamp.Form1"), md = MDOf(f, "MetaDraw1"), cb = Ctl(Of ComboBox)(f, "cmbEditMode")
        cb.SelectedItem = "Edit"
        Assert.Equal(EditMode.Object Or EditMode.Zoom, md.EditMode)
        md.ObjMove(ObjMove.MDLast)
        ' Reads the top object's bounds and centre in logical units, which DragL converts to
        ' client pixels.
        Dim r = md.ObjGetBounds(0), c = New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
        DragL(md, c.X, c.Y, c.X + 50, c.Y + 30)
        md.ObjMove(ObjMove.MDLast)
        ' The object must have moved by the drag's 50,30, within 6 units, with its size unchanged.
        Near(New Rectangle(r.X + 50, r.Y + 30, r.Width, r.Height), md.ObjGetBounds(0), 6)
        cb.SelectedItem = "Rotate"
        Assert.Equal(EditMode.Rotate Or EditMode.Zoom, md.EditMode)
        md.ObjMove(ObjMove.MDLast)
        r = md.ObjGetBounds(0)
        ' Drags from near the top centre to near the right middle, a quarter turn around the
        ' object; any change in its bounds passes.
        DragL(md, r.Left + r.Width \ 2, r.Top + 2, r.Right - 2, r.Top + r.Height \ 2)
        md.ObjMove(ObjMove.MDLast)
        Assert.NotEqual(r, md.ObjGetBounds(0))
        cb.SelectedItem = "View"
        Assert.Equal(EditMode.View, md.EditMode)
    End Sub
End Class

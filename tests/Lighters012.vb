''' <summary>
''' Tests the Lighters form, in which every object that belongs to a lamp has a tag that starts with
''' L and a digit. Lit joins the distinct digits of the visible lamp objects, so a single lit lamp
''' gives one digit such as "0". LampAt finds a lamp's centre in client pixels for clicks and
''' hovers.
''' </summary>
Public Class Lighters012
    Inherits FormTest

    ''' <summary>The lamps' tag digit for each visible lamp object.</summary>
    Function Lit(md As MetaDraw) As String
        ' Mid takes the one character at position 2, the digit after L; Distinct merges the
        ' several objects of one lamp.
        Return String.Join("", Each_(md, Function(m) If(m.ObjTag.StartsWith("L") AndAlso m.ObjVisible, Mid(m.ObjTag, 2, 1), "")).Distinct())
    End Function

    Function LampAt(md As MetaDraw, digit As String) As Point
        ' Takes the first object whose tag starts with L and the digit; First throws if there is
        ' none.
        Dim r = Each_(md, Function(m) If(m.ObjTag.StartsWith("L" & digit), m.ObjGetBounds(0), Rectangle.Empty)).First(Function(b) Not b.IsEmpty)
        Return ClientOf(md, r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    <Fact>
    Public Sub Start_ShowsTheDesignersLightWithRedLit()
        Dim f = Open("Lighters.frmLighters"), md = MDOf(f)
        ' Like "L#" matches L followed by one digit; there must be three distinct lamps.
        Assert.Equal(3, Each_(md, Function(m) Left(m.ObjTag, 2)).Where(Function(t) t Like "L#").Distinct().Count())
        Assert.Equal("0", Lit(md))
        Assert.NotEqual("", Ctl(Of Label)(f, "pnlInfo").Text)
    End Sub

    <Fact>
    Public Sub OptionButtonsAndAClickOnALamp_SwitchTheLight()
        Dim f = Open("Lighters.frmLighters"), md = MDOf(f)
        Ctl(Of RadioButton)(f, "optLight_2").Checked = True
        Assert.Equal("2", Lit(md))
        Dim p = LampAt(md, "1")
        ClickAt(md, p)
        Assert.Equal("1", Lit(md))
        Assert.True(Ctl(Of RadioButton)(f, "optLight_1").Checked)
    End Sub

    <Fact>
    Public Sub HoverShowsAColouredNameLabel_VerticalHorizontalRecentres_Quit()
        Dim f = Open("Lighters.frmLighters"), md = MDOf(f), lbl = Ctl(Of Label)(f, "lblInfo")
        Dim p = LampAt(md, "2")
        Mouse(md, "Move", p.X, p.Y, MouseButtons.None)
        Assert.True(lbl.Visible)
        Assert.Equal("Green", lbl.Text)
        Assert.Equal(Color.FromArgb(192, 255, 192), lbl.BackColor)
        Mouse(md, "Move", 0, 0, MouseButtons.None)
        Assert.False(lbl.Visible)
        Ctl(Of RadioButton)(f, "optLight_1").Checked = True
        ' Sets offsets far from any centred value, so the orientation switch below must change
        ' PicXOfs.
        md.PicXOfs = 3000 : md.PicYOfs = 3000
        ' Picks whichever orientation is not checked, so checking it is always a change.
        Dim opt = Ctl(Of RadioButton)(f, If(Ctl(Of RadioButton)(f, "optVert").Checked, "optHorz", "optVert"))
        opt.Checked = True
        Assert.NotEqual(3000.0F, md.PicXOfs)
        Assert.Equal("1", Lit(md))
        Click(f, "cmdQuit")
        Assert.False(f.Visible)
    End Sub
End Class

''' <summary>
''' Tests the text editing form. Type feeds characters one at a time to the control's OnKeyPress.
''' The tests add text by dragging and typing, append to the starting text, add random text, clear
''' everything, and check that the alignment, style, size and angle controls both set and show the
''' current text's values.
''' </summary>
Public Class TextEdit018
    Inherits FormTest

    Sub Type(md As MetaDraw, s As String)
        For Each ch In s
            ' Each character goes in its own KeyPressEventArgs, as real typing would send it.
            Invoke(md, "OnKeyPress", New KeyPressEventArgs(ch))
        Next
    End Sub

    <Fact>
    Public Sub Add_InsertsATextObjectByMouse_Edit_EditsText()
        Dim f = Open("TextEdit.frmTextEdit"), md = MDOf(f)
        ' The form starts with one text object, the instruction text that is appended to below.
        Assert.Equal(1, md.ObjCount(ObjHandle.All))
        Click(f, "cmdAdd")
        DragL(md, 100, 600, 500, 800)
        Type(md, "Hello")
        Assert.Equal(2, md.ObjCount(ObjHandle.All))
        md.ObjMove(ObjMove.MDLast)
        Assert.Equal(ObjectTypes.Text, md.ObjType)
        Assert.Equal("Hello", md.Text)
        Click(f, "cmdEdit")
        ' In edit mode this click lands on the starting text, and the typed "!" is appended to its
        ' end.
        ClickAt(md, ClientOf(md, 500, 300))
        Type(md, "!")
        md.ObjMove(ObjMove.MoveFirst)
        Assert.EndsWith("Use Edit button to setup text options!", md.Text)
    End Sub

    <Fact>
    Public Sub Random_AddsARandomText_Clear_RemovesAll()
        Dim f = Open("TextEdit.frmTextEdit"), md = MDOf(f)
        Click(f, "cmdNew")
        Assert.Equal(2, md.ObjCount(ObjHandle.All))
        md.ObjMove(ObjMove.MDLast)
        ' Random text looks like "Text: 120,45": two integers separated by a comma.
        Assert.Matches("^Text: \d+,\d+$", md.Text)
        Assert.InRange(md.FontSize, 8, 32)
        Click(f, "cmdClear")
        Assert.Equal(0, md.ObjCount(ObjHandle.All))
    End Sub

    <Fact>
    Public Sub StyleAlignmentSizeAndAngle_ApplyToTheCurrentText_AndShowItsValues()
        Dim f = Open("TextEdit.frmTextEdit"), md = MDOf(f)
        md.ObjMove(ObjMove.MoveFirst)
        Ctl(Of RadioButton)(f, "_opHAlign_2").Checked = True
        Ctl(Of RadioButton)(f, "_opVAlign_0").Checked = True
        Ctl(Of RadioButton)(f, "_opTextStyle_1").Checked = True
        Ctl(Of TextBox)(f, "edtSize").Text = "24"
        Ctl(Of TextBox)(f, "edtAngle").Text = "45"
        md.ObjMove(ObjMove.MoveFirst)
        ' The expected string comes from the option indexes _2, _0 and _1, followed by size 24 and
        ' angle 45.
        Assert.Equal("2 0 1 24 45", CInt(md.TextHAlign) & " " & CInt(md.TextVAlign) & " " & CInt(md.TextStyle) & " " & md.FontSize & " " & md.FontOrient)
        Click(f, "cmdNew")
        md.ObjMove(ObjMove.MDLast)
        ' Pumping lets the form update its controls for the new text before they are compared with
        ' it.
        Pump(300)
        md.ObjMove(ObjMove.MDLast)
        Assert.Equal(CStr(CInt(md.FontSize)), Ctl(Of TextBox)(f, "edtSize").Text)
        ' Each radio button must be checked exactly when the text's alignment equals that button's
        ' index.
        Assert.Equal(CInt(md.TextHAlign) = 0, Ctl(Of RadioButton)(f, "_opHAlign_0").Checked)
        Assert.Equal(CInt(md.TextHAlign) = 2, Ctl(Of RadioButton)(f, "_opHAlign_2").Checked)
    End Sub
End Class

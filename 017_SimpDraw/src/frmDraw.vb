' A MetaDraw control gets a hidden text label and nine tagged shapes, each coloured from bits of
' its index and set up as a hotspot. Hotspot events show or hide the label, which names the shape.
' A click on a shape sets an edit mode from that shape's number, then applies the saved fill and a
' random line colour and width. Right-click (with Check1 cleared) or clearing Check1 sets mode 0,
' while checking Check1 sets mode 11 for selecting, moving and resizing.
Option Strict On

Imports BTIS.MetaDraw

Public Class frmDraw

    Private Sub frmDraw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Dim Pt() As Point

        MDraw.EventMask = CType(&H1 + &H2 + _
            &H20, EventMasks)
        MDraw.AddObject(CType(10, ObjectTypes), 5, 5, 300, 55)
        MDraw.FontSize = 12.0!
        MDraw.FontName = "Arial"
        MDraw.FontBold = True
        MDraw.Text = "  Click to paint  "
        ' The label stays hidden until the hotspot handler changes its visibility.
        MDraw.ObjVisible = False

        MDraw.TextColor = Color.FromArgb(0, 0, 0, 0)
        MDraw.TextStyle = CType(2, TextStyle)
        MDraw.TextHAlign = CType(1, TextHAlign)

        ' The label is given new bounds after creation: origin 100,800, size 800 by 180.
        Dim r As Rectangle = New Rectangle(100, 800, 800, 180)
        MDraw.ObjSetBounds(r, CType(0, CoordType))

        For I = 0 To 8
            MDraw.AddObject(CType(I + 1, ObjectTypes), 100 + I * 90, 100, 170 + I * 90, 400)
            MDraw.ObjHotSpot = CType(15, ObjHotSpot)
            ' Red, green and blue come from bits 0, 1 and 3 of I. For example, I=5 gives red 255,
            ' green 0 and blue 0.
            MDraw.FillColor = Color.FromArgb(0, (I And 1) * 255, (I \ 2 And 1) * 255, (I \ 8) * 255)

            Select Case I
            Case 0
                MDraw.ObjTag = "a line"
            Case 1
                MDraw.ObjTag = "a rectangle"
            Case 2
                MDraw.ObjTag = "a rounded rectangle"
            Case 3
                MDraw.ObjTag = "an ellipse"
            Case 4
                MDraw.ObjTag = "an arc"
            Case 5
                MDraw.ObjTag = "a sector"
            Case 6
                MDraw.ObjTag = "a chord"
            Case 7
                ReDim Pt(10)
                MDraw.ObjTag = "a polyline"
                Pt(0).X = 730
                Pt(0).Y = 100
                Pt(1).X = 730
                Pt(1).Y = 400
                Pt(2).X = 765
                Pt(2).Y = 200
                Pt(3).X = 800
                Pt(3).Y = 400
                Pt(4).X = 800
                Pt(4).Y = 100
                ' Only the first 5 points are passed, even though the array holds 11.
                MDraw.ObjSetParams(0, 5, Pt, CType(0, SetParamsFlags))
            Case 8
                ReDim Pt(12)
                MDraw.ObjTag = "a polygon"
                Pt(0).X = 855
                Pt(0).Y = 100
                Pt(1).X = 890
                Pt(1).Y = 400
                Pt(2).X = 820
                Pt(2).Y = 200
                Pt(3).X = 890
                Pt(3).Y = 200
                Pt(4).X = 820
                Pt(4).Y = 400
                Pt(5).X = 855
                Pt(5).Y = 100
                ' The sixth point repeats the first, so the outline ends where it started.
                MDraw.ObjSetParams(0, 6, Pt, CType(0, SetParamsFlags))

            End Select

        Next I

        MDraw.HotSpots = True

        ' Removes the value 8 from the current edit flags.
        MDraw.EditFlags = CType(MDraw.EditFlags - 8, EditFlags)
    End Sub

    Private Sub MDraw_HitObject(ByVal sender As Object, ByVal e As BTIS.MetaDraw.HitObjectEventArgs) Handles MDraw.HitObject
        Dim FillClr As Color

        ' The fill is read before Current changes and is re-applied afterwards.
        FillClr = MDraw.FillColor()
        MDraw.EditMode = CType(MDraw.ObjNumber - 1, EditMode)
        MDraw.Current = CType(4, ObjHandle)

        MDraw.FillColor = FillClr
        MDraw.LineColor = Color.FromArgb(0, CInt(Rnd() * 255), CInt(Rnd() * 255), CInt(Rnd() * 255))
        MDraw.LineWidth = Rnd() * 8
        MDraw.ObjMove(CType(14, ObjMove))
        MDraw.Text = "Use the mouse to draw the object or click right mouse button to change to Select mode"
    End Sub

    Private Sub MDraw_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MDraw.MouseUp
        If Check1.Checked = False Then
            If e.Button = MouseButtons.Right Then MDraw.EditMode = CType(0, EditMode)
        End If
    End Sub

    Private Sub MDraw_OnHotSpot(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles MDraw.OnHotSpot
        Dim ObjStr As String = ""

        ' The tag is read only when the current handle is above 10. Otherwise the label shows no
        ' shape name.
        If MDraw.Current > CType(10, ObjHandle) Then ObjStr = MDraw.ObjTag
        MDraw.ObjMove(CType(14, ObjMove))
        MDraw.ObjVisible = e.State <> CType(1, HotSpot)
        MDraw.Text = "Click to paint " & ObjStr
    End Sub

    Private Sub Check1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Check1.CheckedChanged
        If Check1.Checked = True Then
            ' Sets mode 11 and clears selection on handle 1, matching the select, move or resize
            ' prompt.
            MDraw.EditMode = CType(11, EditMode)
            MDraw.Current = CType(1, ObjHandle)
            MDraw.ObjSelected = False
            MDraw.ObjMove(CType(14, ObjMove))
            MDraw.Text = "Use the mouse to select, move or resize objects"
        Else
            MDraw.EditMode = CType(0, EditMode)
        End If
    End Sub
End Class

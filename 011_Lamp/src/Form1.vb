Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private lLampX As Integer
    Private lLampY As Integer

    Private Sub SetShadowColor(ByVal clrShadow As System.Drawing.Color)
        Call SetSelection(True)

        MetaDraw1.ObjShadowColor = clrShadow
        ' The swatch also seeds the dialog the next time it opens.
        lblShadowColor.BackColor = clrShadow

        MetaDraw1.ObjSelected = False
    End Sub

    ''' <summary>
    ''' Callers select everything, set an Obj property, then clear ObjSelected.
    ''' </summary>
    Private Sub SetSelection(ByVal bSelected As Boolean)
        With MetaDraw1
            .Current = BTIS.MetaDraw.ObjHandle.Group
            .ObjSelected = bSelected

            If (bSelected = True) Then
                .Current = BTIS.MetaDraw.ObjHandle.All
            End If
        End With
    End Sub

    Private Sub SwitchColors()
        Dim clrLight As System.Drawing.Color

        With MetaDraw1
            If rbtnLightOn.Checked = True Then
                .PicBackColor = Color.LightGray
                clrLight = Color.Green
            Else
                .PicBackColor = Color.DarkGray
                clrLight = Color.DarkGreen
            End If

            Call SetSelection(True)

            .FillColor = clrLight
            .LineColor = clrLight
            .TextColor = clrLight
            ' Turning the light off hides every shadow, whatever style is picked.
            .ObjShadow = rbtnLightOn.Checked
            .ObjSelected = False
        End With
    End Sub

    Private Sub btnShadowColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShadowColor.Click
        ' Display the color dialog
        ColorDialog1.Color = lblShadowColor.BackColor
        ' On cancel the dialog keeps the colour set just above, so the current colour is applied
        ' again.
        ColorDialog1.ShowDialog()

        Call SetShadowColor(ColorDialog1.Color)
    End Sub

    Private Sub rbtnLightOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnLightOn.CheckedChanged
        ' Switch colors for light on
        Call SwitchColors()

        ' Draw the shadow
        Call DrawShadow()

        ' Set Mouse Pointer to LAMP image 
        MetaDraw1.MousePointer = BTIS.MetaDraw.MousePointer.Custom18

        ' Set EditMode to View
        cmbEditMode.SelectedItem = "View"
    End Sub

    Private Sub rbtnLightOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnLightOff.CheckedChanged
        ' Checking one radio button unchecks the other, so both handlers run on each toggle.
        ' SwitchColors reads rbtnLightOn, not the sender, so both calls agree.
        Call SwitchColors()
        Call DrawShadow()

        ' Set Mouse Pointer to system image 
        MetaDraw1.MousePointer = BTIS.MetaDraw.MousePointer.Default

        ' Set EditMode to View
        cmbEditMode.SelectedItem = "View"
    End Sub

    Private Sub MetaDraw1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MetaDraw1.MouseMove
        ' Stored even when the light is off, so switching it on casts shadows from the last mouse
        ' position.
        lLampX = e.X
        lLampY = e.Y

        If (rbtnLightOn.Checked = True) Then
            ' Draw the shadow
            Call DrawShadow()
        End If
    End Sub

    Private Sub DrawShadow()
        Dim eShadowStyle As BTIS.MetaDraw.ObjShadow
        Dim fDist As Single
        Dim lObjCtrX As Integer
        Dim lObjCtrY As Integer
        Dim lLampLogX As Integer
        Dim lLampLogY As Integer
        Dim rect As System.Drawing.Rectangle


        ' Set Shadow Style
        If (rbtnShadowStyleNone.Checked = True) OrElse Not rbtnLightOn.Checked Then
            eShadowStyle = BTIS.MetaDraw.ObjShadow.None
        ElseIf (rbtnShadowStyleNormal.Checked = True) Then
            eShadowStyle = BTIS.MetaDraw.ObjShadow.Normal
        End If

        With MetaDraw1
            ' Obtain the coordinates of the LAMP image in terms of the 
            ' MetaDraw logical coordinate system.
            lLampLogX = .ClientToLogicX(lLampX)
            ' The mouse position is in client pixels, but bounds and offsets are in logical units,
            ' so the lamp is converted first.
            lLampLogY = .ClientToLogicY(lLampY)

            ' Set the top object as current
            .Current = BTIS.MetaDraw.ObjHandle.Top

            .ObjMove(BTIS.MetaDraw.ObjMove.GetShadow)

            ' Loop through the metafile stack
            While (.Current > 10)

                ' Obtain the bounds of the object
                rect = .ObjGetBounds(BTIS.MetaDraw.CoordType.Logic)

                ' Compute the center of the object
                lObjCtrX = (rect.Left + rect.Right) / 2
                lObjCtrY = (rect.Top + rect.Bottom) / 2

                ' Compute distance between lamp and object center
                fDist = System.Math.Sqrt((lLampLogX - lObjCtrX) * (lLampLogX - lObjCtrX) + (lLampLogY - lObjCtrY) * (lLampLogY - lObjCtrY))

                ' Check for divide by zero
                If (fDist = 0) Then
                    ' The lamp is placed at the center of the object, 
                    .ObjShadowOfsX = 0
                    .ObjShadowOfsY = 0
                Else
                    ' Calculate the shadow offset for the X and Y coordinates
                    .ObjShadowOfsX = CInt((lObjCtrX - lLampLogX) / fDist * hscShadowOffset.Value)
                    ' Shadow offset is the unit vector from lamp to object centre times the slider
                    ' value (1 to 500). With the lamp at (0,0), centre (300,400) and slider 250,
                    ' the distance is 500 and the offset is (150,200).
                    .ObjShadowOfsY = CInt((lObjCtrY - lLampLogY) / fDist * hscShadowOffset.Value)
                End If

                ' Set the shadow style
                .ObjShadow = eShadowStyle

                ' Move down one object.
                .ObjMove(BTIS.MetaDraw.ObjMove.Up)
            End While
        End With
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Default the Edit Mode to View
        cmbEditMode.SelectedItem = "View"

        ' Do Not Show the built in tool bar
        MetaDraw1.EditFlags = MetaDraw1.EditFlags And Not BTIS.MetaDraw.EditFlags.InPlaceTools
    End Sub

    Private Sub cmbEditMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEditMode.SelectedIndexChanged
        Select Case CStr(cmbEditMode.SelectedItem)
            Case "View"
                ' The pointer is left alone here, so the lamp cursor set by the light-on handler
                ' stays.
                MetaDraw1.EditMode = BTIS.MetaDraw.EditMode.View
            Case "Edit"
                MetaDraw1.EditMode = BTIS.MetaDraw.EditMode.Object Or BTIS.MetaDraw.EditMode.Zoom
                MetaDraw1.MousePointer = BTIS.MetaDraw.MousePointer.Default
            Case "Rotate"
                MetaDraw1.EditMode = BTIS.MetaDraw.EditMode.Rotate Or BTIS.MetaDraw.EditMode.Zoom
                MetaDraw1.MousePointer = BTIS.MetaDraw.MousePointer.Default
        End Select
    End Sub

    Private Sub rbtnShadowStyleNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnShadowStyleNone.CheckedChanged
        Call SetSelection(True)

        MetaDraw1.ObjShadow = BTIS.MetaDraw.ObjShadow.None
        MetaDraw1.ObjSelected = False
    End Sub

    Private Sub rbtnShadowStyleNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnShadowStyleNormal.CheckedChanged
        Call SetSelection(True)

        MetaDraw1.ObjShadow = BTIS.MetaDraw.ObjShadow.Normal
        MetaDraw1.ObjSelected = False
    End Sub

    Private Sub hscShadowOffset_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hscShadowOffset.Scroll
        If (rbtnLightOn.Checked = True) Then
            ' Draw the shadow
            Call DrawShadow()
        End If
    End Sub
End Class

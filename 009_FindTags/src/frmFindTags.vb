''' <summary>
''' Builds a sample drawing of nine tagged objects on load, then lets the user edit and search three
''' tags per object. Clicking the drawing fills the Type, Name and Info boxes from the single
''' selected object, and typing in those boxes writes the tags back through ChangeTag. The search
''' button runs a tag search that selects the matches and starts Timer1, which blinks the selected
''' objects by toggling their visibility through the shared VisFlag field. A mouse press on the
''' drawing stops the blinking and leaves the objects shown.
''' </summary>
Public Class frmFindTags

    ''' <summary>
    ''' Visibility last applied to the blinking objects. The search sets it True so the first tick
    ''' hides them, and MouseDown reads it to decide whether one more toggle is needed to show them
    ''' again.
    ''' </summary>
    Private VisFlag As Boolean

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pts() As Point
        ReDim pts(6)

        Randomize()

        '
        'Example of tag usage
        '
        MDraw.Current = 4

        MDraw.FillColor = Color.White

        ' Each AddObject is followed directly by its three tag writes, before the next object is
        ' added. The same Type, Name and Info keys are the ones the edit boxes and the search use.
        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdLine, 50, 100, 200, 300)
        MDraw.ObjTags("Type") = "Simple Line"
        MDraw.ObjTags("Name") = "Straight line"
        MDraw.ObjTags("Info") = "a line"
        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdRect, 250, 100, 400, 300)
        MDraw.ObjTags("Type") = "Rectangle"
        MDraw.ObjTags("Name") = "Stratched square"
        MDraw.ObjTags("Info") = "Almost rectangle"
        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdRoundRect, 450, 100, 600, 300)
        MDraw.ObjTags("Type") = "Rounded Rectangle"
        MDraw.ObjTags("Name") = "Almost rectangle"
        MDraw.ObjTags("Info") = "Rounded corners"

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdEllipse, 650, 100, 800, 300)
        MDraw.ObjTags("Type") = "Ellipse"
        MDraw.ObjTags("Name") = "Ellipse"
        MDraw.ObjTags("Info") = "Stratched circle"

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdArc, 50, 350, 200, 550)
        MDraw.ObjTags("Type") = "Arc"
        MDraw.ObjTags("Name") = "a piece of circle"
        MDraw.ObjTags("Info") = "Curved line"

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdSector, 250, 350, 400, 550)
        MDraw.ObjTags("Type") = "Sector"
        MDraw.ObjTags("Name") = "a piece of pie"
        MDraw.ObjTags("Info") = "Looks like a pie"

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdPolyline, 450, 350, 600, 550)
        MDraw.ObjTags("Type") = "Polyline"
        MDraw.ObjTags("Name") = "This is 'W'"
        MDraw.ObjTags("Info") = "Many lines"

        ' The five points trace a W: down the left side to 450,550, up to 525,400, down to 600,550
        ' and back up to 600,350.
        pts(0).X = 450 : pts(0).Y = 350
        pts(1).X = 450 : pts(1).Y = 550
        pts(2).X = 525 : pts(2).Y = 400
        pts(3).X = 600 : pts(3).Y = 550
        pts(4).X = 600 : pts(4).Y = 350
        ' Only the first five of the seven array slots are passed here, because the count is 5.
        ' The star below uses six.
        MDraw.ObjSetParams(0, 5, pts, BTIS.MetaDraw.SetParamsFlags.mdNone)

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdPolygon, 650, 350, 800, 550)
        MDraw.ObjTags("Type") = "Polygone"
        MDraw.ObjTags("Name") = "This is a star"
        MDraw.ObjTags("Info") = "Free form"

        ' Six points draw a five-pointed star, and the sixth repeats the first, 725,350, to close
        ' the outline.
        pts(0).X = 725 : pts(0).Y = 350
        pts(1).X = 800 : pts(1).Y = 550
        pts(2).X = 650 : pts(2).Y = 400
        pts(3).X = 800 : pts(3).Y = 400
        pts(4).X = 650 : pts(4).Y = 550
        pts(5).X = 725 : pts(5).Y = 350
        MDraw.ObjSetParams(0, 6, pts, BTIS.MetaDraw.SetParamsFlags.mdNone)

        MDraw.AddObject(BTIS.MetaDraw.ObjectTypes.mdText, 100, 650, 300, 750)
        MDraw.Text = "After selecting an object, you can assign up to 3 tags." & vbCrLf & vbCrLf & _
            "You can then search based on Tag names (Type, Name, Info) or accross all tags (*)"
        MDraw.ObjTags("Type") = "MultiLine Text"
        MDraw.ObjTags("Name") = "Status line"
        MDraw.ObjTags("Info") = "Help string"
        MDraw.TextStyle = BTIS.MetaDraw.TextStyle.mdTextFrame
        MDraw.TextHAlign = BTIS.MetaDraw.TextHAlign.mdTextHLeft
        MDraw.FontSize = 10
        ' Rectangle takes a width and height, so the frame set here spans x 100 to 800 and y 650
        ' to 950 in model coordinates.
        MDraw.ObjSetBounds(New Rectangle(100, 650, 700, 300), BTIS.MetaDraw.CoordType.mdModelCoord)

        '
        'Return control to the user
        '
        MDraw.Current = 1
        MDraw.ObjSelected = False
        ' Removes moving, inserting and resizing from the edit flags, so the user can select and
        ' tag objects but not change the drawing.
        MDraw.EditFlags = MDraw.EditFlags - BTIS.MetaDraw.EditFlags.mdEditMove - _
            BTIS.MetaDraw.EditFlags.mdEditInsert - BTIS.MetaDraw.EditFlags.mdEditSize

    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim flags As Short
        Dim tagname As String
        Dim tagval As String
        Dim foundOne As Short

        '
        'First clear any selected objecgts
        '
        MDraw.Current = 1
        MDraw.ObjSelected = False
        MDraw.ObjVisible = True

        '
        'Evaluate the search parameters
        '
        flags = &H4000%
        If chkFullString.CheckState Then
            flags = flags + &H1000%
        End If
        If chkMatchCase.CheckState Then
            flags = flags + &H2000%
        End If
        tagname = txtTagName.Text
        tagval = txtTagVal.Text
        '
        'Set the Current object to 0 before calling FindObjectTags,
        'it will begin the search with the current + 1
        '
        MDraw.Current = 0

        '
        'Automatically select any found objects
        '
        MDraw.EditMode = BTIS.MetaDraw.EditMode.mdNone
        foundOne = MDraw.FindObjectTags(tagname, tagval, flags)
        ' Any hit starts the blink timer. VisFlag is set True first so that the first tick toggles
        ' the found objects to hidden.
        If (foundOne > 0) Then
            VisFlag = True
            Timer1.Enabled = True
        Else
            MsgBox("No objects found")
        End If
    End Sub

    Private Sub MDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDraw.Click
        Dim enaFlag As Boolean

        ' A search leaves EditMode at none, so a click restores select mode before the selection
        ' is read.
        If (MDraw.EditMode <> BTIS.MetaDraw.EditMode.mdSelect) Then
            MDraw.EditMode = BTIS.MetaDraw.EditMode.mdSelect
        End If

        enaFlag = False
        ' ObjCount(2) is treated as the number of selected objects, and only exactly one selected
        ' object enables the tag boxes.
        Select Case (MDraw.ObjCount(2))
            Case 1
                MDraw.ObjMove(10) 'to make sure
                '
                'Single object, enable the tag controls added to the 
                'designer
                '
                txtType.Text = MDraw.ObjTags("Type")
                txtName.Text = MDraw.ObjTags("Name")
                txtInfo.Text = MDraw.ObjTags("Info")
                enaFlag = True
            Case 0
                ' Filling the boxes fires their TextChanged handlers, but ChangeTag writes only
                ' when exactly one object is selected, so these placeholder words never become
                ' tags.
                txtType.Text = "There are"
                txtName.Text = "no selected"
                txtInfo.Text = "objects"
            Case Else
                txtType.Text = "More than"
                txtName.Text = "one selected"
                txtInfo.Text = "object"
        End Select
        txtType.Enabled = enaFlag
        txtName.Enabled = enaFlag
        txtInfo.Enabled = enaFlag

    End Sub

    Private Sub MDraw_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDraw.GotFocus
        '
        'Comming back from a Modal dialog, Make sure no objects are selected
        '
        MDraw.Current = 1
        MDraw.ObjSelected = False
    End Sub

    Private Sub MDraw_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MDraw.MouseDown
        '
        ' Allow removal of selection animation
        '
        If (Not VisFlag) Then
            Timer1_Tick(Timer1, New EventArgs)
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        '
        'Toggle visibility of selected objects
        '
        If (MDraw.ObjCount(2) > 0) Then
            MDraw.Current = 2 ' Set Current to selected objects
        Else
            If (MDraw.Current < 10) Then
                Exit Sub ' No objects selected, exit if nothing was previously selected
            End If
        End If
        VisFlag = Not (VisFlag)
        MDraw.ObjVisible = VisFlag
    End Sub

    '
    'Tag management routines
    '
    Private Sub ChangeTag(ByVal TagName As String, ByVal TagVal As String)
        ' This guards every write, so edits in the boxes change tags only when a single object is
        ' selected. ObjMove(10) runs first, as in the click handler, before the tag is set.
        If (MDraw.ObjCount(2) = 1) Then
            MDraw.ObjMove(10)
            MDraw.ObjTags(TagName) = TagVal
        End If
    End Sub

    ''' <summary>
    ''' Each box writes its own tag key on every text change, including the changes made when the
    ''' click handler fills the boxes.
    ''' </summary>
    Private Sub txtInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInfo.TextChanged
        ChangeTag("Info", txtInfo.Text)
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ChangeTag("Name", txtName.Text)
    End Sub

    Private Sub txtType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtType.TextChanged
        ChangeTag("Type", txtType.Text)
    End Sub
End Class

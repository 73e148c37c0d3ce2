' Fills a combo box with drawing-object type values and loads a metafile from the assembly's
' embedded resources into the MetaDraw1 control. Its buttons then add randomly placed objects of
' the chosen type, give random attributes or bounds to the selected objects (or to a fallback
' object when none are selected), clear the drawing, or quit. The Change handler keeps the
' object-count label current. All randomness comes from Rnd, seeded once in Load. Option Strict
' Off is needed for the late-bound SelectedItem access and the implicit Double-to-Integer and
' Integer-to-enum conversions.
Option Strict Off

Imports BTIS.MetaDraw

Partial Public Class Form1

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

    ''' <summary>
    ''' Wraps an ObjectTypes value so the combo box shows it as "number - name". CStr gives the
    ''' numeric value and ToString gives the enum member name, so value 3 appears as "3 - " followed
    ''' by its name.
    ''' </summary>
    Private Structure MetaDrawObjType
        Public ObjTypeIndex As BTIS.MetaDraw.ObjectTypes
        Public Overrides Function ToString() As String
            Return CStr(ObjTypeIndex) & " - " & ObjTypeIndex.ToString
        End Function
    End Structure

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' NewObject is a structure, so each Items.Add boxes a separate copy. Reusing the one
        ' variable therefore leaves every combo item with its own value.
        Dim NewObject As MetaDrawObjType
        Dim image As IO.Stream
        Randomize() ' Initialize the random-number generator.

        ' Integers are assigned straight to the enum field. The offered values are not contiguous.
        ' btnAdd_Click adds extra setup only for 3, 5 to 10, 14 and 22.
        NewObject.ObjTypeIndex = 1
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 2
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 3
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 4
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 5
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 6
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 7
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 8
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 9
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 10
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 12
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 14
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 22
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 30
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 31
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 32
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 33
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 34
        cmbObjType.Items.Add(NewObject)
        NewObject.ObjTypeIndex = 35
        cmbObjType.Items.Add(NewObject)

        ' Index 1 is the second item, so type 2 starts out selected, not type 1.
        cmbObjType.SelectedIndex = 1
        ' The stream is read from the manifest resources under this name and closed as soon as
        ' LoadPicture returns.
        image = Me.GetType.Module.Assembly.GetManifestResourceStream("Create.Image.WMF")
        MetaDraw1.LoadPicture(image, 1)
        image.Close()
    End Sub

    '************************************************************************
    '   Purpose: Click this button to add a new object of a selected type.
    '
    '   Params:
    '************************************************************************
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim ptArray() As Point ' Array of Points.
        Dim rLeft, rRight, rTop, rBottom As Integer ' The four corners of the random rect.
        Dim Rect As Rectangle
        Dim ObjectType As Integer

        MetaDraw1.Current = 1 ' Start a new object.

        MetaDraw1.ObjSelected = False ' Unselect any objects.

        ' Get four random numbers.
        rLeft = Int(Rnd() * MetaDraw1.PicWidth)
        ' Rnd is in [0,1), so each coordinate lies from 0 up to just under the picture width or
        ' height.
        rRight = Int(Rnd() * MetaDraw1.PicWidth)
        rTop = Int(Rnd() * MetaDraw1.PicHeight)
        rBottom = Int(Rnd() * MetaDraw1.PicHeight)

        ' Enforces a minimum width of PicWidth/20. For example, with PicWidth 1000, rLeft 500 and
        ' rRight 520, the gap of 20 is under 50, so rLeft becomes 470. If rRight were 30, rLeft
        ' would become -20. That is below PicLeft, so rLeft is pinned there and rRight becomes 50.
        If Math.Abs(rRight - rLeft) < (MetaDraw1.PicWidth / 20) Then
            rLeft = rRight - (MetaDraw1.PicWidth / 20)
            If rLeft < MetaDraw1.PicLeft Then
                rLeft = MetaDraw1.PicLeft
                rRight = MetaDraw1.PicWidth / 20
            End If
        End If

        ' Applies the same minimum size vertically, using PicHeight/20 and PicTop.
        If Math.Abs(rBottom - rTop) < (MetaDraw1.PicHeight / 20) Then
            rTop = rBottom - (MetaDraw1.PicHeight / 20)
            If rTop < MetaDraw1.PicTop Then
                rTop = MetaDraw1.PicTop
                rBottom = MetaDraw1.PicHeight / 20
            End If
        End If
        ' Put the corners in order
        If rLeft < rRight Then
            Rect.X = rLeft
        Else
            Rect.X = rRight
        End If
        If rTop < rBottom Then
            Rect.Y = rTop
        Else
            Rect.Y = rBottom
        End If
        Rect.Width = Math.Abs(rLeft - rRight)
        Rect.Height = Math.Abs(rTop - rBottom)
        ' Turn it into a rectangle.
        ' Save into the variable RECT.

        ' Get the objecttype value from the combo box.
        ObjectType = cmbObjType.SelectedItem.ObjTypeIndex()

        ' The object is added first so that the cases below act on it. Case 3 reads back its
        ' ObjLeft, ObjRight, ObjTop and ObjBottom.
        MetaDraw1.AddObject(ObjectType, Rect)
        Select Case ObjectType
            'Add points to the poly's.
            Case 3
                ReDim ptArray(0)
                ' Produces one point whose offsets lie within the new object's own width and
                ' height. The count passed below is 1.
                ptArray(0).X = CInt(Int(Rnd() * Math.Abs(MetaDraw1.ObjRight - MetaDraw1.ObjLeft)))
                ptArray(0).Y = CInt(Int(Rnd() * Math.Abs(MetaDraw1.ObjBottom - MetaDraw1.ObjTop)))

                MetaDraw1.ObjSetParams(0, 2 - 1, ptArray)
            Case 5, 6, 7
                ReDim ptArray(1)
                ' Produces two points, each within the upper-left quarter of the picture (0 up to
                ' PicWidth/2 and PicHeight/2).
                ptArray(0).X = CInt(Int(Rnd() * MetaDraw1.PicWidth / 2))
                ptArray(0).Y = CInt(Int(Rnd() * MetaDraw1.PicHeight / 2))

                ptArray(1).X = CInt(Int(Rnd() * MetaDraw1.PicWidth / 2))
                ptArray(1).Y = CInt(Int(Rnd() * MetaDraw1.PicHeight / 2))

                MetaDraw1.ObjSetParams(0, 3 - 1, ptArray)
            Case 8
                Dim n As Integer
                ' n ranges from 2 to PicWidth/5 + 1. The array holds n + 1 points.
                n = Int(Rnd() * MetaDraw1.PicWidth / 5) + 2
                ReDim ptArray(n)

                For i As Integer = 0 To n
                    ' X is spaced evenly from 0 to PicWidth using floating-point division. For
                    ' example, with n 4 and PicWidth 1000, X takes the values 0, 250, 500, 750 and
                    ' 1000.
                    ptArray(i).X = CInt(i / n * MetaDraw1.PicWidth)
                    ptArray(i).Y = CInt(Int(Rnd() * MetaDraw1.PicHeight))
                Next
                MetaDraw1.ObjSetParams(0, n + 1, ptArray)
            Case 9, 14
                Dim n As Integer
                ' The fixed 51-slot array always has room, because n is at most 49 and the loop
                ' writes indices 0 through n.
                ReDim ptArray(50)
                n = Int(Rnd() * 48) + 2

                For i As Integer = 0 To n
                    ptArray(i).X = CInt(Int(Rnd() * MetaDraw1.PicWidth))
                    ptArray(i).Y = CInt(Int(Rnd() * MetaDraw1.PicHeight))
                Next

                MetaDraw1.ObjSetParams(0, n, ptArray)
            Case 10
                MetaDraw1.Text = "A Text"
                ' The size is negative and lies between PicHeight/20 and 3*PicHeight/20 in
                ' magnitude. With PicHeight 1000, that is between -50 and -150.
                MetaDraw1.FontSize = -(Rnd() * MetaDraw1.PicHeight / 10 + (MetaDraw1.PicHeight / 20))
                ' The offsets range from -2/3 to +1/3 of the picture width and height, so the text
                ' tends to move up and left.
                MetaDraw1.MoveObjects(CInt(MetaDraw1.PicWidth / 3 - Rnd() * MetaDraw1.PicWidth), CInt(MetaDraw1.PicHeight / 3 - Rnd() * MetaDraw1.PicHeight), 12288)
            Case 22
                ' Picks a value from 0 to 10.
                MetaDraw1.LinkStyle(3) = CInt(Int(Rnd() * 11))
            Case Else
        End Select
    End Sub

    '************************************************************************
    '   Purpose: Remove all objects from the draw object
    '
    '   Params:
    '************************************************************************    
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' The label is reset here directly, in the same "Total Objects: n" format that the Change
        ' handler writes.
        MetaDraw1.Clear()
        lblInfo.Text = "Total Objects: 0"
    End Sub


    '************************************************************************
    '   Purpose: Keep track of the total number of objects in the draw control.
    '
    '   Params:
    '************************************************************************
    Private Sub MetaDraw1_Change(ByVal sender As Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles MetaDraw1.Change
        ' Only change type 2 refreshes the count. Other change types leave the label unchanged.
        If e.Type = 2 Then
            lblInfo.Text = "Total Objects: " & MetaDraw1.ObjCount(1)
        End If
    End Sub

    '************************************************************************
    '   Purpose: Get out of here.
    '
    '   Params:
    '************************************************************************
    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        End
    End Sub

    '************************************************************************
    '   Purpose: Click this button to change the attributes of the selected objects.
    '
    '   Params:
    '************************************************************************
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        ' Any failing assignment below is skipped, and the remaining properties are still set.
        On Error Resume Next
        If MetaDraw1.ObjCount(2) > 0 Then
            MetaDraw1.Current = 2 ' We do have selected objects. Make them the current selection.
        Else
            ' If no objects selected then set current to last.
            MetaDraw1.ObjMove(15)
        End If
        MetaDraw1.BackStyle = CInt(Int(Rnd() + 0.5)) ' 50% chance of having a background.
        ' The value is below &H1000000, so the top (alpha) byte passed to FromArgb is always zero
        ' and only the RGB bytes vary.
        MetaDraw1.BackColor = System.Drawing.Color.FromArgb(Int(Rnd() * &H1000000))
        MetaDraw1.LineStyle = CInt(Int(Rnd() * 7))
        ' The line width ranges from 0 to 19, and the line style above ranges from 0 to 6.
        MetaDraw1.LineWidth = Int(Rnd() * 20)
        MetaDraw1.LineColor = System.Drawing.Color.FromArgb(Int(Rnd() * &H1000000))
        MetaDraw1.TextColor = System.Drawing.Color.FromArgb(Int(Rnd() * &H1000000))
        MetaDraw1.FillColor = System.Drawing.Color.FromArgb(Int(Rnd() * &H1000000))
    End Sub

    '************************************************************************
    '   Purpose: Click this button to change the bounds of the selected objects.
    '
    '   Params:
    '************************************************************************
    Private Sub btnBounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBounds.Click
        Dim rLeft, rRight, rTop, rBottom, Temp As Integer
        Dim Rect As Rectangle

        ' Errors are ignored, so a failed ObjMove or ObjSetBounds call leaves the drawing
        ' unchanged without any message.
        On Error Resume Next
        If MetaDraw1.ObjCount(2) > 0 Then
            MetaDraw1.ObjMove(10)
        Else
            MetaDraw1.ObjMove(15)
        End If
        rLeft = Int(Rnd() * MetaDraw1.PicWidth)
        rRight = Int(Rnd() * MetaDraw1.PicWidth)
        rTop = Int(Rnd() * MetaDraw1.PicHeight)
        rBottom = Int(Rnd() * MetaDraw1.PicHeight)
        ' The swaps guarantee left <= right and top <= bottom before the minimum-size checks run.
        If rRight < rLeft Then
            Temp = rLeft
            rLeft = rRight
            rRight = Temp
        End If
        If rBottom < rTop Then
            Temp = rTop
            rTop = rBottom
            rBottom = Temp
        End If
        ' Enforces a minimum width of PicWidth/15. With PicWidth 1500, the minimum is 100. A
        ' narrow rectangle with left 400 (past 187.5) grows leftward to 350. One with left 50 and
        ' right 80 grows rightward to 150.
        If rRight - rLeft < MetaDraw1.PicWidth / 15 Then
            If rLeft > MetaDraw1.PicWidth / 8 Then
                rLeft = rRight - MetaDraw1.PicWidth / 15
            Else
                rRight = rLeft + MetaDraw1.PicWidth / 15
            End If
        End If
        If rBottom - rTop < MetaDraw1.PicHeight / 15 Then
            If rTop > MetaDraw1.PicHeight / 8 Then
                rTop = rBottom - MetaDraw1.PicHeight / 15
            Else
                rBottom = rTop + MetaDraw1.PicHeight / 15
            End If
        End If
        ' The width and height are non-negative because of the swaps above.
        Rect = New Rectangle(rLeft, rTop, rRight - rLeft, rBottom - rTop)
        MetaDraw1.ObjSetBounds(Rect, 0)
    End Sub

End Class

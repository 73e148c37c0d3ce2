' Lets the user create and edit text objects in a drawing control, either by mouse or with random
' settings. Load places a sample text object and fills the option button arrays. The command
' buttons switch the edit mode, add a random object or clear the picture. The angle and size boxes
' and the style and alignment option groups write their values to the control and then call
' CurrentObject_UpdateUI. Every input handler and the timer act only while Changing is False, and
' the timer enables the input frames only while the picture holds at least one object.
Option Strict Off
Option Explicit On
Imports BTIS.MetaDraw
Partial Public Class frmTextEdit
    ''' <summary>
    ''' Guard flag read by every input handler and by the timer, which do nothing while it is True.
    ''' </summary>
    Private Changing As Boolean
    ''' <summary>
    ''' Filled with the designer's option buttons in Load.
    ''' </summary>
    Dim opHAlign(3) As System.Windows.Forms.RadioButton
    Dim opVAlign(3) As System.Windows.Forms.RadioButton
    Dim opTextStyle(3) As System.Windows.Forms.RadioButton
    Private Sub frmTextEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ar As Rectangle
        'initialize option button arrays
        opHAlign(0) = _opHAlign_0
        opHAlign(1) = _opHAlign_1
        opHAlign(2) = _opHAlign_2
        opVAlign(0) = _opVAlign_0
        opVAlign(1) = _opVAlign_1
        opVAlign(2) = _opVAlign_2
        opVAlign(3) = _opVAlign_3
        opTextStyle(0) = _opTextStyle_0
        opTextStyle(1) = _opTextStyle_1
        opTextStyle(2) = _opTextStyle_2
        'insert a text object to show as an example
        MDraw.AddObject(ObjectTypes.Text, 200, 100, 800, 300)
        ' The text uses vbCrLf pairs to make blank lines, and it is shown as several lines because
        ' TextStyle is set to Multi below.
        MDraw.Text = "Use the 'Add' button to create a text object by mouse. " & vbCrLf + vbCrLf +
                    "Use the 'Random' button to create a random text programatically" & vbCrLf + vbCrLf +
                    "Use Edit button to setup text options"

        MDraw.ObjSelected = False 'deselect all
        MDraw.TextStyle = TextStyle.Multi
        MDraw.TextHAlign = TextHAlign.Center
        MDraw.TextVAlign = TextVAlign.VCenter
        MDraw.FontSize = 10

        ' This rectangle gives the object's final placement: 600 wide and 450 high, starting at
        ' (200,100).
        ar.X = 200 : ar.Y = 100 : ar.Width = 600 : ar.Height = 450
        MDraw.ObjSetBounds(ar)
        MDraw.ObjStatus = ObjStatus.ShowHandles
        ' Copies the size back into the box while Changing is still False, so edtSize_TextChanged
        ' runs once and writes the same value.
        edtSize.Text = CStr(MDraw.FontSize)
        Changing = False 'helps avoid null events when form first loads
    End Sub
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        MDraw.EditMode = EditMode.InsertText
    End Sub
    Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
        MDraw.EditMode = EditMode.EditText
    End Sub
    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        Dim x, y As Integer
        ' Rnd is in [0,1), so each coordinate lies within the picture; for example, a PicWidth of
        ' 1000 and an Rnd of 0.4567 gives CInt(456.7) = 457.
        x = CInt(MDraw.PicWidth * Rnd()) : y = CInt(MDraw.PicHeight * Rnd()) 'calculate random x,y
        ' The same point is given for both corners, so the object starts with no extent.
        MDraw.AddObject(ObjectTypes.Text, x, y, x, y) 'insert a text object at x,y
        MDraw.Text = "Text: " & x & "," & y
        ' The size falls from 8 to just under 32; with Option Strict Off, the Double is converted
        ' when it is assigned.
        MDraw.FontSize = 8 + Rnd() * 24
        ' CInt rounds 2*Rnd, so values below 0.5 give 0, values up to 1.5 give 1 and higher values
        ' give 2; 1 comes up about half the time.
        MDraw.TextHAlign = CInt(2 * Rnd())
        MDraw.TextVAlign = CInt(3 * Rnd())
        MDraw.TextStyle = CInt(2 * Rnd())
        MDraw.ObjStatus = ObjStatus.ShowHandles 'show object handles
        ' Both offsets are reset to zero before MoveObjects, and the two flags are combined
        ' bitwise.
        x = 0
        y = 0 'center obj
        MDraw.MoveObjects(x, y, MoveFlags.Rotate Or MoveFlags.Size)
    End Sub
    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        MDraw.Clear()
    End Sub
    Private Sub edtAngle_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles edtAngle.TextChanged
        On Error Resume Next
        ' Val reads only the leading number, so "45deg" sets 45 and "abc" sets 0.
        If Changing = False Then MDraw.FontOrient = Val(edtAngle.Text) : CurrentObject_UpdateUI()
    End Sub
    Private Sub edtSize_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles edtSize.TextChanged
        On Error Resume Next
        ' A non-numeric entry makes CInt raise an error, which On Error Resume Next swallows, so
        ' no new size is assigned.
        If Changing = False Then MDraw.FontSize = CInt(edtSize.Text) : CurrentObject_UpdateUI()
    End Sub
    Private Sub Form1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' The key is turned into its code and back. A code of zero marks the keystroke as handled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        MDraw.Refresh()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub _opTextStyle_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _opTextStyle_0.CheckedChanged, _opTextStyle_1.CheckedChanged, _opTextStyle_2.CheckedChanged
        opTextStyle_Update()
    End Sub
    Private Sub _opHAlign_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _opHAlign_0.CheckedChanged, _opHAlign_1.CheckedChanged, _opHAlign_2.CheckedChanged
        opHAlign_Update()
    End Sub
    Private Sub _opVAlign_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _opVAlign_0.CheckedChanged, _opVAlign_1.CheckedChanged, _opVAlign_2.CheckedChanged, _opVAlign_3.CheckedChanged
        opVAlign_Update()
    End Sub
    Private Sub opTextStyle_Update()
        'convert option buttons into TextStyleConstants
        'number
        If Changing = False Then
            ' The first checked button wins, and if neither of the first two is checked the value
            ' falls to 2. IIf returns an Object, so CInt converts it.
            MDraw.TextStyle = CInt(IIf(_opTextStyle_0.Checked = True, 0,
                            IIf(_opTextStyle_1.Checked = True, 1, 2)))
            CurrentObject_UpdateUI()
        End If
    End Sub
    Private Sub opHAlign_Update()
        'convert option buttons into TextHAlignConstants
        'number
        If Changing = False Then
            MDraw.TextHAlign = CInt(IIf(_opHAlign_0.Checked = True, 0,
                            IIf(_opHAlign_1.Checked = True, 1, 2)))
            CurrentObject_UpdateUI()
        End If
    End Sub
    Private Sub opVAlign_Update()
        'convert option buttons into TextVAlignConstants
        'number
        If Changing = False Then
            ' The same cascade, with four buttons: 0 to 3, and 3 when none of the first three is
            ' checked.
            MDraw.TextVAlign = CInt(IIf(_opVAlign_0.Checked = True, 0,
                            IIf(_opVAlign_1.Checked = True, 1,
                            IIf(_opVAlign_2.Checked = True, 2, 3))))
            CurrentObject_UpdateUI()
        End If
    End Sub
    Private Sub MDraw_Change(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles MDraw.Change
        On Error Resume Next
        ' Only changes to the current object or to its UI refresh the panel, and other change
        ' types are ignored.
        Select Case e.Type
            Case ChangeType.CurrentObject, ChangeType.CurrentObjectUI
                CurrentObject_UpdateUI()
        End Select
    End Sub
    Private Sub MDraw_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MDraw.KeyPress
        MDraw.Refresh()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Changing = False Then
            'updating the UI in short time intervals can cause unwanted processor usage
            'the app periodically tests that there's at least one text object in the pic and
            'if theres at least one then updates the UI
            If MDraw.ObjCount(ObjHandle.All) > 0 Then
                ' This branch is where the frames and edit boxes are switched on or off, depending
                ' on the object count.
                Frame1.Enabled = True
                Frame2.Enabled = True
                Frame3.Enabled = True
                edtAngle.Enabled = True
                edtSize.Enabled = True
            Else
                Frame1.Enabled = False
                Frame2.Enabled = False
                Frame3.Enabled = False
                edtAngle.Enabled = False
                edtSize.Enabled = False
            End If
            ' Runs on every tick, whether or not objects exist.
            CurrentObject_UpdateUI()
        End If
    End Sub
End Class

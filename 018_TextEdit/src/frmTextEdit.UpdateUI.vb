Option Strict Off
Option Explicit On
Imports BTIS.MetaDraw
Partial Public Class frmTextEdit
    ''' <summary>Shows the current text object's style, alignments, size and angle in the controls.</summary>
    Private Sub CurrentObject_UpdateUI()
        If MDraw.ObjType <> ObjectTypes.Text Then Exit Sub
        Dim wasChanging As Boolean = Changing
        ' The earlier value of Changing is restored afterward rather than cleared, so a nested
        ' call leaves an enclosing caller's flag set.
        Changing = True
        ' The index is clamped to the last option button: TextStyle And 3 gives 0 to 3, and 3 maps
        ' to button 2.
        opTextStyle(Math.Min(MDraw.TextStyle And 3, 2)).Checked = True
        opHAlign(Math.Min(CInt(MDraw.TextHAlign), 2)).Checked = True
        opVAlign(Math.Min(CInt(MDraw.TextVAlign), 3)).Checked = True
        ' A box that has focus keeps what the user is typing.
        If Not edtSize.Focused Then edtSize.Text = CStr(CInt(MDraw.FontSize))
        If Not edtAngle.Focused Then edtAngle.Text = CStr(CInt(MDraw.FontOrient))
        Changing = wasChanging
    End Sub
End Class

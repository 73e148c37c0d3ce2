' Shows a MetaDraw canvas whose links are recolored, restyled, resized and moved, either from
' buttons, from a timer that runs a random button action on each tick, or from combo boxes bound
' to the selected link. Button actions first narrow the selection to links with SelectOnlyLinks,
' then set properties through mdAll so they reach the whole selection, then call UpdateComboBoxes.
' UpdateComboBoxes reads the selected link back into the combos, and the color handler is detached
' meanwhile so the refresh does not write colors back.
Option Explicit On 
Imports BTIS.MetaDraw

Public Class frmLinkDemo

    ''' <summary>
    ''' Values and names both come in the enum's value order, so one index picks a color here and
    ''' its name in m_arrColorNames; cbColor relies on this.
    ''' </summary>
    Dim m_arrColorValues As Array = [Enum].GetValues(GetType(KnownColor))
    Dim m_arrColorNames As Array = [Enum].GetNames(GetType(KnownColor))

    Public Sub New()
        InitializeComponent()
        ' btnLnkStyle_Click is wired here rather than by a Handles clause; the timer also calls it
        ' directly.
        AddHandler btnLnkStyle.Click, AddressOf btnLnkStyle_Click
    End Sub

    Private Sub frmLinkDemo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The color list must be filled before UpdateComboBoxes sets cbColor.SelectedIndex.
        InitComboBoxes()
        UpdateComboBoxes()
    End Sub

    Private Sub InitComboBoxes()
        ' Initialize the color combo box on the fly
        cbColor.Items.Clear()
        cbColor.Items.AddRange(CType(m_arrColorNames, Object()))
    End Sub

    Private Sub UpdateComboBoxes()
        Dim j As Integer
        Dim bEnable As Boolean
        Dim clrLine As Color

        bEnable = False

        ' The combos are filled and enabled only when something is selected and the selection
        ' reports itself as a link; otherwise all four are disabled.
        If (MDraw.ObjCount(mdAll) > 0) AndAlso (MDraw.ObjType = mdLink) Then
            ' Index 0 is kept when the line color matches no known color. If several entries
            ' match, the last one wins. The handler is detached meanwhile, so showing the color
            ' does not recolor the link.
            clrLine = MDraw.LineColor
            RemoveHandler cbColor.SelectedIndexChanged, AddressOf cbColor_SelectedIndexChanged
            cbColor.SelectedIndex = 0
            For j = 0 To m_arrColorValues.Length - 1
                If (clrLine.ToArgb() = _
                       Color.FromKnownColor(CType(m_arrColorValues(j), KnownColor)).ToArgb()) Then
                    cbColor.SelectedIndex = j
                End If
            Next j
            AddHandler cbColor.SelectedIndexChanged, AddressOf cbColor_SelectedIndexChanged

            ' The style index is the LinkStyle value itself, so cbStyle's items must follow the
            ' enum order; only the start end is shown.
            cbStyle.SelectedIndex = CInt(MDraw.LinkStyle(mdStart))
            cbWidth.Text = CStr(MDraw.LinkWidth(mdStart))
            cbHeight.Text = CStr(MDraw.LinkLength(mdStart))

            bEnable = True
        End If
        cbColor.Enabled = bEnable
        cbStyle.Enabled = bEnable
        cbWidth.Enabled = bEnable
        cbHeight.Enabled = bEnable
    End Sub

    Private Sub SelectOnlyLinks()
        ' MetaDraw by default maintains links to objects
        ' Make sure we don't move any of the objects
        ' that have links attached.  Select all objects
        ' but move links only
        If MDraw.ObjCount(mdAll) <> 0 Then
            ' Unselect every selected object that is not a link
            MDraw.ObjMove(mdFirstSelected)
            ' The walk starts at the first selected object and steps with mdNext until Current is
            ' no longer above mdMaxObjects, leaving only links selected.
            Do While MDraw.Current > mdMaxObjects
                If (MDraw.ObjType <> mdLink) Then
                    MDraw.ObjSelected = False
                End If
                MDraw.ObjMove(mdNext)
            Loop
        End If
        ' With nothing selected, a random object number from 0 to 11 is tried; a non-link sends
        ' the search back to the first object, and the outer loop repeats until something is
        ' selected.
        Do While MDraw.ObjCount(mdAll) = 0
            ' Nothing selected - pick a link at random
            MDraw.ObjNumber = CInt(Int(Rnd() * 12!))
            Do While MDraw.Current > mdMaxObjects
                ' Select only links
                If (MDraw.ObjType = mdLink) Then
                    MDraw.ObjSelected = True
                    Exit Do
                End If
                MDraw.ObjMove(mdFirst)
            Loop
        Loop
        ' Addressing mdAll makes the caller's next property sets apply to every selected link at
        ' once.
        MDraw.Current = mdAll
    End Sub

    Private Sub MDraw_Change(ByVal sender As Object, _
            ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles MDraw.Change
        Select Case e.Type
            Case mdCurrentRect
                UpdateComboBoxes()
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim choice As Single

        ' Select all objects and unselect them
        MDraw.Current = mdAllObjects
        ' With the selection empty, SelectOnlyLinks and btnMove_Click each pick a fresh random
        ' object.
        MDraw.ObjSelected = False
        ' Rnd is in [0, 1), so choice is 0 to 3; Rnd = 0.6 gives Int(2.4) = 2, a move.
        choice = Int(Rnd() * 4!)
        Select Case choice
            Case 0
                btnLnkColor_Click(sender, e)
            Case 1
                btnLnkStyle_Click(sender, e)
            Case 2
                btnMove_Click(sender, e)
            Case 3
                btnWidth_Click(sender, e)
        End Select

    End Sub

    Private Sub btnLnkColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLnkColor.Click
        SelectOnlyLinks()
        ' Int(Rnd() * Length) gives an index from 0 to Length - 1; line and fill colors are drawn
        ' independently.
        MDraw.LineColor = Color.FromKnownColor(CType(m_arrColorValues(Int(Rnd() * m_arrColorValues.Length)), KnownColor))
        MDraw.FillColor = Color.FromKnownColor(CType(m_arrColorValues(Int(Rnd() * m_arrColorValues.Length)), KnownColor))
        MDraw.LineWidth = Rnd() * 3!
        ' LineStyle is drawn from 0 to 4 and FillStyle from 0 to 7, cast straight to the enums.
        MDraw.LineStyle = CType(Int(Rnd() * 5!), LineStyle)
        MDraw.FillStyle = CType(Int(Rnd() * 8!), FillStyle)
        UpdateComboBoxes()
    End Sub

    Private Sub btnWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWidth.Click

        Dim nEndOfSegment As Integer

        SelectOnlyLinks()
        ' The end index is 0 or 1; width falls in [0, 30) and length in [5, 35), so Rnd = 0.5
        ' gives a length of 20.
        nEndOfSegment = CInt(Int(Rnd() * 2!))
        ' Change the width and length of the end of the segment
        MDraw.LinkWidth(nEndOfSegment) = Rnd() * 30!
        MDraw.LinkLength(nEndOfSegment) = Rnd() * 30! + 5!
        UpdateComboBoxes()
    End Sub
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        Dim nDelta As Integer
        ' Local variables
        Dim rect1 As New Rectangle()

        ' If any links are selected, move the current link.
        ' Otherwise, move any object(s) that do not have
        ' links attached.
        If MDraw.ObjCount(mdAll) <> 0 Then
            MDraw.Current = mdAll
            ' When the selection as a whole reports mdNone, the first selected object is moved;
            ' any other type falls through to a random pick.
            If MDraw.ObjType = mdNone Then
                MDraw.ObjMove(mdFirstSelected)
                GoTo MoveCurrentObject
            End If
        End If
        ' Pick an object at random that is not a link
        MDraw.Current = mdAllObjects
        MDraw.ObjSelected = False
        MDraw.ObjNumber = CInt(Int(Rnd() * 12!))
        Do While MDraw.Current > mdMaxObjects
            ' Select only objects that are not links
            If (MDraw.ObjType <> mdLink) Then
                MDraw.ObjSelected = True
                GoTo MoveCurrentObject
            End If
            MDraw.ObjMove(mdFirst)
        Loop
MoveCurrentObject:
        ' A Current below mdMaxObjects means no object was found, so nothing moves.
        If MDraw.Current < mdMaxObjects Then
            Exit Sub
        End If
        rect1 = MDraw.ObjGetBounds(mdTwips)
        ' Each offset is Int(Rnd * 200) - 100, from -100 to 99 twips; Rnd = 0.73 gives 146 - 100 =
        ' 46.
        nDelta = CInt(Int(Rnd() * 200.0!) - 100.0!)
        rect1.X += nDelta
        nDelta = CInt(Int(Rnd() * 200.0!) - 100.0!)
        rect1.Y += nDelta
        MDraw.ObjSetBounds(rect1, mdTwips)
    End Sub

    Private Sub cbColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbColor.SelectedIndexChanged
        MDraw.Current = mdAll
        ' The chosen known color goes to both line and fill of every selected object.
        MDraw.LineColor = Color.FromKnownColor(CType(m_arrColorValues(cbColor.SelectedIndex), KnownColor))
        MDraw.FillColor = Color.FromKnownColor(CType(m_arrColorValues(cbColor.SelectedIndex), KnownColor))
    End Sub

    Private Sub cbStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbStyle.SelectedIndexChanged
        MDraw.Current = mdAll
        MDraw.LinkStyle(mdStart) = CType(cbStyle.SelectedIndex, LinkStyle)
    End Sub

    Private Sub cbWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWidth.SelectedIndexChanged
        MDraw.Current = mdAll
        ' The width applies only when a list item is picked, and text CInt cannot convert raises
        ' an exception.
        MDraw.LinkWidth(mdStart) = CInt(cbWidth.Text)
    End Sub

    Private Sub cbHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHeight.SelectedIndexChanged
        MDraw.Current = mdAll
        MDraw.LinkLength(mdStart) = CInt(cbHeight.Text)
    End Sub

    Private Sub btnAnim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnim.Click

        ' The timer's enabled state is the toggle; the caption names the next action, with &
        ' marking the access key.
        If Timer1.Enabled Then
            Timer1.Enabled = False
            btnAnim.Text = "&Anim Start"
        Else
            Timer1.Enabled = True
            btnAnim.Text = "&Anim Stop"
        End If
    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Close()
    End Sub

End Class

''' <summary>
''' Shows one lamp of a drawing held in the MDraw control, chosen by three option buttons or by
''' clicking the drawing. Drawing objects whose tag starts with "L" are lamp parts. The tag's second
''' character is the lamp index and any text after it is info for that lamp. TurnOn is the one place
''' that changes which parts are visible. Clicks on the drawing only check an option button, and
''' that button's CheckedChanged handler then calls TurnOn. Hovering a lamp shows a coloured caption
''' above the pointer.
''' </summary>
Public Class frmLighters

    ''' <summary>
    ''' Index last passed to TurnOn, so optVert can show the same lamp again.
    ''' </summary>
    Private OnLight As Integer

    Private Sub TurnOn(ByVal Lt As Integer)
        Dim Info As String, Tag As String
        Info = ""
        MDraw.ObjMove(BTIS.MetaDraw.ObjMove.mdFirst)
        Do While MDraw.Current > 10
            Tag = MDraw.ObjTag
            ' For example, tag "L1abc" is shown only when Lt is 1, and it sets Info to "abc". "L"
            ' objects for other lamps are hidden, and objects with other tags are left as they
            ' are.
            If Tag.StartsWith("L") Then
                If CInt(Mid$(Tag, 2, 1)) = Lt Then
                    MDraw.ObjVisible = True
                    ' If several parts match, the last one reached gives the text. If none match,
                    ' the panel is cleared.
                    Info = Mid$(Tag, 3)
                Else
                    MDraw.ObjVisible = False
                End If
            End If
            MDraw.ObjMove(BTIS.MetaDraw.ObjMove.mdNext)
        Loop
        OnLight = Lt
        Me.pnlInfo.Text = Info
    End Sub

    Private Sub frmLighters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking option 0 raises its CheckedChanged, so the form opens with lamp 0 lit.
        optLight_0.Checked = True
    End Sub

    Private Sub optLight_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLight_0.CheckedChanged
        If Me.optLight_0.Checked Then
            Call TurnOn(0)
        End If
    End Sub
    Private Sub optLight_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLight_1.CheckedChanged
        If Me.optLight_1.Checked Then
            Call TurnOn(1)
        End If
    End Sub
    Private Sub optLight_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLight_2.CheckedChanged
        If Me.optLight_2.Checked Then
            Call TurnOn(2)
        End If
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    Private Sub MDraw_HitObject(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.HitObjectEventArgs) Handles MDraw.HitObject
        Dim Tag As String
        Tag = MDraw.ObjTag
        If Tag.StartsWith("L") Then
            ' Lamp indices other than 0 to 2 check no button.
            Select Case CInt(Mid$(Tag, 2, 1))
                Case 0
                    optLight_0.Checked = True
                Case 1
                    Me.optLight_1.Checked = True
                Case 2
                    Me.optLight_2.Checked = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The caption is centred on the pointer and sits just above it. For example, a width of 80 at
    ''' X 200 gives Left 160.
    ''' </summary>
    Private Sub MDraw_OnHotSpot(ByVal sender As System.Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles MDraw.OnHotSpot
        ' Check the current state of affairs:

        lblInfo.Left = e.X - lblInfo.Width / 2
        lblInfo.Top = e.Y - lblInfo.Height

        Select Case e.State
            Case BTIS.MetaDraw.HotSpot.mdHotSpotEnter
                lblInfo.Visible = True
                Select Case Mid$(MDraw.ObjTag, 2, 1)
                    Case "0"
                        lblInfo.Text = "Red"
                        lblInfo.BackColor = System.Drawing.Color.FromArgb(255, 192, 192)
                    Case "1"
                        lblInfo.Text = "Yellow"
                        lblInfo.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
                    Case "2"
                        lblInfo.Text = "Green"
                        lblInfo.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
                End Select
            ' Over keeps the caption as it is. Every other state hides it.
            Case BTIS.MetaDraw.HotSpot.mdHotSpotOver
            Case Else
                lblInfo.Visible = False
        End Select
    End Sub

    Private Sub optVert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVert.CheckedChanged
        MDraw.Action(BTIS.MetaDraw.Actions.mdCenterView)
        ' Re-applies the current lamp's visibility and info after the view is re-centred.
        Call TurnOn(OnLight)
    End Sub
End Class

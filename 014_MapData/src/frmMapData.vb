Option Strict Off
Option Explicit On 
Imports BTIS.MetaDraw
Public Class frmMapData
    Private bIsInitializing As Boolean = True
    Private lLastObject As Integer
    Private lCurrState As Integer
    Private bEditing As Boolean

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(My.Forms.frmMapData)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub chkShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShow.CheckedChanged
        ' The designer sets Checked before the picture is loaded, so this guard keeps the walk
        ' from running before a drawing exists.
        If Not bIsInitializing Then
            MetaDraw1.ObjMove(ObjMove.moLast)
            ' Walks from the last object backwards and stops at the first one numbered 10 or
            ' lower, so only objects above 10 are treated as states and restyled.
            Do While MetaDraw1.Current > 10
                UpdateState()
                MetaDraw1.ObjMove(ObjMove.moPrevious)
            Loop
        End If
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim File As System.IO.Stream = Me.GetType.Module.Assembly.GetManifestResourceStream("MapData.USAMAP.MDP")
        MetaDraw1.LoadPicture(File, PictureSource.psFile)
        File.Close()

        ' Cleared only after the picture is loaded; until then the label, checkbox and timer
        ' handlers do nothing.
        bIsInitializing = False

        MetaDraw1.HotSpots = True

        lCurrState = 0
        lLastObject = 0
        bEditing = False
    End Sub

    Private Sub MetaDraw1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MetaDraw1.DoubleClick
        ' Only objects above 10 open the editor; the dialog starts from the labels' current text.
        If lLastObject > 10 Then
            MetaDraw1.Current = lLastObject

            Dim f As New frmStateData
            f.frmSrc = Me
            f.txtState.Text = lblState.Text
            f.txtPopulation.Text = lblPopulation.Text
            f.ShowDialog(Me)
        End If
    End Sub

    ' If we moused down on a state and then moused up (without dragging), then change to that state but don't disturb the object we selected
    Private Sub MetaDraw1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MetaDraw1.MouseUp
        ChangeCurrState(lLastObject)
        Timer1.Enabled = lCurrState > 10
    End Sub

    ' If the user has selected another state in the picture using he mouse, the hotspots will be activated.
    ' Proactively, we set the current object because MetaDraw.Current will not change until you mouse-up.
    Private Sub MetaDraw1_OnHotSpot(ByVal sender As Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles MetaDraw1.OnHotSpot
        Select Case (e.State)
            Case HotSpot.hsEnter
                SetData(MetaDraw1.Current)
            Case HotSpot.hsExit
                SetData(lCurrState)
        End Select
    End Sub

    Private Sub SetData(ByVal Obj As Integer)
        ' A non-state object falls back to the selected state, so leaving a hotspot shows the
        ' clicked state again, or the placeholder when none is selected.
        MetaDraw1.Current = IIf(Obj > 10, Obj, lCurrState)

        If MetaDraw1.Current > 10 Then
            lblState.Text = CStr(MetaDraw1.ObjTags("StateName"))
            lblPopulation.Text = CStr(MetaDraw1.ObjTags("Population"))
        Else
            lblState.Text = "Click to State"
            lblPopulation.Text = "---"
        End If
    End Sub

    ' Use the population to fill state with proper density shade
    Private Sub UpdateState()
        Dim lPop As Single = IIf(chkShow.Checked, MetaDraw1.ObjTags("Population"), 0)
        ' Example: 250 gets the 50 percent shade, 0.5 stays transparent, and an unchecked box
        ' clears every fill.
        If lPop > 0 Then
            Select Case lPop
                Case Is >= 10000
                    MetaDraw1.FillStyle = FillStyle.FSSolid
                Case Is >= 1000
                    MetaDraw1.FillStyle = FillStyle.fsStc75Percent
                Case Is >= 100
                    MetaDraw1.FillStyle = FillStyle.fsStc50Percent
                Case Is >= 10
                    MetaDraw1.FillStyle = FillStyle.fsStcDiagonalCross
                Case Is >= 1
                    MetaDraw1.FillStyle = FillStyle.fsStcVerticalLine
                Case Else
                    MetaDraw1.FillStyle = FillStyle.fsStcTransparent
            End Select
        Else
            MetaDraw1.FillStyle = FillStyle.fsStcTransparent
        End If

        MetaDraw1.BackColor = System.Drawing.Color.FromArgb(0, 155, 0)

        MetaDraw1.ObjHotSpot = ObjHotSpot.ohClass Or ObjHotSpot.ohCurrPoint Or ObjHotSpot.ohCurrTags
    End Sub

    ' Blink the state on the current object
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not bIsInitializing Then
            If lCurrState > 10 Then
                MetaDraw1.Current = lCurrState
                ' Toggled on every 250 ms tick, so one full blink takes 500 ms.
                MetaDraw1.ObjVisible = Not MetaDraw1.ObjVisible
            Else
                Timer1.Enabled = False
            End If
        End If
    End Sub

    ' Change the current state data if the new state is different from the old one
    Private Sub ChangeCurrState(ByVal NewState As Integer)
        If lCurrState <> NewState Then
            'If we are entering a state, and a state was previously active, then make it no longer blink
            If lCurrState > 10 Then
                MetaDraw1.Current = lCurrState
                ' Restored before switching so the old state is never left hidden partway through
                ' a blink.
                MetaDraw1.ObjVisible = True
            End If

            lCurrState = NewState
        End If
    End Sub

    ' Perform a hit-test at MouseDown, and if anything is hit then remember which object it was.
    Private Sub MetaDraw1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MetaDraw1.MouseDown
        Dim nObjects As Integer = MetaDraw1.ObjectsHitTest(New System.Drawing.Point(e.X, e.Y), HitTestFlags.htNone)
        ' A click on empty space records 0, which the mouse-up turns into clearing the selection
        ' and stopping the timer.
        lLastObject = IIf(nObjects > 0, MetaDraw1.Current, 0)
    End Sub

    Private Sub lblPopulation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPopulation.TextChanged
        On Error Resume Next
        If Not bIsInitializing Then
            ' Hovering moves Current to other objects, so the tag is written back only while the
            ' selected state is current.
            If lCurrState = MetaDraw1.Current And lCurrState > 10 Then
                MetaDraw1.ObjTags("Population") = lblPopulation.Text
                UpdateState()
            End If
        End If
    End Sub

    Private Sub lblState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblState.TextChanged
        On Error Resume Next
        If Not bIsInitializing Then
            If lCurrState = MetaDraw1.Current And lCurrState > 10 Then
                MetaDraw1.ObjTags("StateName") = lblState.Text
                UpdateState()
            End If
        End If
    End Sub
End Class

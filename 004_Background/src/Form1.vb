' Demonstrates a MetaDraw control, MDraw, that shows a foreground picture over a background
' picture. Load takes both pictures from embedded resources, and buttons replace them with files
' picked in a dialog. A timer steps a colour cycle held in four shared fields and paints the
' control's border and back colours from it on each tick, and clicking the control starts or stops
' that timer. Radio buttons pick the gradient style and background alignment, check boxes set or
' clear single bits in PictureOptions, and the scroll bar scales the picture against its original
' size. Resize keeps the form no narrower than it was at load and no shorter than 300.
Imports BTIS.MetaDraw
Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Width captured in Load and used by Resize as the minimum width; it stays 0 until Load runs.
    ''' </summary>
    Dim iInitSize As Long
    ''' <summary>
    ''' curPal is the current phase, 1 to 6, of ChangeColor's cycle; from Load's start values the
    ''' three channels stay multiples of 5 between 5 and 250, so they are always valid 0-255 colour
    ''' components.
    ''' </summary>
    Dim curPal, redCol, greenCol, blueCol As Single
    Dim picX, picY As Integer

    ''' <summary>
    ''' Each phase moves one channel by 5 toward 5 or 250, and on the tick it finds the channel at
    ''' its limit it only switches phase without changing any colour. For example, phase 5 lowers
    ''' blue from 250 to 5 over 49 ticks, then the 50th tick moves to phase 6, and phase 6 wraps
    ''' back to 1.
    ''' </summary>
    Public Sub ChangeColor()
        Select Case curPal
            Case 1 : If redCol > 5 Then redCol -= 5 Else curPal = 2
            Case 2 : If blueCol < 250 Then blueCol += 5 Else curPal = 3
            Case 3 : If greenCol > 5 Then greenCol -= 5 Else curPal = 4
            Case 4 : If redCol < 250 Then redCol += 5 Else curPal = 5
            Case 5 : If blueCol > 5 Then blueCol -= 5 Else curPal = 6
            Case 6 : If greenCol < 250 Then greenCol += 5 Else curPal = 1
        End Select
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ChangeColor()
        ' The back colour feeds the same channels in rotated order (green, blue, red), so the two
        ' colours differ but change together.
        MDraw.PicBorderColor = Color.FromArgb(0, redCol, greenCol, blueCol)
        MDraw.PicBackColor = Color.FromArgb(0, greenCol, blueCol, redCol)
    End Sub


    Private Sub MDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDraw.Click
        ' Clicking the picture pauses or resumes the colour cycle, keeping the current colours.
        If Timer1.Enabled Then Timer1.Enabled = False Else Timer1.Enabled = True
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As Stream

        ' Phase 4 raises red, so the first three ticks take red from 235 to 250 and the fourth
        ' tick moves to phase 5.
        curPal = 4
        redCol = 235 : greenCol = 5 : blueCol = 250
        iInitSize = Width

        ' Resource names are the root namespace plus the file name. GetManifestResourceStream
        ' returns Nothing for a name it doesn't find, and the Close call after it would then
        ' throw.
        s = Me.GetType.Module.Assembly.GetManifestResourceStream("Background.3DLRSIGN.WMF")
        MDraw.LoadPicture(s, BTIS.MetaDraw.PictureSource.mdpSrcFile)
        ' Each stream is closed as soon as LoadPicture returns: the foreground picture is loaded
        ' first, then the background from its own stream.
        s.Close()
        s = Me.GetType.Module.Assembly.GetManifestResourceStream("Background.BEANY.PNG")
        MDraw.LoadPicture(s, BTIS.MetaDraw.PictureSource.mdpSrcBackPicture)
        s.Close()
        MDraw.PicXOfs = -1000
        MDraw.PicYOfs = -1000
        MDraw.ScrollKeyboard = True

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button losing the check and for the one gaining it, so
    ''' only the newly checked button writes the style. Because sender is an Object, .Checked is
    ''' late-bound and needs Option Strict Off.
    ''' </summary>
    Private Sub rbGradNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGradNone.CheckedChanged
        If sender.Checked Then
            MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientNone
        End If
    End Sub

    Private Sub rbGradLeft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGradLeft.CheckedChanged
        If sender.Checked Then
            MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientLeftRight
        End If
    End Sub

    Private Sub rbGradTop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGradTop.CheckedChanged
        If sender.Checked Then
            MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientTopBottom
        End If
    End Sub

    Private Sub rbGradHorz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGradHorz.CheckedChanged
        If sender.Checked Then
            MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientHorizontal
        End If
    End Sub

    Private Sub rbGradVert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGradVert.CheckedChanged
        If sender.Checked Then
            MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientVertical
        End If
    End Sub

    Private Sub rbAlignTL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignTL.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlTopLeft
        End If
    End Sub

    Private Sub rbAlignTC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignTC.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlTopCenter
        End If
    End Sub

    Private Sub rbAlignTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignTR.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlTopRight
        End If
    End Sub

    Private Sub rbAlignCL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignCL.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlMiddleLeft
        End If
    End Sub

    Private Sub rbAlignCC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignCC.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlMiddleCenter
        End If
    End Sub

    Private Sub rbAlignCR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignCR.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlMiddleRight
        End If
    End Sub

    Private Sub rbAlignBL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignBL.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlBottomLeft
        End If
    End Sub

    Private Sub rbAlignBC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignBC.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlBottomCenter
        End If
    End Sub

    Private Sub rbAlignBR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignBR.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlBottomRight
        End If
    End Sub

    Private Sub rbAlignS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignS.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlStretch
        End If
    End Sub

    Private Sub rbAlignT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlignT.CheckedChanged
        If sender.Checked Then
            MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlTileRight
        End If
    End Sub

    Private Sub cbPicture_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPicture.CheckedChanged
        ' cbFull is enabled only while cbPicture is checked, but disabling it leaves the FullDraw
        ' bit as it was.
        cbFull.Enabled = sender.Checked
        If sender.Checked Then
            ' Or sets only the Center bit and And Not clears only that bit, so any other
            ' PictureOptions flags are kept.
            MDraw.PictureOptions = MDraw.PictureOptions Or PictureFlags.mdpPoCenter
        Else
            MDraw.PictureOptions = MDraw.PictureOptions And Not PictureFlags.mdpPoCenter
        End If

    End Sub

    Private Sub cbFull_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFull.CheckedChanged
        If sender.Checked Then
            MDraw.PictureOptions = MDraw.PictureOptions Or PictureFlags.mdpPoFullDraw
        Else
            MDraw.PictureOptions = MDraw.PictureOptions And Not PictureFlags.mdpPoFullDraw
        End If
    End Sub

    Private Sub sbZoom_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles sbZoom.Scroll
        Dim m As Single

        ' The scroll value is a percentage: NewValue 150 gives m = 1.5, the label "150%" and a
        ' picture 1.5 times its original size. CInt rounds away the Single error in 0.01 *
        ' NewValue.
        m = 0.01 * e.NewValue
        lblZoom.Text = CInt(m * 100) & "%"
        MDraw.PicXSize = MDraw.OrigWidth * m
        MDraw.PicYSize = MDraw.OrigHeight * m
    End Sub

    Private Sub btnLoadPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadPicture.Click
        Dim ofd As New OpenFileDialog

        ofd.ShowReadOnly = False
        ' Cancelling the dialog leaves both the picture and Tag as they were.
        If ofd.ShowDialog = DialogResult.OK Then
            MDraw.LoadPicture(ofd.FileName, PictureSource.mdpSrcFile)
            ' Tag keeps the path of the last foreground file loaded from disk; the background
            ' loader doesn't update it.
            MDraw.Tag = ofd.FileName
        End If
        ofd.Dispose()

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        End

    End Sub

    Private Sub btnClearBP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearBP.Click
        MDraw.BackPicture = Nothing

    End Sub

    Private Sub btnLoadBP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadBP.Click
        Dim ofd As New OpenFileDialog

        ofd.ShowReadOnly = False
        If ofd.ShowDialog = DialogResult.OK Then
            ' This loads only the background slot, and the foreground picture is left unchanged.
            MDraw.LoadPicture(ofd.FileName, PictureSource.mdpSrcBackPicture)
        End If
        ofd.Dispose()

    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Setting Width or Height here raises Resize again, but that second pass finds both within
        ' limits, so it stops there.
        If Width < iInitSize Then
            Width = iInitSize
        End If
        If Height < 300 Then
            Height = 300
        End If

    End Sub

    Private Sub MDraw_Change(ByVal sender As Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs)
        Dim j As Integer

        ' The logical area starts at the picture's corner and is 1.25 times its size: a 400 by 300
        ' picture gives 500 by 375. CInt rounds halves to even, so a width of 10 gives 12.
        j = MDraw.ChangeLogicalCoords(MDraw.PicLeft, MDraw.PicTop, CInt(1.25 * MDraw.PicWidth), CInt(1.25 * MDraw.PicHeight), 0)
        ' The second call, flagged as coming from a scroll, resets the logical area to 0,0 through
        ' 1000,1000.
        j = MDraw.ChangeLogicalCoords(0, 0, 1000, 1000, ChangeCoordsFlags.mdpChgFromScroll)
    End Sub


End Class

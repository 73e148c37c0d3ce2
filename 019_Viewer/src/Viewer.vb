''' <summary>
''' A picture viewer form in which the drive list feeds the directory list, which feeds a file list
''' filtered to image extensions, and choosing a file loads it into MetaDraw and shows its
''' coordinates and original size. AdjustView is the one place that applies zoom or fit-to-window,
''' and it runs after every load, zoom change and checkbox toggle. Form1_Resize lays out all
''' controls from the client area. Load also calls it once directly.
''' </summary>
Public Class Viewer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub lstDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrive.SelectedIndexChanged
        ' If setting the path fails, for example on a drive with no media, the error is swallowed
        ' and the directory list keeps its old path.
        On Error Resume Next
        lstDir.Path = lstDrive.Drive
    End Sub

    Private Sub lstDir_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDir.Change
        lstFile.Path = lstDir.Path
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstFile.Pattern = "*.emf;*.wmf;*.bmp;*.dib;*.ico;*.jpg;*.jpeg;*.gif;*.tiff;*.exif;*.png;*.mdp;*.dxf"
        ' Mono scales the controls after the form's first Resize, so they are laid out once more.
        Form1_Resize(Me, EventArgs.Empty)
    End Sub

    Private Sub lstFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFile.SelectedIndexChanged
        On Error Resume Next
        ' Under Resume Next a failing LoadPicture leaves Err set and execution carries on, so it
        ' is cleared first and the check below reports only errors raised after this point.
        Err.Number = 0
        lblInfo.Text = ""
        MetaDraw.LoadPicture(lstFile.Path & "\" & lstFile.FileName, CType(0, BTIS.MetaDraw.PictureSource), CType(0, BTIS.MetaDraw.PictureType))
        If Err.Number > 0 Then
            MsgBox(Err.Description)
        Else
            Me.Text = "Picture Viewer [" & lstFile.FileName & "]"
            Dim s As String
            s = "Logical coordinates:   " & _
                "Left = " & MetaDraw.PicLeft & "  " & _
                "Top = " & MetaDraw.PicTop & "  " & _
                "Width = " & MetaDraw.PicWidth & "  " & _
                    "Height = " & MetaDraw.PicHeight & vbCrLf & _
                "Original Size (twips):   " & _
                "Width = " & MetaDraw.OrigWidth & "  " & _
                "Height = " & MetaDraw.OrigHeight
            lblInfo.Text = s
        End If
        ' This runs even after a failed load, reapplying the scale to whatever the control now
        ' holds.
        Call AdjustView()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons without a numeric Tag leave the edit mode unchanged.
        If IsNumeric(e.Button.Tag) Then
            MetaDraw.EditMode = e.Button.Tag
        End If
    End Sub

    Private Sub AdjustView()
        If chkFitToWindow.Checked Then
            MetaDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.ASM_FIT_WIDTH_HEIGHT
            ' Setting the spinner raises ValueChanged, which re-enters AdjustView. An unchanged
            ' value then raises nothing more. For example, 600 / 1200 gives a zoom of 0.5, clamped
            ' to the spinner's range.
            nupdZoom.Value = Math.Min(Math.Max(CDec(MetaDraw.ClientWidth / MetaDraw.OrigWidth), nupdZoom.Minimum), nupdZoom.Maximum)
        Else
            MetaDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.ASM_NONE
            If IsNumeric(nupdZoom.Value) Then
                Dim cvalue As Single = CSng(nupdZoom.Value)
                Dim ow, oh As Long
                ow = MetaDraw.OrigWidth
                oh = MetaDraw.OrigHeight
                ' The displayed size is the original size times the zoom, so 1440 × 1.5 gives
                ' 2160.
                MetaDraw.PicXSize = ow * cvalue
                MetaDraw.PicYSize = oh * cvalue
            End If
        End If
    End Sub

    Private Sub nupdZoom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nupdZoom.ValueChanged
        Call AdjustView()
    End Sub

    Private Sub chkFitToWindow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFitToWindow.CheckedChanged
        ' The spinner is locked while fitting, because AdjustView overwrites its value.
        nupdZoom.Enabled = Not chkFitToWindow.Checked
        Call AdjustView()
    End Sub

    Private Sub btnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        btnColor.BackColor = ColorDialog1.Color
        ' Inverting the RGB bits and forcing alpha opaque keeps the caption readable, so white
        ' FFFFFF gives black 000000.
        btnColor.ForeColor = Color.FromArgb(Not ColorDialog1.Color.ToArgb And &HFFFFFF Or &HFF000000)
        If MetaDraw.ObjCount(BTIS.MetaDraw.ObjHandle.OH_BLIPS) > 0 Then
            MetaDraw.Current = BTIS.MetaDraw.ObjHandle.OH_BLIPS
            MetaDraw.FillColor = ColorDialog1.Color
            MetaDraw.TextColor = ColorDialog1.Color
            MetaDraw.LineColor = ColorDialog1.Color
        End If
        ' This step runs whether or not any blips exist.
        MetaDraw.Current = BTIS.MetaDraw.ObjHandle.OH_HIGHEST
        MetaDraw.FillColor = ColorDialog1.Color
        MetaDraw.TextColor = ColorDialog1.Color
        MetaDraw.LineColor = ColorDialog1.Color
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim m As Long
        ' This is the margin between the controls and the form edges.
        m = 5
        lblInfo.Left = m
        lblInfo.Width = ClientSize.Width - 2 * m
        ' The lists are pinned to the right edge and MetaDraw fills the rest. A width of 800 with
        ' 200-wide lists puts the lists at 595 and makes MetaDraw 585 wide.
        lstDrive.Left = ClientSize.Width - lstDrive.Width - m
        lstDir.Left = lstDrive.Left
        lstFile.Left = lstDrive.Left
        MetaDraw.Left = m
        MetaDraw.Width = lstDrive.Left - 2 * m
        ' The info label is pinned to the bottom, and the file list and MetaDraw stretch down to
        ' it.
        lblInfo.Top = ClientSize.Height - lblInfo.Height - m
        lstFile.Height = lblInfo.Top - lstFile.Top - m
        MetaDraw.Height = lblInfo.Top - MetaDraw.Top - m
    End Sub

    Private Sub lstDir_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstDir.KeyPress
        ' Pressing Enter refreshes the file list just as a directory change does.
        If e.KeyChar = ChrW(13) Then
            lstFile.Path = lstDir.Path
        End If
    End Sub

End Class

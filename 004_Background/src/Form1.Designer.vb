Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents gbGradient As System.Windows.Forms.GroupBox
    Friend WithEvents rbGradNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbGradHorz As System.Windows.Forms.RadioButton
    Friend WithEvents rbGradVert As System.Windows.Forms.RadioButton
    Friend WithEvents rbGradLeft As System.Windows.Forms.RadioButton
    Friend WithEvents rbGradTop As System.Windows.Forms.RadioButton
    Friend WithEvents gbAlignment As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rbAlignTL As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignTC As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignTR As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignCL As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignCC As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignCR As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignBR As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignBC As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignBL As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignS As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlignT As System.Windows.Forms.RadioButton
    Friend WithEvents cbPicture As System.Windows.Forms.CheckBox
    Friend WithEvents cbFull As System.Windows.Forms.CheckBox
    Friend WithEvents gbZoom As System.Windows.Forms.GroupBox
    Friend WithEvents sbZoom As System.Windows.Forms.HScrollBar
    Friend WithEvents lblZoom As System.Windows.Forms.Label
    Friend WithEvents btnLoadBP As System.Windows.Forms.Button
    Friend WithEvents btnClearBP As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents btnLoadPicture As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.gbGradient = New System.Windows.Forms.GroupBox
        Me.rbGradTop = New System.Windows.Forms.RadioButton
        Me.rbGradLeft = New System.Windows.Forms.RadioButton
        Me.rbGradVert = New System.Windows.Forms.RadioButton
        Me.rbGradHorz = New System.Windows.Forms.RadioButton
        Me.rbGradNone = New System.Windows.Forms.RadioButton
        Me.gbAlignment = New System.Windows.Forms.GroupBox
        Me.cbFull = New System.Windows.Forms.CheckBox
        Me.cbPicture = New System.Windows.Forms.CheckBox
        Me.rbAlignT = New System.Windows.Forms.RadioButton
        Me.rbAlignS = New System.Windows.Forms.RadioButton
        Me.rbAlignBR = New System.Windows.Forms.RadioButton
        Me.rbAlignBC = New System.Windows.Forms.RadioButton
        Me.rbAlignBL = New System.Windows.Forms.RadioButton
        Me.rbAlignCR = New System.Windows.Forms.RadioButton
        Me.rbAlignCC = New System.Windows.Forms.RadioButton
        Me.rbAlignCL = New System.Windows.Forms.RadioButton
        Me.rbAlignTR = New System.Windows.Forms.RadioButton
        Me.rbAlignTC = New System.Windows.Forms.RadioButton
        Me.rbAlignTL = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.gbZoom = New System.Windows.Forms.GroupBox
        Me.sbZoom = New System.Windows.Forms.HScrollBar
        Me.lblZoom = New System.Windows.Forms.Label
        Me.btnLoadBP = New System.Windows.Forms.Button
        Me.btnClearBP = New System.Windows.Forms.Button
        Me.btnQuit = New System.Windows.Forms.Button
        Me.btnLoadPicture = New System.Windows.Forms.Button
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.gbGradient.SuspendLayout()
        Me.gbAlignment.SuspendLayout()
        Me.gbZoom.SuspendLayout()
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 50
        '
        'gbGradient
        '
        Me.gbGradient.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbGradient.Controls.Add(Me.rbGradTop)
        Me.gbGradient.Controls.Add(Me.rbGradLeft)
        Me.gbGradient.Controls.Add(Me.rbGradVert)
        Me.gbGradient.Controls.Add(Me.rbGradHorz)
        Me.gbGradient.Controls.Add(Me.rbGradNone)
        Me.gbGradient.Location = New System.Drawing.Point(8, 368)
        Me.gbGradient.Name = "gbGradient"
        Me.gbGradient.Size = New System.Drawing.Size(104, 104)
        Me.gbGradient.TabIndex = 1
        Me.gbGradient.TabStop = False
        Me.gbGradient.Text = "Gradient"
        '
        'rbGradTop
        '
        Me.rbGradTop.Location = New System.Drawing.Point(8, 48)
        Me.rbGradTop.Name = "rbGradTop"
        Me.rbGradTop.Size = New System.Drawing.Size(88, 16)
        Me.rbGradTop.TabIndex = 2
        Me.rbGradTop.Text = "Top-Bottom"
        '
        'rbGradLeft
        '
        Me.rbGradLeft.Checked = True
        Me.rbGradLeft.Location = New System.Drawing.Point(8, 32)
        Me.rbGradLeft.Name = "rbGradLeft"
        Me.rbGradLeft.Size = New System.Drawing.Size(88, 16)
        Me.rbGradLeft.TabIndex = 1
        Me.rbGradLeft.TabStop = True
        Me.rbGradLeft.Text = "Left-Right"
        '
        'rbGradVert
        '
        Me.rbGradVert.Location = New System.Drawing.Point(8, 80)
        Me.rbGradVert.Name = "rbGradVert"
        Me.rbGradVert.Size = New System.Drawing.Size(88, 16)
        Me.rbGradVert.TabIndex = 4
        Me.rbGradVert.Text = "Vertical"
        '
        'rbGradHorz
        '
        Me.rbGradHorz.Location = New System.Drawing.Point(8, 64)
        Me.rbGradHorz.Name = "rbGradHorz"
        Me.rbGradHorz.Size = New System.Drawing.Size(88, 16)
        Me.rbGradHorz.TabIndex = 3
        Me.rbGradHorz.Text = "Horizontal"
        '
        'rbGradNone
        '
        Me.rbGradNone.Location = New System.Drawing.Point(8, 16)
        Me.rbGradNone.Name = "rbGradNone"
        Me.rbGradNone.Size = New System.Drawing.Size(88, 16)
        Me.rbGradNone.TabIndex = 0
        Me.rbGradNone.Text = "None"
        '
        'gbAlignment
        '
        Me.gbAlignment.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAlignment.Controls.Add(Me.cbFull)
        Me.gbAlignment.Controls.Add(Me.cbPicture)
        Me.gbAlignment.Controls.Add(Me.rbAlignT)
        Me.gbAlignment.Controls.Add(Me.rbAlignS)
        Me.gbAlignment.Controls.Add(Me.rbAlignBR)
        Me.gbAlignment.Controls.Add(Me.rbAlignBC)
        Me.gbAlignment.Controls.Add(Me.rbAlignBL)
        Me.gbAlignment.Controls.Add(Me.rbAlignCR)
        Me.gbAlignment.Controls.Add(Me.rbAlignCC)
        Me.gbAlignment.Controls.Add(Me.rbAlignCL)
        Me.gbAlignment.Controls.Add(Me.rbAlignTR)
        Me.gbAlignment.Controls.Add(Me.rbAlignTC)
        Me.gbAlignment.Controls.Add(Me.rbAlignTL)
        Me.gbAlignment.Controls.Add(Me.Label6)
        Me.gbAlignment.Controls.Add(Me.Label5)
        Me.gbAlignment.Controls.Add(Me.Label4)
        Me.gbAlignment.Controls.Add(Me.Label3)
        Me.gbAlignment.Controls.Add(Me.Label2)
        Me.gbAlignment.Controls.Add(Me.Label1)
        Me.gbAlignment.Location = New System.Drawing.Point(432, 360)
        Me.gbAlignment.Name = "gbAlignment"
        Me.gbAlignment.Size = New System.Drawing.Size(152, 120)
        Me.gbAlignment.TabIndex = 2
        Me.gbAlignment.TabStop = False
        Me.gbAlignment.Text = "Alignment"
        '
        'cbFull
        '
        Me.cbFull.Enabled = False
        Me.cbFull.Location = New System.Drawing.Point(80, 96)
        Me.cbFull.Name = "cbFull"
        Me.cbFull.Size = New System.Drawing.Size(64, 16)
        Me.cbFull.TabIndex = 18
        Me.cbFull.Text = "Full"
        '
        'cbPicture
        '
        Me.cbPicture.Checked = True
        Me.cbPicture.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPicture.Location = New System.Drawing.Point(16, 96)
        Me.cbPicture.Name = "cbPicture"
        Me.cbPicture.Size = New System.Drawing.Size(64, 16)
        Me.cbPicture.TabIndex = 17
        Me.cbPicture.Text = "Picture"
        '
        'rbAlignT
        '
        Me.rbAlignT.Checked = True
        Me.rbAlignT.Location = New System.Drawing.Point(80, 80)
        Me.rbAlignT.Name = "rbAlignT"
        Me.rbAlignT.Size = New System.Drawing.Size(64, 16)
        Me.rbAlignT.TabIndex = 16
        Me.rbAlignT.TabStop = True
        Me.rbAlignT.Text = "Tile"
        '
        'rbAlignS
        '
        Me.rbAlignS.Location = New System.Drawing.Point(16, 80)
        Me.rbAlignS.Name = "rbAlignS"
        Me.rbAlignS.Size = New System.Drawing.Size(64, 16)
        Me.rbAlignS.TabIndex = 15
        Me.rbAlignS.Text = "Stretch"
        '
        'rbAlignBR
        '
        Me.rbAlignBR.Location = New System.Drawing.Point(80, 64)
        Me.rbAlignBR.Name = "rbAlignBR"
        Me.rbAlignBR.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignBR.TabIndex = 14
        '
        'rbAlignBC
        '
        Me.rbAlignBC.Location = New System.Drawing.Point(48, 64)
        Me.rbAlignBC.Name = "rbAlignBC"
        Me.rbAlignBC.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignBC.TabIndex = 13
        '
        'rbAlignBL
        '
        Me.rbAlignBL.Location = New System.Drawing.Point(16, 64)
        Me.rbAlignBL.Name = "rbAlignBL"
        Me.rbAlignBL.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignBL.TabIndex = 12
        '
        'rbAlignCR
        '
        Me.rbAlignCR.Location = New System.Drawing.Point(80, 48)
        Me.rbAlignCR.Name = "rbAlignCR"
        Me.rbAlignCR.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignCR.TabIndex = 11
        '
        'rbAlignCC
        '
        Me.rbAlignCC.Location = New System.Drawing.Point(48, 48)
        Me.rbAlignCC.Name = "rbAlignCC"
        Me.rbAlignCC.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignCC.TabIndex = 10
        '
        'rbAlignCL
        '
        Me.rbAlignCL.Location = New System.Drawing.Point(16, 48)
        Me.rbAlignCL.Name = "rbAlignCL"
        Me.rbAlignCL.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignCL.TabIndex = 9
        '
        'rbAlignTR
        '
        Me.rbAlignTR.Location = New System.Drawing.Point(80, 32)
        Me.rbAlignTR.Name = "rbAlignTR"
        Me.rbAlignTR.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignTR.TabIndex = 8
        '
        'rbAlignTC
        '
        Me.rbAlignTC.Location = New System.Drawing.Point(48, 32)
        Me.rbAlignTC.Name = "rbAlignTC"
        Me.rbAlignTC.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignTC.TabIndex = 7
        '
        'rbAlignTL
        '
        Me.rbAlignTL.Location = New System.Drawing.Point(16, 32)
        Me.rbAlignTL.Name = "rbAlignTL"
        Me.rbAlignTL.Size = New System.Drawing.Size(16, 16)
        Me.rbAlignTL.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(104, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Bottom"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(104, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Middle"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(104, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Top"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Right"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Center"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Left"
        '
        'gbZoom
        '
        Me.gbZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.gbZoom.Controls.Add(Me.sbZoom)
        Me.gbZoom.Controls.Add(Me.lblZoom)
        Me.gbZoom.Location = New System.Drawing.Point(120, 360)
        Me.gbZoom.Name = "gbZoom"
        Me.gbZoom.Size = New System.Drawing.Size(304, 40)
        Me.gbZoom.TabIndex = 3
        Me.gbZoom.TabStop = False
        Me.gbZoom.Text = "Zoom"
        '
        'sbZoom
        '
        Me.sbZoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbZoom.Location = New System.Drawing.Point(48, 16)
        Me.sbZoom.Maximum = 810
        Me.sbZoom.Minimum = 10
        Me.sbZoom.Name = "sbZoom"
        Me.sbZoom.Size = New System.Drawing.Size(248, 13)
        Me.sbZoom.TabIndex = 1
        Me.sbZoom.Value = 100
        '
        'lblZoom
        '
        Me.lblZoom.Location = New System.Drawing.Point(7, 16)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.Size = New System.Drawing.Size(37, 16)
        Me.lblZoom.TabIndex = 0
        Me.lblZoom.Text = "100%"
        '
        'btnLoadBP
        '
        Me.btnLoadBP.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnLoadBP.Location = New System.Drawing.Point(128, 408)
        Me.btnLoadBP.Name = "btnLoadBP"
        Me.btnLoadBP.Size = New System.Drawing.Size(144, 24)
        Me.btnLoadBP.TabIndex = 4
        Me.btnLoadBP.Text = "Load BackPicture"
        '
        'btnClearBP
        '
        Me.btnClearBP.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClearBP.Location = New System.Drawing.Point(288, 408)
        Me.btnClearBP.Name = "btnClearBP"
        Me.btnClearBP.Size = New System.Drawing.Size(128, 24)
        Me.btnClearBP.TabIndex = 5
        Me.btnClearBP.Text = "Clear BackPicture"
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnQuit.Location = New System.Drawing.Point(288, 440)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(128, 24)
        Me.btnQuit.TabIndex = 7
        Me.btnQuit.Text = "Quit"
        '
        'btnLoadPicture
        '
        Me.btnLoadPicture.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnLoadPicture.Location = New System.Drawing.Point(128, 440)
        Me.btnLoadPicture.Name = "btnLoadPicture"
        Me.btnLoadPicture.Size = New System.Drawing.Size(144, 24)
        Me.btnLoadPicture.TabIndex = 6
        Me.btnLoadPicture.Text = "Load Picture"
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.BackPictureAlignment = BTIS.MetaDraw.BackPictureAlignments.mdpAlTileRight
        Me.MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.GradientLeftRight
        Me.MDraw.Location = New System.Drawing.Point(0, 8)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.PicBackColor = System.Drawing.Color.Blue
        Me.MDraw.PicBorderColor = System.Drawing.Color.Yellow
        Me.MDraw.PictureOptions = CType((BTIS.MetaDraw.PictureFlags.mdpPoCenter Or BTIS.MetaDraw.PictureFlags.mdpPoNoClip), BTIS.MetaDraw.PictureFlags)
        Me.MDraw.ScrollCheck = False
        Me.MDraw.ScrollKeyboard = True
        Me.MDraw.Size = New System.Drawing.Size(592, 346)
        Me.MDraw.TabIndex = 8
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.VATop
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(592, 487)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.btnLoadPicture)
        Me.Controls.Add(Me.btnClearBP)
        Me.Controls.Add(Me.btnLoadBP)
        Me.Controls.Add(Me.gbZoom)
        Me.Controls.Add(Me.gbAlignment)
        Me.Controls.Add(Me.gbGradient)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.gbGradient.ResumeLayout(False)
        Me.gbAlignment.ResumeLayout(False)
        Me.gbZoom.ResumeLayout(False)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

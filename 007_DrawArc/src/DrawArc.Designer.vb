<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrawArc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MetaDraw1 = New BTIS.MetaDraw.MetaDraw()
        Me.CmdCreateEllipse = New System.Windows.Forms.Button()
        Me.edtBottom = New System.Windows.Forms.TextBox()
        Me.edtRight = New System.Windows.Forms.TextBox()
        Me.edtTop = New System.Windows.Forms.TextBox()
        Me.edtLeft = New System.Windows.Forms.TextBox()
        Me._Label1_7 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._Label1_6 = New System.Windows.Forms.Label()
        Me._Label1_9 = New System.Windows.Forms.Label()
        Me._Label1_8 = New System.Windows.Forms.Label()
        Me.txtX0 = New System.Windows.Forms.TextBox()
        Me.txtY0 = New System.Windows.Forms.TextBox()
        Me.txtRadius = New System.Windows.Forms.TextBox()
        Me.CmdCreateArc = New System.Windows.Forms.Button()
        Me.edtEndAngleDegrees = New System.Windows.Forms.TextBox()
        Me.edtStartAngleDegrees = New System.Windows.Forms.TextBox()
        Me._Label1_4 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_5 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MetaDraw1
        '
        Me.MetaDraw1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetaDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.Center
        Me.MetaDraw1.Location = New System.Drawing.Point(12, 12)
        Me.MetaDraw1.Name = "MetaDraw1"
        Me.MetaDraw1.PicXSize = 5790.0!
        Me.MetaDraw1.PicYSize = 5790.0!
        Me.MetaDraw1.Size = New System.Drawing.Size(390, 391)
        Me.MetaDraw1.TabIndex = 0
        Me.MetaDraw1.TextVAlign = BTIS.MetaDraw.TextVAlign.Center
        '
        'CmdCreateEllipse
        '
        Me.CmdCreateEllipse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdCreateEllipse.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCreateEllipse.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCreateEllipse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCreateEllipse.Location = New System.Drawing.Point(14, 411)
        Me.CmdCreateEllipse.Name = "CmdCreateEllipse"
        Me.CmdCreateEllipse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCreateEllipse.Size = New System.Drawing.Size(83, 24)
        Me.CmdCreateEllipse.TabIndex = 17
        Me.CmdCreateEllipse.Text = "&Ellipse"
        Me.CmdCreateEllipse.UseVisualStyleBackColor = False
        '
        'edtBottom
        '
        Me.edtBottom.AcceptsReturn = True
        Me.edtBottom.BackColor = System.Drawing.SystemColors.Window
        Me.edtBottom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtBottom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtBottom.Location = New System.Drawing.Point(112, 48)
        Me.edtBottom.MaxLength = 0
        Me.edtBottom.Name = "edtBottom"
        Me.edtBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtBottom.Size = New System.Drawing.Size(33, 20)
        Me.edtBottom.TabIndex = 10
        Me.edtBottom.Text = "800"
        '
        'edtRight
        '
        Me.edtRight.AcceptsReturn = True
        Me.edtRight.BackColor = System.Drawing.SystemColors.Window
        Me.edtRight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtRight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtRight.Location = New System.Drawing.Point(112, 22)
        Me.edtRight.MaxLength = 0
        Me.edtRight.Name = "edtRight"
        Me.edtRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtRight.Size = New System.Drawing.Size(33, 20)
        Me.edtRight.TabIndex = 10
        Me.edtRight.Text = "800"
        '
        'edtTop
        '
        Me.edtTop.AcceptsReturn = True
        Me.edtTop.BackColor = System.Drawing.SystemColors.Window
        Me.edtTop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtTop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtTop.Location = New System.Drawing.Point(32, 48)
        Me.edtTop.MaxLength = 0
        Me.edtTop.Name = "edtTop"
        Me.edtTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtTop.Size = New System.Drawing.Size(33, 20)
        Me.edtTop.TabIndex = 9
        Me.edtTop.Text = "200"
        '
        'edtLeft
        '
        Me.edtLeft.AcceptsReturn = True
        Me.edtLeft.BackColor = System.Drawing.SystemColors.Window
        Me.edtLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtLeft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtLeft.Location = New System.Drawing.Point(32, 24)
        Me.edtLeft.MaxLength = 0
        Me.edtLeft.Name = "edtLeft"
        Me.edtLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtLeft.Size = New System.Drawing.Size(33, 20)
        Me.edtLeft.TabIndex = 7
        Me.edtLeft.Text = "200"
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_7.Location = New System.Drawing.Point(72, 48)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(41, 17)
        Me._Label1_7.TabIndex = 14
        Me._Label1_7.Text = "Bottom: "
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.edtBottom)
        Me.Frame2.Controls.Add(Me.edtTop)
        Me.Frame2.Controls.Add(Me.edtLeft)
        Me.Frame2.Controls.Add(Me.edtRight)
        Me.Frame2.Controls.Add(Me._Label1_7)
        Me.Frame2.Controls.Add(Me._Label1_6)
        Me.Frame2.Controls.Add(Me._Label1_9)
        Me.Frame2.Controls.Add(Me._Label1_8)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(14, 436)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(153, 89)
        Me.Frame2.TabIndex = 9
        Me.Frame2.TabStop = False
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_6.Location = New System.Drawing.Point(80, 24)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(33, 17)
        Me._Label1_6.TabIndex = 13
        Me._Label1_6.Text = "Right: "
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_9
        '
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_9.Location = New System.Drawing.Point(8, 48)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(25, 17)
        Me._Label1_9.TabIndex = 12
        Me._Label1_9.Text = "Top: "
        Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_8.Location = New System.Drawing.Point(8, 24)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(25, 17)
        Me._Label1_8.TabIndex = 11
        Me._Label1_8.Text = "Left: "
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtX0
        '
        Me.txtX0.AcceptsReturn = True
        Me.txtX0.BackColor = System.Drawing.SystemColors.Window
        Me.txtX0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtX0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtX0.Location = New System.Drawing.Point(184, 8)
        Me.txtX0.MaxLength = 0
        Me.txtX0.Name = "txtX0"
        Me.txtX0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtX0.Size = New System.Drawing.Size(33, 20)
        Me.txtX0.TabIndex = 20
        Me.txtX0.Text = "500"
        '
        'txtY0
        '
        Me.txtY0.AcceptsReturn = True
        Me.txtY0.BackColor = System.Drawing.SystemColors.Window
        Me.txtY0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtY0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtY0.Location = New System.Drawing.Point(184, 32)
        Me.txtY0.MaxLength = 0
        Me.txtY0.Name = "txtY0"
        Me.txtY0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtY0.Size = New System.Drawing.Size(33, 20)
        Me.txtY0.TabIndex = 19
        Me.txtY0.Text = "500"
        '
        'txtRadius
        '
        Me.txtRadius.AcceptsReturn = True
        Me.txtRadius.BackColor = System.Drawing.SystemColors.Window
        Me.txtRadius.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRadius.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRadius.Location = New System.Drawing.Point(184, 56)
        Me.txtRadius.MaxLength = 0
        Me.txtRadius.Name = "txtRadius"
        Me.txtRadius.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRadius.Size = New System.Drawing.Size(33, 20)
        Me.txtRadius.TabIndex = 18
        Me.txtRadius.Text = "300"
        '
        'CmdCreateArc
        '
        Me.CmdCreateArc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdCreateArc.BackColor = System.Drawing.SystemColors.Control
        Me.CmdCreateArc.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCreateArc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCreateArc.Location = New System.Drawing.Point(173, 411)
        Me.CmdCreateArc.Name = "CmdCreateArc"
        Me.CmdCreateArc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCreateArc.Size = New System.Drawing.Size(65, 23)
        Me.CmdCreateArc.TabIndex = 16
        Me.CmdCreateArc.Text = "&Arc"
        Me.CmdCreateArc.UseVisualStyleBackColor = False
        '
        'edtEndAngleDegrees
        '
        Me.edtEndAngleDegrees.AcceptsReturn = True
        Me.edtEndAngleDegrees.BackColor = System.Drawing.SystemColors.Window
        Me.edtEndAngleDegrees.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtEndAngleDegrees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtEndAngleDegrees.Location = New System.Drawing.Point(80, 48)
        Me.edtEndAngleDegrees.MaxLength = 0
        Me.edtEndAngleDegrees.Name = "edtEndAngleDegrees"
        Me.edtEndAngleDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtEndAngleDegrees.Size = New System.Drawing.Size(41, 20)
        Me.edtEndAngleDegrees.TabIndex = 3
        Me.edtEndAngleDegrees.Text = "90"
        '
        'edtStartAngleDegrees
        '
        Me.edtStartAngleDegrees.AcceptsReturn = True
        Me.edtStartAngleDegrees.BackColor = System.Drawing.SystemColors.Window
        Me.edtStartAngleDegrees.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtStartAngleDegrees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtStartAngleDegrees.Location = New System.Drawing.Point(80, 24)
        Me.edtStartAngleDegrees.MaxLength = 0
        Me.edtStartAngleDegrees.Name = "edtStartAngleDegrees"
        Me.edtStartAngleDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtStartAngleDegrees.Size = New System.Drawing.Size(41, 20)
        Me.edtStartAngleDegrees.TabIndex = 2
        Me.edtStartAngleDegrees.Text = "0"
        '
        '_Label1_4
        '
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_4.Location = New System.Drawing.Point(8, 72)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(166, 13)
        Me._Label1_4.TabIndex = 24
        Me._Label1_4.Text = "Angles in Degrees from Horizontal"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(136, 8)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(48, 13)
        Me._Label1_1.TabIndex = 23
        Me._Label1_1.Text = "Center X"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(136, 32)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(48, 13)
        Me._Label1_2.TabIndex = 22
        Me._Label1_2.Text = "Center Y"
        '
        '_Label1_3
        '
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(136, 56)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(40, 13)
        Me._Label1_3.TabIndex = 21
        Me._Label1_3.Text = "Radius"
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(8, 24)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(65, 17)
        Me._Label1_0.TabIndex = 4
        Me._Label1_0.Text = "Start angle: "
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_5.Location = New System.Drawing.Point(8, 48)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(65, 17)
        Me._Label1_5.TabIndex = 5
        Me._Label1_5.Text = "End angle: "
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtX0)
        Me.Frame1.Controls.Add(Me.txtY0)
        Me.Frame1.Controls.Add(Me.txtRadius)
        Me.Frame1.Controls.Add(Me.edtEndAngleDegrees)
        Me.Frame1.Controls.Add(Me.edtStartAngleDegrees)
        Me.Frame1.Controls.Add(Me._Label1_4)
        Me.Frame1.Controls.Add(Me._Label1_1)
        Me.Frame1.Controls.Add(Me._Label1_2)
        Me.Frame1.Controls.Add(Me._Label1_3)
        Me.Frame1.Controls.Add(Me._Label1_5)
        Me.Frame1.Controls.Add(Me._Label1_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(173, 436)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(225, 89)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(333, 411)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(65, 23)
        Me.cmdClear.TabIndex = 19
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'DrawArc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 539)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.CmdCreateArc)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CmdCreateEllipse)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MetaDraw1)
        Me.Name = "DrawArc"
        Me.Text = "Form1"
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MetaDraw1 As BTIS.MetaDraw.MetaDraw
    Public WithEvents CmdCreateEllipse As System.Windows.Forms.Button
    Public WithEvents edtBottom As System.Windows.Forms.TextBox
    Public WithEvents edtRight As System.Windows.Forms.TextBox
    Public WithEvents edtTop As System.Windows.Forms.TextBox
    Public WithEvents edtLeft As System.Windows.Forms.TextBox
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_9 As System.Windows.Forms.Label
    Public WithEvents _Label1_8 As System.Windows.Forms.Label
    Public WithEvents txtX0 As System.Windows.Forms.TextBox
    Public WithEvents txtY0 As System.Windows.Forms.TextBox
    Public WithEvents txtRadius As System.Windows.Forms.TextBox
    Public WithEvents CmdCreateArc As System.Windows.Forms.Button
    Public WithEvents edtEndAngleDegrees As System.Windows.Forms.TextBox
    Public WithEvents edtStartAngleDegrees As System.Windows.Forms.TextBox
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_3 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_5 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdClear As System.Windows.Forms.Button

End Class

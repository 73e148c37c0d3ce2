Imports BTIS.MetaDraw
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLinkDemo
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLinkDemo))
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cbWidth = New System.Windows.Forms.ComboBox()
        Me.cbStyle = New System.Windows.Forms.ComboBox()
        Me.cbColor = New System.Windows.Forms.ComboBox()
        Me.btnWidth = New System.Windows.Forms.Button()
        Me.btnLnkStyle = New System.Windows.Forms.Button()
        Me.btnLnkColor = New System.Windows.Forms.Button()
        Me.cbHeight = New System.Windows.Forms.ComboBox()
        Me.btnAnim = New System.Windows.Forms.Button()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.btnMove = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MDraw = New BTIS.MetaDraw.MetaDraw()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.Controls.Add(Me.Frame1)
        Me.Picture1.Controls.Add(Me.btnAnim)
        Me.Picture1.Controls.Add(Me.Command3)
        Me.Picture1.Controls.Add(Me.btnMove)
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(415, 12)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(242, 409)
        Me.Picture1.TabIndex = 2
        Me.Picture1.TabStop = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cbWidth)
        Me.Frame1.Controls.Add(Me.cbStyle)
        Me.Frame1.Controls.Add(Me.cbColor)
        Me.Frame1.Controls.Add(Me.btnWidth)
        Me.Frame1.Controls.Add(Me.btnLnkStyle)
        Me.Frame1.Controls.Add(Me.btnLnkColor)
        Me.Frame1.Controls.Add(Me.cbHeight)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 64)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(220, 129)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Link Parameters:"
        '
        'cbWidth
        '
        Me.cbWidth.BackColor = System.Drawing.SystemColors.Window
        Me.cbWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbWidth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbWidth.Items.AddRange(New Object() {"1", "2", "4", "8", "12", "16", "24", "32"})
        Me.cbWidth.Location = New System.Drawing.Point(96, 92)
        Me.cbWidth.Name = "cbWidth"
        Me.cbWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbWidth.Size = New System.Drawing.Size(41, 21)
        Me.cbWidth.TabIndex = 12
        Me.cbWidth.Text = "12"
        '
        'cbStyle
        '
        Me.cbStyle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbStyle.BackColor = System.Drawing.SystemColors.Window
        Me.cbStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbStyle.Items.AddRange(New Object() {"0 -None", "1 - Rectangle", "2 - Diamond", "3 - Octagon", "4 - Ellipse", "5 - Open Arrow", "6 - Stealth Arrow", "7 - Fill Arrow"})
        Me.cbStyle.Location = New System.Drawing.Point(96, 56)
        Me.cbStyle.Name = "cbStyle"
        Me.cbStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbStyle.Size = New System.Drawing.Size(116, 21)
        Me.cbStyle.TabIndex = 11
        '
        'cbColor
        '
        Me.cbColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbColor.BackColor = System.Drawing.SystemColors.Window
        Me.cbColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbColor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbColor.Location = New System.Drawing.Point(96, 24)
        Me.cbColor.Name = "cbColor"
        Me.cbColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbColor.Size = New System.Drawing.Size(116, 21)
        Me.cbColor.TabIndex = 10
        '
        'btnWidth
        '
        Me.btnWidth.BackColor = System.Drawing.SystemColors.Control
        Me.btnWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnWidth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWidth.Location = New System.Drawing.Point(8, 92)
        Me.btnWidth.Name = "btnWidth"
        Me.btnWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnWidth.Size = New System.Drawing.Size(81, 25)
        Me.btnWidth.TabIndex = 9
        Me.btnWidth.Text = "Change &Width"
        Me.btnWidth.UseVisualStyleBackColor = False
        '
        'btnLnkStyle
        '
        Me.btnLnkStyle.BackColor = System.Drawing.SystemColors.Control
        Me.btnLnkStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLnkStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLnkStyle.Location = New System.Drawing.Point(8, 56)
        Me.btnLnkStyle.Name = "btnLnkStyle"
        Me.btnLnkStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLnkStyle.Size = New System.Drawing.Size(81, 25)
        Me.btnLnkStyle.TabIndex = 8
        Me.btnLnkStyle.Text = "Change &Style"
        Me.btnLnkStyle.UseVisualStyleBackColor = False
        '
        'btnLnkColor
        '
        Me.btnLnkColor.BackColor = System.Drawing.SystemColors.Control
        Me.btnLnkColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLnkColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLnkColor.Location = New System.Drawing.Point(8, 24)
        Me.btnLnkColor.Name = "btnLnkColor"
        Me.btnLnkColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnLnkColor.Size = New System.Drawing.Size(81, 25)
        Me.btnLnkColor.TabIndex = 7
        Me.btnLnkColor.Text = "Change &Colors"
        Me.btnLnkColor.UseVisualStyleBackColor = False
        '
        'cbHeight
        '
        Me.cbHeight.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbHeight.BackColor = System.Drawing.SystemColors.Window
        Me.cbHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbHeight.Items.AddRange(New Object() {"1", "2", "4", "8", "12", "16", "24", "32"})
        Me.cbHeight.Location = New System.Drawing.Point(171, 92)
        Me.cbHeight.Name = "cbHeight"
        Me.cbHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbHeight.Size = New System.Drawing.Size(41, 21)
        Me.cbHeight.TabIndex = 6
        Me.cbHeight.Text = "12"
        '
        'btnAnim
        '
        Me.btnAnim.BackColor = System.Drawing.SystemColors.Control
        Me.btnAnim.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAnim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnim.Location = New System.Drawing.Point(24, 224)
        Me.btnAnim.Name = "btnAnim"
        Me.btnAnim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnAnim.Size = New System.Drawing.Size(81, 25)
        Me.btnAnim.TabIndex = 4
        Me.btnAnim.Text = "&Animation"
        Me.btnAnim.UseVisualStyleBackColor = False
        '
        'Command3
        '
        Me.Command3.BackColor = System.Drawing.SystemColors.Control
        Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Location = New System.Drawing.Point(83, 269)
        Me.Command3.Name = "Command3"
        Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command3.Size = New System.Drawing.Size(81, 25)
        Me.Command3.TabIndex = 3
        Me.Command3.Text = "&Quit"
        Me.Command3.UseVisualStyleBackColor = False
        '
        'btnMove
        '
        Me.btnMove.BackColor = System.Drawing.SystemColors.Control
        Me.btnMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMove.Location = New System.Drawing.Point(147, 224)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMove.Size = New System.Drawing.Size(81, 25)
        Me.btnMove.TabIndex = 2
        Me.btnMove.Text = "&Move Object"
        Me.btnMove.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(201, 49)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Try dragging a graphic element and watch as MetaDraw automatically maintains link" & _
            "s or select a link and change its parameters"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.mdFitToControl
        Me.MDraw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MDraw.EditMode = BTIS.MetaDraw.EditMode.mdEditAll
        Me.MDraw.GradientStyle = BTIS.MetaDraw.GradientStyle.mdGradVertical
        Me.MDraw.Location = New System.Drawing.Point(14, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.OrigHeight = 4395.0!
        Me.MDraw.OrigWidth = 4365.0!
        Me.MDraw.PicBackColor = System.Drawing.Color.Aqua
        Me.MDraw.PicBorderColor = System.Drawing.Color.Teal
        Me.MDraw.PicHeight = 4395
        Me.MDraw.Picture = CType(resources.GetObject("MDraw.Picture"), BTIS.MetaDraw.MDPicture)
        Me.MDraw.PicWidth = 4365
        Me.MDraw.PicXSize = 5895.0!
        Me.MDraw.PicYSize = 6105.0!
        Me.MDraw.Size = New System.Drawing.Size(395, 409)
        Me.MDraw.TabIndex = 3
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.mdVAlignCenter
        '
        'Timer1
        '
        '
        'frmLinkDemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 434)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.Picture1)
        Me.Name = "frmLinkDemo"
        Me.Text = "MetaDraw as a diagramming tool"
        Me.Picture1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cbWidth As System.Windows.Forms.ComboBox
    Public WithEvents cbStyle As System.Windows.Forms.ComboBox
    Public WithEvents cbColor As System.Windows.Forms.ComboBox
    Public WithEvents btnWidth As System.Windows.Forms.Button
    Public WithEvents btnLnkStyle As System.Windows.Forms.Button
    Public WithEvents btnLnkColor As System.Windows.Forms.Button
    Public WithEvents cbHeight As System.Windows.Forms.ComboBox
    Public WithEvents btnAnim As System.Windows.Forms.Button
    Public WithEvents Command3 As System.Windows.Forms.Button
    Public WithEvents btnMove As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class

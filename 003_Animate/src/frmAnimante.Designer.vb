<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnimante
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
        Me.components = New System.ComponentModel.Container
        Me.scrZoom = New System.Windows.Forms.VScrollBar
        Me.btnQuit = New System.Windows.Forms.Button
        Me.scrSpeed = New System.Windows.Forms.VScrollBar
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSpeed = New System.Windows.Forms.Label
        Me.txtZoom = New System.Windows.Forms.Label
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.MyTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scrZoom
        '
        Me.scrZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scrZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrZoom.LargeChange = 100
        Me.scrZoom.Location = New System.Drawing.Point(353, 106)
        Me.scrZoom.Maximum = 400
        Me.scrZoom.Minimum = 1
        Me.scrZoom.Name = "scrZoom"
        Me.scrZoom.Size = New System.Drawing.Size(20, 91)
        Me.scrZoom.SmallChange = 50
        Me.scrZoom.TabIndex = 13
        Me.scrZoom.TabStop = True
        Me.scrZoom.Value = 100
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuit.BackColor = System.Drawing.SystemColors.Control
        Me.btnQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnQuit.Location = New System.Drawing.Point(352, 331)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnQuit.Size = New System.Drawing.Size(58, 25)
        Me.btnQuit.TabIndex = 16
        Me.btnQuit.Text = "&Quit"
        Me.btnQuit.UseVisualStyleBackColor = False
        '
        'scrSpeed
        '
        Me.scrSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scrSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.scrSpeed.LargeChange = 100
        Me.scrSpeed.Location = New System.Drawing.Point(391, 106)
        Me.scrSpeed.Maximum = 699
        Me.scrSpeed.Minimum = 1
        Me.scrSpeed.Name = "scrSpeed"
        Me.scrSpeed.Size = New System.Drawing.Size(20, 91)
        Me.scrSpeed.SmallChange = 10
        Me.scrSpeed.TabIndex = 15
        Me.scrSpeed.TabStop = True
        Me.scrSpeed.Value = 100
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.BackColor = System.Drawing.SystemColors.Control
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStop.Location = New System.Drawing.Point(350, 54)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStop.Size = New System.Drawing.Size(61, 25)
        Me.btnStop.TabIndex = 11
        Me.btnStop.Text = "S&top"
        Me.btnStop.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStart.Location = New System.Drawing.Point(350, 24)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStart.Size = New System.Drawing.Size(61, 25)
        Me.btnStart.TabIndex = 10
        Me.btnStart.Text = "&Start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 339)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(266, 20)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Double-click mouse  to change picture"
        '
        'txtSpeed
        '
        Me.txtSpeed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSpeed.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSpeed.Location = New System.Drawing.Point(381, 86)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpeed.Size = New System.Drawing.Size(40, 20)
        Me.txtSpeed.TabIndex = 14
        Me.txtSpeed.Text = "S&peed"
        Me.txtSpeed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtZoom
        '
        Me.txtZoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZoom.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtZoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtZoom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtZoom.Location = New System.Drawing.Point(342, 86)
        Me.txtZoom.Name = "txtZoom"
        Me.txtZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZoom.Size = New System.Drawing.Size(46, 20)
        Me.txtZoom.TabIndex = 12
        Me.txtZoom.Text = "&Zoom"
        Me.txtZoom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.Location = New System.Drawing.Point(12, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.PicXSize = 4680.0!
        Me.MDraw.PicYSize = 4620.0!
        Me.MDraw.Size = New System.Drawing.Size(316, 312)
        Me.MDraw.TabIndex = 20
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.Constant
        '
        'MyTimer
        '
        Me.MyTimer.Interval = 1
        '
        'frmAnimante
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 368)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.scrZoom)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.scrSpeed)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.txtZoom)
        Me.Name = "frmAnimante"
        Me.Text = "Lumier's Cinema"
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents scrZoom As System.Windows.Forms.VScrollBar
    Public WithEvents btnQuit As System.Windows.Forms.Button
    Public WithEvents scrSpeed As System.Windows.Forms.VScrollBar
    Public WithEvents btnStop As System.Windows.Forms.Button
    Public WithEvents btnStart As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtSpeed As System.Windows.Forms.Label
    Public WithEvents txtZoom As System.Windows.Forms.Label
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Public WithEvents MyTimer As System.Windows.Forms.Timer
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

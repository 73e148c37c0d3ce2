<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLighters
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

    'This call is required by the Windows Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLighters))
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.optLight_2 = New System.Windows.Forms.RadioButton
        Me.optLight_1 = New System.Windows.Forms.RadioButton
        Me.optLight_0 = New System.Windows.Forms.RadioButton
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.optHorz = New System.Windows.Forms.RadioButton
        Me.optVert = New System.Windows.Forms.RadioButton
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.pnlInfo = New System.Windows.Forms.Label
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.lblInfo = New System.Windows.Forms.Label
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optLight_2)
        Me.Frame3.Controls.Add(Me.optLight_1)
        Me.Frame3.Controls.Add(Me.optLight_0)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(223, 10)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(99, 89)
        Me.Frame3.TabIndex = 10
        Me.Frame3.TabStop = False
        '
        'optLight_2
        '
        Me.optLight_2.BackColor = System.Drawing.SystemColors.Control
        Me.optLight_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLight_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLight_2.Location = New System.Drawing.Point(10, 57)
        Me.optLight_2.Name = "optLight_2"
        Me.optLight_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLight_2.Size = New System.Drawing.Size(57, 20)
        Me.optLight_2.TabIndex = 11
        Me.optLight_2.TabStop = True
        Me.optLight_2.Text = "&Green"
        Me.optLight_2.UseVisualStyleBackColor = False
        '
        'optLight_1
        '
        Me.optLight_1.BackColor = System.Drawing.SystemColors.Control
        Me.optLight_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLight_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLight_1.Location = New System.Drawing.Point(10, 37)
        Me.optLight_1.Name = "optLight_1"
        Me.optLight_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLight_1.Size = New System.Drawing.Size(65, 15)
        Me.optLight_1.TabIndex = 8
        Me.optLight_1.TabStop = True
        Me.optLight_1.Text = "&Yellow"
        Me.optLight_1.UseVisualStyleBackColor = False
        '
        'optLight_0
        '
        Me.optLight_0.BackColor = System.Drawing.SystemColors.Control
        Me.optLight_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLight_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLight_0.Location = New System.Drawing.Point(10, 15)
        Me.optLight_0.Name = "optLight_0"
        Me.optLight_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optLight_0.Size = New System.Drawing.Size(57, 15)
        Me.optLight_0.TabIndex = 7
        Me.optLight_0.TabStop = True
        Me.optLight_0.Text = "&Red"
        Me.optLight_0.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optHorz)
        Me.Frame2.Controls.Add(Me.optVert)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(223, 107)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(101, 67)
        Me.Frame2.TabIndex = 9
        Me.Frame2.TabStop = False
        '
        'optHorz
        '
        Me.optHorz.BackColor = System.Drawing.SystemColors.Control
        Me.optHorz.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHorz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorz.Location = New System.Drawing.Point(9, 38)
        Me.optHorz.Name = "optHorz"
        Me.optHorz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHorz.Size = New System.Drawing.Size(81, 22)
        Me.optHorz.TabIndex = 10
        Me.optHorz.TabStop = True
        Me.optHorz.Text = "&Horizontal"
        Me.optHorz.UseVisualStyleBackColor = False
        '
        'optVert
        '
        Me.optVert.BackColor = System.Drawing.SystemColors.Control
        Me.optVert.Checked = True
        Me.optVert.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVert.Location = New System.Drawing.Point(10, 15)
        Me.optVert.Name = "optVert"
        Me.optVert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVert.Size = New System.Drawing.Size(65, 25)
        Me.optVert.TabIndex = 9
        Me.optVert.TabStop = True
        Me.optVert.Text = "&Vertical"
        Me.optVert.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.pnlInfo)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(22, 225)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(300, 39)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        '
        'pnlInfo
        '
        Me.pnlInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInfo.BackColor = System.Drawing.SystemColors.Control
        Me.pnlInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlInfo.Location = New System.Drawing.Point(8, 16)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pnlInfo.Size = New System.Drawing.Size(283, 20)
        Me.pnlInfo.TabIndex = 4
        Me.pnlInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdQuit
        '
        Me.cmdQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(233, 196)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(78, 23)
        Me.cmdQuit.TabIndex = 7
        Me.cmdQuit.Text = "&Quit"
        Me.cmdQuit.UseVisualStyleBackColor = False
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.mdAutoIn
        Me.MDraw.HotSpots = True
        Me.MDraw.Location = New System.Drawing.Point(13, 13)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.OrigHeight = CType(2881.0!, Single)
        Me.MDraw.OrigWidth = CType(2881.0!, Single)
        Me.MDraw.Picture = CType(resources.GetObject("MDraw.Picture"), BTIS.MetaDraw.MDPicture)
        Me.MDraw.PictureImage = CType(resources.GetObject("MDraw.PictureImage"), BTIS.MetaDraw.MDPicture)
        Me.MDraw.PicXSize = CType(3000.0!, Single)
        Me.MDraw.PicYSize = CType(3000.0!, Single)
        Me.MDraw.Size = New System.Drawing.Size(204, 206)
        Me.MDraw.TabIndex = 11
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Black
        Me.lblInfo.Location = New System.Drawing.Point(143, 130)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(49, 17)
        Me.lblInfo.TabIndex = 12
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblInfo.Visible = False
        '
        'frmLighters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 276)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdQuit)
        Me.Name = "frmLighters"
        Me.Text = "HotSpot Demo"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents optLight_2 As System.Windows.Forms.RadioButton
    Public WithEvents optLight_1 As System.Windows.Forms.RadioButton
    Public WithEvents optLight_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optHorz As System.Windows.Forms.RadioButton
    Public WithEvents optVert As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents pnlInfo As System.Windows.Forms.Label
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Public WithEvents lblInfo As System.Windows.Forms.Label

End Class

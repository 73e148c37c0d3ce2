<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		'Do not remove or modify this procedure!
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _cmdMode_9 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdMode_4 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdMode_2 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdMode_11 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdMode_0 As System.Windows.Forms.RadioButton
    Public WithEvents _cmdQuit_0 As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdLoad As System.Windows.Forms.Button
    Public WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents dlgFilesOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents cmdRead As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdClear = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._cmdMode_9 = New System.Windows.Forms.RadioButton
        Me._cmdMode_4 = New System.Windows.Forms.RadioButton
        Me._cmdMode_2 = New System.Windows.Forms.RadioButton
        Me._cmdMode_11 = New System.Windows.Forms.RadioButton
        Me._cmdMode_0 = New System.Windows.Forms.RadioButton
        Me._cmdQuit_0 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.dlgFilesOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdRead = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(446, 288)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(95, 25)
        Me.cmdClear.TabIndex = 19
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._cmdMode_9)
        Me.Frame1.Controls.Add(Me._cmdMode_4)
        Me.Frame1.Controls.Add(Me._cmdMode_2)
        Me.Frame1.Controls.Add(Me._cmdMode_11)
        Me.Frame1.Controls.Add(Me._cmdMode_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(446, 79)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(95, 150)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Mode"
        '
        '_cmdMode_9
        '
        Me._cmdMode_9.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMode_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMode_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMode_9.Location = New System.Drawing.Point(12, 117)
        Me._cmdMode_9.Name = "_cmdMode_9"
        Me._cmdMode_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMode_9.Size = New System.Drawing.Size(73, 22)
        Me._cmdMode_9.TabIndex = 10
        Me._cmdMode_9.TabStop = True
        Me._cmdMode_9.Text = "Polygon"
        Me._cmdMode_9.UseVisualStyleBackColor = False
        '
        '_cmdMode_4
        '
        Me._cmdMode_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMode_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMode_4.Location = New System.Drawing.Point(12, 95)
        Me._cmdMode_4.Name = "_cmdMode_4"
        Me._cmdMode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMode_4.Size = New System.Drawing.Size(73, 25)
        Me._cmdMode_4.TabIndex = 9
        Me._cmdMode_4.TabStop = True
        Me._cmdMode_4.Text = "Circle"
        Me._cmdMode_4.UseVisualStyleBackColor = False
        '
        '_cmdMode_2
        '
        Me._cmdMode_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMode_2.Checked = True
        Me._cmdMode_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMode_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMode_2.Location = New System.Drawing.Point(12, 77)
        Me._cmdMode_2.Name = "_cmdMode_2"
        Me._cmdMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMode_2.Size = New System.Drawing.Size(77, 21)
        Me._cmdMode_2.TabIndex = 8
        Me._cmdMode_2.TabStop = True
        Me._cmdMode_2.Text = "Rectangle"
        Me._cmdMode_2.UseVisualStyleBackColor = False
        '
        '_cmdMode_11
        '
        Me._cmdMode_11.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMode_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMode_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMode_11.Location = New System.Drawing.Point(12, 42)
        Me._cmdMode_11.Name = "_cmdMode_11"
        Me._cmdMode_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMode_11.Size = New System.Drawing.Size(49, 15)
        Me._cmdMode_11.TabIndex = 6
        Me._cmdMode_11.TabStop = True
        Me._cmdMode_11.Text = "Edit"
        Me._cmdMode_11.UseVisualStyleBackColor = False
        '
        '_cmdMode_0
        '
        Me._cmdMode_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdMode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdMode_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdMode_0.Location = New System.Drawing.Point(12, 19)
        Me._cmdMode_0.Name = "_cmdMode_0"
        Me._cmdMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdMode_0.Size = New System.Drawing.Size(49, 17)
        Me._cmdMode_0.TabIndex = 5
        Me._cmdMode_0.TabStop = True
        Me._cmdMode_0.Text = "View"
        Me._cmdMode_0.UseVisualStyleBackColor = False
        '
        '_cmdQuit_0
        '
        Me._cmdQuit_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cmdQuit_0.BackColor = System.Drawing.SystemColors.Control
        Me._cmdQuit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdQuit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdQuit_0.Location = New System.Drawing.Point(446, 342)
        Me._cmdQuit_0.Name = "_cmdQuit_0"
        Me._cmdQuit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdQuit_0.Size = New System.Drawing.Size(95, 25)
        Me._cmdQuit_0.TabIndex = 15
        Me._cmdQuit_0.Text = "&Quit"
        Me._cmdQuit_0.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(446, 48)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(95, 25)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "&Save witn Map"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdLoad
        '
        Me.cmdLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoad.Location = New System.Drawing.Point(446, 12)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoad.Size = New System.Drawing.Size(95, 25)
        Me.cmdLoad.TabIndex = 13
        Me.cmdLoad.Text = "&Load Picture"
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInfo.Location = New System.Drawing.Point(10, 426)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo.Size = New System.Drawing.Size(385, 30)
        Me.lblInfo.TabIndex = 17
        Me.lblInfo.Text = "Select new area and specify Tag information..."
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.HotSpots = True
        Me.MDraw.Location = New System.Drawing.Point(13, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.OrigHeight = 2805
        Me.MDraw.OrigWidth = 9105
        Me.MDraw.PicHeight = 187
        Me.MDraw.Picture = CType(resources.GetObject("MDraw.Picture"), BTIS.MetaDraw.MDPicture)
        Me.MDraw.PicWidth = 607
        Me.MDraw.PicXSize = 9105
        Me.MDraw.PicYSize = 2805
        Me.MDraw.Size = New System.Drawing.Size(427, 403)
        Me.MDraw.TabIndex = 20
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.VABTM
        '
        'dlgFilesOpen
        '
        Me.dlgFilesOpen.FileName = "OpenFileDialog1"
        '
        'cmdRead
        '
        Me.cmdRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRead.Location = New System.Drawing.Point(446, 252)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRead.Size = New System.Drawing.Size(95, 25)
        Me.cmdRead.TabIndex = 18
        Me.cmdRead.Text = "&Read HTML"
        Me.cmdRead.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 458)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdRead)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me._cmdQuit_0)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.lblInfo)
        Me.Name = "frmMain"
        Me.Text = "HTML ImageMap creator"
        Me.Frame1.ResumeLayout(False)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class

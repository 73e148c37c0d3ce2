<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClipBoard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ClipBoard))
        Me.MDraw1 = New BTIS.MetaDraw.MetaDraw
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAutoScale = New System.Windows.Forms.CheckBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.chkSelObj = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chkClrBeforeCopy = New System.Windows.Forms.CheckBox
        Me.chkEWMF = New System.Windows.Forms.CheckBox
        Me.chkWMF = New System.Windows.Forms.CheckBox
        Me.chkMDPalette = New System.Windows.Forms.CheckBox
        Me.chkDIB = New System.Windows.Forms.CheckBox
        Me.chkBMP = New System.Windows.Forms.CheckBox
        Me.chkMetaDraw = New System.Windows.Forms.CheckBox
        Me.Line1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.MDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MDraw1
        '
        Me.MDraw1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw1.EditMode = BTIS.MetaDraw.EditMode.DragResize
        Me.MDraw1.Location = New System.Drawing.Point(12, 12)
        Me.MDraw1.Name = "MDraw1"
        Me.MDraw1.OrigHeight = 4957
        Me.MDraw1.OrigWidth = 4825
        Me.MDraw1.PicHeight = 1986
        Me.MDraw1.PicLeft = 1
        Me.MDraw1.PicTop = 1
        Me.MDraw1.Picture = CType(resources.GetObject("MDraw1.Picture"), BTIS.MetaDraw.MDPicture)
        Me.MDraw1.PicWidth = 1930
        Me.MDraw1.PicXSize = 4825
        Me.MDraw1.PicYSize = 4957
        Me.MDraw1.Size = New System.Drawing.Size(351, 340)
        Me.MDraw1.TabIndex = 0
        '
        'ToolTip1
        '
        '
        'chkAutoScale
        '
        Me.chkAutoScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAutoScale.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoScale.Checked = True
        Me.chkAutoScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScale.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoScale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoScale.Location = New System.Drawing.Point(130, 497)
        Me.chkAutoScale.Name = "chkAutoScale"
        Me.chkAutoScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoScale.Size = New System.Drawing.Size(121, 17)
        Me.chkAutoScale.TabIndex = 21
        Me.chkAutoScale.Text = "Auto &Fit To Window"
        Me.chkAutoScale.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(258, 489)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(105, 25)
        Me.cmdExit.TabIndex = 20
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdLoad
        '
        Me.cmdLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoad.Location = New System.Drawing.Point(258, 449)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoad.Size = New System.Drawing.Size(105, 25)
        Me.cmdLoad.TabIndex = 19
        Me.cmdLoad.Text = "&Load Picture"
        Me.cmdLoad.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(258, 409)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(105, 25)
        Me.cmdClear.TabIndex = 16
        Me.cmdClear.Text = "C&lear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdCopy
        '
        Me.cmdCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCopy.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopy.Location = New System.Drawing.Point(258, 377)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCopy.Size = New System.Drawing.Size(105, 25)
        Me.cmdCopy.TabIndex = 15
        Me.cmdCopy.Text = "&Copy to Clipboard"
        Me.cmdCopy.UseVisualStyleBackColor = False
        '
        'chkSelObj
        '
        Me.chkSelObj.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSelObj.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelObj.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelObj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelObj.Location = New System.Drawing.Point(18, 497)
        Me.chkSelObj.Name = "chkSelObj"
        Me.chkSelObj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelObj.Size = New System.Drawing.Size(103, 17)
        Me.chkSelObj.TabIndex = 17
        Me.chkSelObj.Text = "Only &Selected"
        Me.chkSelObj.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkClrBeforeCopy)
        Me.Frame1.Controls.Add(Me.chkEWMF)
        Me.Frame1.Controls.Add(Me.chkWMF)
        Me.Frame1.Controls.Add(Me.chkMDPalette)
        Me.Frame1.Controls.Add(Me.chkDIB)
        Me.Frame1.Controls.Add(Me.chkBMP)
        Me.Frame1.Controls.Add(Me.chkMetaDraw)
        Me.Frame1.Controls.Add(Me.Line1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(10, 369)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(241, 121)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Clipboard Data Format Options"
        '
        'chkClrBeforeCopy
        '
        Me.chkClrBeforeCopy.BackColor = System.Drawing.SystemColors.Control
        Me.chkClrBeforeCopy.Checked = True
        Me.chkClrBeforeCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkClrBeforeCopy.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkClrBeforeCopy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClrBeforeCopy.Location = New System.Drawing.Point(8, 96)
        Me.chkClrBeforeCopy.Name = "chkClrBeforeCopy"
        Me.chkClrBeforeCopy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkClrBeforeCopy.Size = New System.Drawing.Size(113, 17)
        Me.chkClrBeforeCopy.TabIndex = 8
        Me.chkClrBeforeCopy.Text = "Clear before copy"
        Me.chkClrBeforeCopy.UseVisualStyleBackColor = False
        '
        'chkEWMF
        '
        Me.chkEWMF.BackColor = System.Drawing.SystemColors.Control
        Me.chkEWMF.Checked = True
        Me.chkEWMF.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEWMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEWMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEWMF.Location = New System.Drawing.Point(120, 40)
        Me.chkEWMF.Name = "chkEWMF"
        Me.chkEWMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEWMF.Size = New System.Drawing.Size(113, 17)
        Me.chkEWMF.TabIndex = 7
        Me.chkEWMF.Text = "Enhanced Metafile"
        Me.chkEWMF.UseVisualStyleBackColor = False
        '
        'chkWMF
        '
        Me.chkWMF.BackColor = System.Drawing.SystemColors.Control
        Me.chkWMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWMF.Location = New System.Drawing.Point(120, 16)
        Me.chkWMF.Name = "chkWMF"
        Me.chkWMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWMF.Size = New System.Drawing.Size(113, 17)
        Me.chkWMF.TabIndex = 6
        Me.chkWMF.Text = "Metafile"
        Me.chkWMF.UseVisualStyleBackColor = False
        '
        'chkMDPalette
        '
        Me.chkMDPalette.BackColor = System.Drawing.SystemColors.Control
        Me.chkMDPalette.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMDPalette.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMDPalette.Location = New System.Drawing.Point(120, 64)
        Me.chkMDPalette.Name = "chkMDPalette"
        Me.chkMDPalette.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMDPalette.Size = New System.Drawing.Size(113, 17)
        Me.chkMDPalette.TabIndex = 5
        Me.chkMDPalette.Text = "Palette"
        Me.chkMDPalette.UseVisualStyleBackColor = False
        '
        'chkDIB
        '
        Me.chkDIB.BackColor = System.Drawing.SystemColors.Control
        Me.chkDIB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDIB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDIB.Location = New System.Drawing.Point(8, 64)
        Me.chkDIB.Name = "chkDIB"
        Me.chkDIB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDIB.Size = New System.Drawing.Size(113, 17)
        Me.chkDIB.TabIndex = 4
        Me.chkDIB.Text = "DIB"
        Me.chkDIB.UseVisualStyleBackColor = False
        '
        'chkBMP
        '
        Me.chkBMP.BackColor = System.Drawing.SystemColors.Control
        Me.chkBMP.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBMP.Location = New System.Drawing.Point(8, 40)
        Me.chkBMP.Name = "chkBMP"
        Me.chkBMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBMP.Size = New System.Drawing.Size(113, 17)
        Me.chkBMP.TabIndex = 3
        Me.chkBMP.Text = "Bitmap"
        Me.chkBMP.UseVisualStyleBackColor = False
        '
        'chkMetaDraw
        '
        Me.chkMetaDraw.BackColor = System.Drawing.SystemColors.Control
        Me.chkMetaDraw.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMetaDraw.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMetaDraw.Location = New System.Drawing.Point(8, 16)
        Me.chkMetaDraw.Name = "chkMetaDraw"
        Me.chkMetaDraw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMetaDraw.Size = New System.Drawing.Size(113, 17)
        Me.chkMetaDraw.TabIndex = 2
        Me.chkMetaDraw.Text = "MetaDraw"
        Me.chkMetaDraw.UseVisualStyleBackColor = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(5, 88)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(230, 1)
        Me.Line1.TabIndex = 9
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "*.bmp;*.wmf;*.emf;*.ico"
        Me.OpenFileDialog1.Filter = "Pictures (*.bmp,*.wmf,*.emf,*.ico)|*.bmp;*.wmf;*.emf;*.ico|BMP files (*.bmp)|*.bm" & _
            "p|WMF files (*.wmf)|*.wmf|All files (*.*)|*.*"
        '
        'ClipBoard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(386, 563)
        Me.Controls.Add(Me.chkAutoScale)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.chkSelObj)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MDraw1)
        Me.Location = New System.Drawing.Point(0, 150)
        Me.Name = "ClipBoard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Exchange through ClipBoard: Source Form"
        CType(Me.MDraw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MDraw1 As BTIS.MetaDraw.MetaDraw
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkAutoScale As System.Windows.Forms.CheckBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdLoad As System.Windows.Forms.Button
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdCopy As System.Windows.Forms.Button
    Public WithEvents chkSelObj As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkClrBeforeCopy As System.Windows.Forms.CheckBox
    Public WithEvents chkEWMF As System.Windows.Forms.CheckBox
    Public WithEvents chkWMF As System.Windows.Forms.CheckBox
    Public WithEvents chkMDPalette As System.Windows.Forms.CheckBox
    Public WithEvents chkDIB As System.Windows.Forms.CheckBox
    Public WithEvents chkBMP As System.Windows.Forms.CheckBox
    Public WithEvents chkMetaDraw As System.Windows.Forms.CheckBox
    Public WithEvents Line1 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class

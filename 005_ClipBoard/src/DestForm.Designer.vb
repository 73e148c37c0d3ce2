<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DestForm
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
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.lblInfo = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.lblObjBottom = New System.Windows.Forms.Label
		Me.lblObjRight = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblObjTop = New System.Windows.Forms.Label
		Me.lblObjLeft = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblPicHeight = New System.Windows.Forms.Label
		Me.lblPicWidth = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblPicTop = New System.Windows.Forms.Label
		Me.lblPicLeft = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.chkInsert = New System.Windows.Forms.CheckBox
		Me.cmdPaste = New System.Windows.Forms.Button
		Me.cmdClear = New System.Windows.Forms.Button
		Me.chkAutoScale = New System.Windows.Forms.CheckBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.chkEWMF = New System.Windows.Forms.CheckBox
		Me.chkWMF = New System.Windows.Forms.CheckBox
		Me.chkDIB = New System.Windows.Forms.CheckBox
		Me.chkBMP = New System.Windows.Forms.CheckBox
		Me.chkMetaDraw = New System.Windows.Forms.CheckBox
		Me.MDraw1 = New BTIS.MetaDraw.MetaDraw
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.MDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame3
		'
		Me.Frame3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.lblInfo)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(244, 347)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(129, 41)
		Me.Frame3.TabIndex = 42
		Me.Frame3.TabStop = False
		'
		'lblInfo
		'
		Me.lblInfo.BackColor = System.Drawing.SystemColors.Control
		Me.lblInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInfo.Location = New System.Drawing.Point(6, 8)
		Me.lblInfo.Name = "lblInfo"
		Me.lblInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInfo.Size = New System.Drawing.Size(121, 27)
		Me.lblInfo.TabIndex = 29
		'
		'Frame2
		'
		Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.lblObjBottom)
		Me.Frame2.Controls.Add(Me.lblObjRight)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.lblObjTop)
		Me.Frame2.Controls.Add(Me.lblObjLeft)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.lblPicHeight)
		Me.Frame2.Controls.Add(Me.lblPicWidth)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.lblPicTop)
		Me.Frame2.Controls.Add(Me.lblPicLeft)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(15, 462)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(361, 57)
		Me.Frame2.TabIndex = 41
		Me.Frame2.TabStop = False
		'
		'lblObjBottom
		'
		Me.lblObjBottom.BackColor = System.Drawing.SystemColors.Control
		Me.lblObjBottom.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblObjBottom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblObjBottom.Location = New System.Drawing.Point(320, 32)
		Me.lblObjBottom.Name = "lblObjBottom"
		Me.lblObjBottom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblObjBottom.Size = New System.Drawing.Size(33, 17)
		Me.lblObjBottom.TabIndex = 27
		Me.lblObjBottom.Text = "0"
		'
		'lblObjRight
		'
		Me.lblObjRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblObjRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblObjRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblObjRight.Location = New System.Drawing.Point(320, 16)
		Me.lblObjRight.Name = "lblObjRight"
		Me.lblObjRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblObjRight.Size = New System.Drawing.Size(33, 17)
		Me.lblObjRight.TabIndex = 26
		Me.lblObjRight.Text = "0"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(264, 32)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(57, 17)
		Me.Label10.TabIndex = 25
		Me.Label10.Text = "ObjBottom: "
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(272, 16)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(49, 17)
		Me.Label9.TabIndex = 24
		Me.Label9.Text = "ObjRight: "
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblObjTop
		'
		Me.lblObjTop.BackColor = System.Drawing.SystemColors.Control
		Me.lblObjTop.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblObjTop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblObjTop.Location = New System.Drawing.Point(232, 32)
		Me.lblObjTop.Name = "lblObjTop"
		Me.lblObjTop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblObjTop.Size = New System.Drawing.Size(33, 17)
		Me.lblObjTop.TabIndex = 23
		Me.lblObjTop.Text = "0"
		'
		'lblObjLeft
		'
		Me.lblObjLeft.BackColor = System.Drawing.SystemColors.Control
		Me.lblObjLeft.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblObjLeft.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblObjLeft.Location = New System.Drawing.Point(232, 16)
		Me.lblObjLeft.Name = "lblObjLeft"
		Me.lblObjLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblObjLeft.Size = New System.Drawing.Size(33, 17)
		Me.lblObjLeft.TabIndex = 22
		Me.lblObjLeft.Text = "0"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(192, 32)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(41, 17)
		Me.Label6.TabIndex = 21
		Me.Label6.Text = "ObjTop: "
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(192, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(41, 17)
		Me.Label5.TabIndex = 20
		Me.Label5.Text = "ObjLeft: "
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblPicHeight
		'
		Me.lblPicHeight.BackColor = System.Drawing.SystemColors.Control
		Me.lblPicHeight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPicHeight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPicHeight.Location = New System.Drawing.Point(136, 32)
		Me.lblPicHeight.Name = "lblPicHeight"
		Me.lblPicHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPicHeight.Size = New System.Drawing.Size(33, 17)
		Me.lblPicHeight.TabIndex = 19
		Me.lblPicHeight.Text = "0"
		'
		'lblPicWidth
		'
		Me.lblPicWidth.BackColor = System.Drawing.SystemColors.Control
		Me.lblPicWidth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPicWidth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPicWidth.Location = New System.Drawing.Point(136, 16)
		Me.lblPicWidth.Name = "lblPicWidth"
		Me.lblPicWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPicWidth.Size = New System.Drawing.Size(33, 17)
		Me.lblPicWidth.TabIndex = 18
		Me.lblPicWidth.Text = "0"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(80, 32)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(57, 17)
		Me.Label4.TabIndex = 17
		Me.Label4.Text = "PicBottom: "
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(88, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(49, 17)
		Me.Label3.TabIndex = 16
		Me.Label3.Text = "PicRight: "
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblPicTop
		'
		Me.lblPicTop.BackColor = System.Drawing.SystemColors.Control
		Me.lblPicTop.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPicTop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPicTop.Location = New System.Drawing.Point(48, 32)
		Me.lblPicTop.Name = "lblPicTop"
		Me.lblPicTop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPicTop.Size = New System.Drawing.Size(33, 17)
		Me.lblPicTop.TabIndex = 15
		Me.lblPicTop.Text = "0"
		'
		'lblPicLeft
		'
		Me.lblPicLeft.BackColor = System.Drawing.SystemColors.Control
		Me.lblPicLeft.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPicLeft.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPicLeft.Location = New System.Drawing.Point(48, 16)
		Me.lblPicLeft.Name = "lblPicLeft"
		Me.lblPicLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPicLeft.Size = New System.Drawing.Size(33, 17)
		Me.lblPicLeft.TabIndex = 14
		Me.lblPicLeft.Text = "0"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 32)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(41, 17)
		Me.Label2.TabIndex = 13
		Me.Label2.Text = "PicTop: "
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(41, 17)
		Me.Label1.TabIndex = 12
		Me.Label1.Text = "PicLeft: "
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'chkInsert
		'
		Me.chkInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.chkInsert.BackColor = System.Drawing.SystemColors.Control
		Me.chkInsert.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkInsert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkInsert.Location = New System.Drawing.Point(20, 443)
		Me.chkInsert.Name = "chkInsert"
		Me.chkInsert.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkInsert.Size = New System.Drawing.Size(105, 17)
		Me.chkInsert.TabIndex = 40
		Me.chkInsert.Text = "&Insert to Picture"
		Me.chkInsert.UseVisualStyleBackColor = False
		'
		'cmdPaste
		'
		Me.cmdPaste.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdPaste.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPaste.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPaste.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPaste.Location = New System.Drawing.Point(252, 395)
		Me.cmdPaste.Name = "cmdPaste"
		Me.cmdPaste.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPaste.Size = New System.Drawing.Size(113, 25)
		Me.cmdPaste.TabIndex = 37
		Me.cmdPaste.Text = "&Paste from Clipboard"
		Me.cmdPaste.UseVisualStyleBackColor = False
		'
		'cmdClear
		'
		Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClear.Location = New System.Drawing.Point(253, 426)
		Me.cmdClear.Name = "cmdClear"
		Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClear.Size = New System.Drawing.Size(113, 25)
		Me.cmdClear.TabIndex = 36
		Me.cmdClear.Text = "&Clear"
		Me.cmdClear.UseVisualStyleBackColor = False
		'
		'chkAutoScale
		'
		Me.chkAutoScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.chkAutoScale.BackColor = System.Drawing.SystemColors.Control
		Me.chkAutoScale.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAutoScale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAutoScale.Location = New System.Drawing.Point(132, 443)
		Me.chkAutoScale.Name = "chkAutoScale"
		Me.chkAutoScale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAutoScale.Size = New System.Drawing.Size(121, 17)
		Me.chkAutoScale.TabIndex = 38
		Me.chkAutoScale.Text = "Auto &Fit To Window"
		Me.chkAutoScale.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkEWMF)
		Me.Frame1.Controls.Add(Me.chkWMF)
		Me.Frame1.Controls.Add(Me.chkDIB)
		Me.Frame1.Controls.Add(Me.chkBMP)
		Me.Frame1.Controls.Add(Me.chkMetaDraw)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 347)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(225, 89)
		Me.Frame1.TabIndex = 39
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Clipboard Data Format Options"
		'
		'chkEWMF
		'
		Me.chkEWMF.BackColor = System.Drawing.SystemColors.Control
		Me.chkEWMF.Checked = True
		Me.chkEWMF.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkEWMF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEWMF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEWMF.Location = New System.Drawing.Point(104, 40)
		Me.chkEWMF.Name = "chkEWMF"
		Me.chkEWMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEWMF.Size = New System.Drawing.Size(113, 17)
		Me.chkEWMF.TabIndex = 6
		Me.chkEWMF.Text = "Enhanced Metafile"
		Me.chkEWMF.UseVisualStyleBackColor = False
		'
		'chkWMF
		'
		Me.chkWMF.BackColor = System.Drawing.SystemColors.Control
		Me.chkWMF.Checked = True
		Me.chkWMF.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkWMF.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkWMF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkWMF.Location = New System.Drawing.Point(104, 16)
		Me.chkWMF.Name = "chkWMF"
		Me.chkWMF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkWMF.Size = New System.Drawing.Size(113, 17)
		Me.chkWMF.TabIndex = 5
		Me.chkWMF.Text = "Metafile"
		Me.chkWMF.UseVisualStyleBackColor = False
		'
		'chkDIB
		'
		Me.chkDIB.BackColor = System.Drawing.SystemColors.Control
		Me.chkDIB.Checked = True
		Me.chkDIB.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDIB.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDIB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDIB.Location = New System.Drawing.Point(8, 64)
		Me.chkDIB.Name = "chkDIB"
		Me.chkDIB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDIB.Size = New System.Drawing.Size(91, 17)
		Me.chkDIB.TabIndex = 4
		Me.chkDIB.Text = "DIB"
		Me.chkDIB.UseVisualStyleBackColor = False
		'
		'chkBMP
		'
		Me.chkBMP.BackColor = System.Drawing.SystemColors.Control
		Me.chkBMP.Checked = True
		Me.chkBMP.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkBMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBMP.Location = New System.Drawing.Point(8, 40)
		Me.chkBMP.Name = "chkBMP"
		Me.chkBMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBMP.Size = New System.Drawing.Size(91, 17)
		Me.chkBMP.TabIndex = 3
		Me.chkBMP.Text = "Bitmap"
		Me.chkBMP.UseVisualStyleBackColor = False
		'
		'chkMetaDraw
		'
		Me.chkMetaDraw.BackColor = System.Drawing.SystemColors.Control
		Me.chkMetaDraw.Checked = True
		Me.chkMetaDraw.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkMetaDraw.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMetaDraw.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMetaDraw.Location = New System.Drawing.Point(8, 16)
		Me.chkMetaDraw.Name = "chkMetaDraw"
		Me.chkMetaDraw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMetaDraw.Size = New System.Drawing.Size(91, 17)
		Me.chkMetaDraw.TabIndex = 2
		Me.chkMetaDraw.Text = "MetaDraw"
		Me.chkMetaDraw.UseVisualStyleBackColor = False
		'
		'MDraw1
		'
		Me.MDraw1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.MDraw1.Location = New System.Drawing.Point(15, 13)
		Me.MDraw1.Name = "MDraw1"
		Me.MDraw1.Size = New System.Drawing.Size(361, 328)
		Me.MDraw1.TabIndex = 43
		Me.MDraw1.TextVAlign = BTIS.MetaDraw.TextVAlign.Middle
		'
		'DestForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(391, 536)
		Me.Controls.Add(Me.MDraw1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.chkInsert)
		Me.Controls.Add(Me.cmdPaste)
		Me.Controls.Add(Me.cmdClear)
		Me.Controls.Add(Me.chkAutoScale)
		Me.Controls.Add(Me.Frame1)
		Me.Location = New System.Drawing.Point(450, 150)
		Me.Name = "DestForm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Exchange through ClipBoard: Destinantion Form"
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.MDraw1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents lblInfo As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents lblObjBottom As System.Windows.Forms.Label
	Public WithEvents lblObjRight As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents lblObjTop As System.Windows.Forms.Label
	Public WithEvents lblObjLeft As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblPicHeight As System.Windows.Forms.Label
	Public WithEvents lblPicWidth As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblPicTop As System.Windows.Forms.Label
	Public WithEvents lblPicLeft As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents chkInsert As System.Windows.Forms.CheckBox
	Public WithEvents cmdPaste As System.Windows.Forms.Button
	Public WithEvents cmdClear As System.Windows.Forms.Button
	Public WithEvents chkAutoScale As System.Windows.Forms.CheckBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents chkEWMF As System.Windows.Forms.CheckBox
	Public WithEvents chkWMF As System.Windows.Forms.CheckBox
	Public WithEvents chkDIB As System.Windows.Forms.CheckBox
	Public WithEvents chkBMP As System.Windows.Forms.CheckBox
	Public WithEvents chkMetaDraw As System.Windows.Forms.CheckBox
	Friend WithEvents MDraw1 As BTIS.MetaDraw.MetaDraw
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DropFile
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
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.btnQuit = New System.Windows.Forms.Button
        Me.chkScale = New System.Windows.Forms.CheckBox
        Me.btnFlMngr = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.optDModeSeveralFiles = New System.Windows.Forms.RadioButton
        Me.optDModeOneFile = New System.Windows.Forms.RadioButton
        Me.optDModeDisable = New System.Windows.Forms.RadioButton
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MDraw
        '
        Me.MDraw.AllowDrop = True
        Me.MDraw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MDraw.EditMode = BTIS.MetaDraw.EditMode.emEMFSelect
        Me.MDraw.Location = New System.Drawing.Point(12, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.Size = New System.Drawing.Size(395, 327)
        Me.MDraw.TabIndex = 0
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.tvaDefault
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnQuit.BackColor = System.Drawing.SystemColors.Control
        Me.btnQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnQuit.Location = New System.Drawing.Point(302, 385)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnQuit.Size = New System.Drawing.Size(89, 25)
        Me.btnQuit.TabIndex = 11
        Me.btnQuit.Text = "&Quit"
        Me.btnQuit.UseVisualStyleBackColor = False
        '
        'chkScale
        '
        Me.chkScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkScale.BackColor = System.Drawing.SystemColors.Control
        Me.chkScale.Checked = True
        Me.chkScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScale.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkScale.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScale.Location = New System.Drawing.Point(22, 393)
        Me.chkScale.Name = "chkScale"
        Me.chkScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkScale.Size = New System.Drawing.Size(97, 17)
        Me.chkScale.TabIndex = 10
        Me.chkScale.Text = "&Auto Scale"
        Me.chkScale.UseVisualStyleBackColor = False
        '
        'btnFlMngr
        '
        Me.btnFlMngr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFlMngr.BackColor = System.Drawing.SystemColors.Control
        Me.btnFlMngr.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFlMngr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFlMngr.Location = New System.Drawing.Point(286, 353)
        Me.btnFlMngr.Name = "btnFlMngr"
        Me.btnFlMngr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFlMngr.Size = New System.Drawing.Size(121, 25)
        Me.btnFlMngr.TabIndex = 9
        Me.btnFlMngr.Text = "Start &FileManager"
        Me.btnFlMngr.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optDModeSeveralFiles)
        Me.Frame1.Controls.Add(Me.optDModeOneFile)
        Me.Frame1.Controls.Add(Me.optDModeDisable)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(14, 345)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(257, 41)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Drag&&Drop &Mode"
        '
        'optDModeSeveralFiles
        '
        Me.optDModeSeveralFiles.BackColor = System.Drawing.SystemColors.Control
        Me.optDModeSeveralFiles.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDModeSeveralFiles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDModeSeveralFiles.Location = New System.Drawing.Point(152, 16)
        Me.optDModeSeveralFiles.Name = "optDModeSeveralFiles"
        Me.optDModeSeveralFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDModeSeveralFiles.Size = New System.Drawing.Size(97, 17)
        Me.optDModeSeveralFiles.TabIndex = 4
        Me.optDModeSeveralFiles.TabStop = True
        Me.optDModeSeveralFiles.Text = "&Several Files"
        Me.optDModeSeveralFiles.UseVisualStyleBackColor = False
        '
        'optDModeOneFile
        '
        Me.optDModeOneFile.BackColor = System.Drawing.SystemColors.Control
        Me.optDModeOneFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDModeOneFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDModeOneFile.Location = New System.Drawing.Point(80, 16)
        Me.optDModeOneFile.Name = "optDModeOneFile"
        Me.optDModeOneFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDModeOneFile.Size = New System.Drawing.Size(73, 17)
        Me.optDModeOneFile.TabIndex = 3
        Me.optDModeOneFile.TabStop = True
        Me.optDModeOneFile.Text = "&One File"
        Me.optDModeOneFile.UseVisualStyleBackColor = False
        '
        'optDModeDisable
        '
        Me.optDModeDisable.BackColor = System.Drawing.SystemColors.Control
        Me.optDModeDisable.Checked = True
        Me.optDModeDisable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDModeDisable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDModeDisable.Location = New System.Drawing.Point(8, 16)
        Me.optDModeDisable.Name = "optDModeDisable"
        Me.optDModeDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDModeDisable.Size = New System.Drawing.Size(73, 17)
        Me.optDModeDisable.TabIndex = 2
        Me.optDModeDisable.TabStop = True
        Me.optDModeDisable.Text = "&Disable"
        Me.optDModeDisable.UseVisualStyleBackColor = False
        '
        'DropFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 429)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.chkScale)
        Me.Controls.Add(Me.btnFlMngr)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MDraw)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "DropFile"
        Me.Text = "Form1"
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Public WithEvents btnQuit As System.Windows.Forms.Button
    Public WithEvents chkScale As System.Windows.Forms.CheckBox
    Public WithEvents btnFlMngr As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optDModeSeveralFiles As System.Windows.Forms.RadioButton
    Public WithEvents optDModeOneFile As System.Windows.Forms.RadioButton
    Public WithEvents optDModeDisable As System.Windows.Forms.RadioButton

End Class

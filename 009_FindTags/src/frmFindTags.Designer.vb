<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindTags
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
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chkMatchCase = New System.Windows.Forms.CheckBox
        Me.chkFullString = New System.Windows.Forms.CheckBox
        Me.txtTagName = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtTagVal = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnQuit = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.EditMode = CType(11, BTIS.MetaDraw.EditMode)
        Me.MDraw.Location = New System.Drawing.Point(12, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.Size = New System.Drawing.Size(411, 406)
        Me.MDraw.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkMatchCase)
        Me.Frame2.Controls.Add(Me.chkFullString)
        Me.Frame2.Controls.Add(Me.txtTagName)
        Me.Frame2.Controls.Add(Me.btnSearch)
        Me.Frame2.Controls.Add(Me.txtTagVal)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(429, 111)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(169, 169)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Object Search:"
        '
        'chkMatchCase
        '
        Me.chkMatchCase.BackColor = System.Drawing.SystemColors.Control
        Me.chkMatchCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMatchCase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMatchCase.Location = New System.Drawing.Point(16, 136)
        Me.chkMatchCase.Name = "chkMatchCase"
        Me.chkMatchCase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMatchCase.Size = New System.Drawing.Size(145, 25)
        Me.chkMatchCase.TabIndex = 13
        Me.chkMatchCase.Text = "Case Sensitive"
        Me.chkMatchCase.UseVisualStyleBackColor = False
        '
        'chkFullString
        '
        Me.chkFullString.BackColor = System.Drawing.SystemColors.Control
        Me.chkFullString.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFullString.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFullString.Location = New System.Drawing.Point(16, 112)
        Me.chkFullString.Name = "chkFullString"
        Me.chkFullString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFullString.Size = New System.Drawing.Size(145, 25)
        Me.chkFullString.TabIndex = 12
        Me.chkFullString.Text = "Full String Search"
        Me.chkFullString.UseVisualStyleBackColor = False
        '
        'txtTagName
        '
        Me.txtTagName.AcceptsReturn = True
        Me.txtTagName.BackColor = System.Drawing.SystemColors.Window
        Me.txtTagName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTagName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTagName.Location = New System.Drawing.Point(48, 16)
        Me.txtTagName.MaxLength = 0
        Me.txtTagName.Name = "txtTagName"
        Me.txtTagName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTagName.Size = New System.Drawing.Size(113, 20)
        Me.txtTagName.TabIndex = 8
        Me.txtTagName.Text = "*"
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSearch.Location = New System.Drawing.Point(56, 80)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSearch.Size = New System.Drawing.Size(89, 25)
        Me.btnSearch.TabIndex = 11
        Me.btnSearch.Text = "&Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'txtTagVal
        '
        Me.txtTagVal.AcceptsReturn = True
        Me.txtTagVal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTagVal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTagVal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTagVal.Location = New System.Drawing.Point(48, 48)
        Me.txtTagVal.MaxLength = 0
        Me.txtTagVal.Name = "txtTagVal"
        Me.txtTagVal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTagVal.Size = New System.Drawing.Size(113, 20)
        Me.txtTagVal.TabIndex = 10
        Me.txtTagVal.Text = "Line"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 25)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Tag Name:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Value: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtInfo)
        Me.Frame1.Controls.Add(Me.txtName)
        Me.Frame1.Controls.Add(Me.txtType)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(429, 7)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(169, 97)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tags:"
        '
        'txtInfo
        '
        Me.txtInfo.AcceptsReturn = True
        Me.txtInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtInfo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInfo.Location = New System.Drawing.Point(48, 64)
        Me.txtInfo.MaxLength = 0
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInfo.Size = New System.Drawing.Size(113, 20)
        Me.txtInfo.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(48, 40)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(113, 20)
        Me.txtName.TabIndex = 4
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(48, 16)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(113, 20)
        Me.txtType.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Info: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(41, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Name: "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Type: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuit.BackColor = System.Drawing.SystemColors.Control
        Me.btnQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnQuit.Location = New System.Drawing.Point(477, 295)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnQuit.Size = New System.Drawing.Size(81, 25)
        Me.btnQuit.TabIndex = 17
        Me.btnQuit.Text = "&Quit"
        Me.btnQuit.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'frmFindTags
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 444)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.MDraw)
        Me.Name = "frmFindTags"
        Me.Text = "Search Objects by Tag"
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents chkMatchCase As System.Windows.Forms.CheckBox
    Public WithEvents chkFullString As System.Windows.Forms.CheckBox
    Public WithEvents txtTagName As System.Windows.Forms.TextBox
    Public WithEvents btnSearch As System.Windows.Forms.Button
    Public WithEvents txtTagVal As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txtInfo As System.Windows.Forms.TextBox
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents txtType As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents btnQuit As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
End Class

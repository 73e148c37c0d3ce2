<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTextEdit
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.edtSize = New System.Windows.Forms.TextBox
        Me.edtAngle = New System.Windows.Forms.TextBox
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me._opVAlign_3 = New System.Windows.Forms.RadioButton
        Me._opVAlign_0 = New System.Windows.Forms.RadioButton
        Me._opVAlign_1 = New System.Windows.Forms.RadioButton
        Me._opVAlign_2 = New System.Windows.Forms.RadioButton
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._opHAlign_2 = New System.Windows.Forms.RadioButton
        Me._opHAlign_1 = New System.Windows.Forms.RadioButton
        Me._opHAlign_0 = New System.Windows.Forms.RadioButton
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me._opTextStyle_2 = New System.Windows.Forms.RadioButton
        Me._opTextStyle_1 = New System.Windows.Forms.RadioButton
        Me._opTextStyle_0 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'edtSize
        '
        Me.edtSize.AcceptsReturn = True
        Me.edtSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtSize.BackColor = System.Drawing.SystemColors.Window
        Me.edtSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtSize.Location = New System.Drawing.Point(543, 196)
        Me.edtSize.MaxLength = 0
        Me.edtSize.Name = "edtSize"
        Me.edtSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtSize.Size = New System.Drawing.Size(33, 20)
        Me.edtSize.TabIndex = 30
        Me.edtSize.Text = "24"
        '
        'edtAngle
        '
        Me.edtAngle.AcceptsReturn = True
        Me.edtAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtAngle.BackColor = System.Drawing.SystemColors.Window
        Me.edtAngle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.edtAngle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.edtAngle.Location = New System.Drawing.Point(455, 196)
        Me.edtAngle.MaxLength = 0
        Me.edtAngle.Name = "edtAngle"
        Me.edtAngle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edtAngle.Size = New System.Drawing.Size(33, 20)
        Me.edtAngle.TabIndex = 29
        Me.edtAngle.Text = "0"
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(431, 260)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(65, 25)
        Me.cmdNew.TabIndex = 28
        Me.cmdNew.Text = "&Random"
        Me.cmdNew.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEdit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit.Location = New System.Drawing.Point(503, 260)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit.Size = New System.Drawing.Size(65, 25)
        Me.cmdEdit.TabIndex = 27
        Me.cmdEdit.Text = "&Edit"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me._opVAlign_3)
        Me.Frame3.Controls.Add(Me._opVAlign_0)
        Me.Frame3.Controls.Add(Me._opVAlign_1)
        Me.Frame3.Controls.Add(Me._opVAlign_2)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(503, 92)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(73, 89)
        Me.Frame3.TabIndex = 26
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Vertical"
        '
        '_opVAlign_3
        '
        Me._opVAlign_3.BackColor = System.Drawing.SystemColors.Control
        Me._opVAlign_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._opVAlign_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opVAlign_3.Location = New System.Drawing.Point(8, 48)
        Me._opVAlign_3.Name = "_opVAlign_3"
        Me._opVAlign_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opVAlign_3.Size = New System.Drawing.Size(63, 17)
        Me._opVAlign_3.TabIndex = 14
        Me._opVAlign_3.TabStop = True
        Me._opVAlign_3.Text = "Baseline"
        Me._opVAlign_3.UseVisualStyleBackColor = False
        '
        '_opVAlign_0
        '
        Me._opVAlign_0.BackColor = System.Drawing.SystemColors.Control
        Me._opVAlign_0.Checked = True
        Me._opVAlign_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opVAlign_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opVAlign_0.Location = New System.Drawing.Point(8, 16)
        Me._opVAlign_0.Name = "_opVAlign_0"
        Me._opVAlign_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opVAlign_0.Size = New System.Drawing.Size(63, 17)
        Me._opVAlign_0.TabIndex = 12
        Me._opVAlign_0.TabStop = True
        Me._opVAlign_0.Text = "Top"
        Me._opVAlign_0.UseVisualStyleBackColor = False
        '
        '_opVAlign_1
        '
        Me._opVAlign_1.BackColor = System.Drawing.SystemColors.Control
        Me._opVAlign_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opVAlign_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opVAlign_1.Location = New System.Drawing.Point(8, 32)
        Me._opVAlign_1.Name = "_opVAlign_1"
        Me._opVAlign_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opVAlign_1.Size = New System.Drawing.Size(63, 17)
        Me._opVAlign_1.TabIndex = 13
        Me._opVAlign_1.TabStop = True
        Me._opVAlign_1.Text = "VCenter"
        Me._opVAlign_1.UseVisualStyleBackColor = False
        '
        '_opVAlign_2
        '
        Me._opVAlign_2.BackColor = System.Drawing.SystemColors.Control
        Me._opVAlign_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._opVAlign_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opVAlign_2.Location = New System.Drawing.Point(8, 64)
        Me._opVAlign_2.Name = "_opVAlign_2"
        Me._opVAlign_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opVAlign_2.Size = New System.Drawing.Size(63, 17)
        Me._opVAlign_2.TabIndex = 15
        Me._opVAlign_2.TabStop = True
        Me._opVAlign_2.Text = "Bottom"
        Me._opVAlign_2.UseVisualStyleBackColor = False
        '
        'cmdClear
        '
        Me.cmdClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(503, 228)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(65, 25)
        Me.cmdClear.TabIndex = 25
        Me.cmdClear.Text = "&Clear"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(431, 228)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(65, 25)
        Me.cmdAdd.TabIndex = 24
        Me.cmdAdd.Text = "&Add"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me._opHAlign_2)
        Me.Frame2.Controls.Add(Me._opHAlign_1)
        Me.Frame2.Controls.Add(Me._opHAlign_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(423, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(73, 89)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Horizontal"
        '
        '_opHAlign_2
        '
        Me._opHAlign_2.BackColor = System.Drawing.SystemColors.Control
        Me._opHAlign_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._opHAlign_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opHAlign_2.Location = New System.Drawing.Point(8, 64)
        Me._opHAlign_2.Name = "_opHAlign_2"
        Me._opHAlign_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opHAlign_2.Size = New System.Drawing.Size(57, 17)
        Me._opHAlign_2.TabIndex = 8
        Me._opHAlign_2.TabStop = True
        Me._opHAlign_2.Text = "Right"
        Me._opHAlign_2.UseVisualStyleBackColor = False
        '
        '_opHAlign_1
        '
        Me._opHAlign_1.BackColor = System.Drawing.SystemColors.Control
        Me._opHAlign_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opHAlign_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opHAlign_1.Location = New System.Drawing.Point(8, 40)
        Me._opHAlign_1.Name = "_opHAlign_1"
        Me._opHAlign_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opHAlign_1.Size = New System.Drawing.Size(57, 17)
        Me._opHAlign_1.TabIndex = 7
        Me._opHAlign_1.TabStop = True
        Me._opHAlign_1.Text = "Center"
        Me._opHAlign_1.UseVisualStyleBackColor = False
        '
        '_opHAlign_0
        '
        Me._opHAlign_0.BackColor = System.Drawing.SystemColors.Control
        Me._opHAlign_0.Checked = True
        Me._opHAlign_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opHAlign_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opHAlign_0.Location = New System.Drawing.Point(8, 16)
        Me._opHAlign_0.Name = "_opHAlign_0"
        Me._opHAlign_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opHAlign_0.Size = New System.Drawing.Size(57, 17)
        Me._opHAlign_0.TabIndex = 6
        Me._opHAlign_0.TabStop = True
        Me._opHAlign_0.Text = "Left"
        Me._opHAlign_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._opTextStyle_2)
        Me.Frame1.Controls.Add(Me._opTextStyle_1)
        Me.Frame1.Controls.Add(Me._opTextStyle_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(423, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(153, 73)
        Me.Frame1.TabIndex = 22
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Text Style"
        '
        '_opTextStyle_2
        '
        Me._opTextStyle_2.BackColor = System.Drawing.SystemColors.Control
        Me._opTextStyle_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._opTextStyle_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opTextStyle_2.Location = New System.Drawing.Point(8, 48)
        Me._opTextStyle_2.Name = "_opTextStyle_2"
        Me._opTextStyle_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opTextStyle_2.Size = New System.Drawing.Size(129, 17)
        Me._opTextStyle_2.TabIndex = 5
        Me._opTextStyle_2.TabStop = True
        Me._opTextStyle_2.Text = "&Multiline (Boxed)"
        Me._opTextStyle_2.UseVisualStyleBackColor = False
        '
        '_opTextStyle_1
        '
        Me._opTextStyle_1.BackColor = System.Drawing.SystemColors.Control
        Me._opTextStyle_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._opTextStyle_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opTextStyle_1.Location = New System.Drawing.Point(8, 32)
        Me._opTextStyle_1.Name = "_opTextStyle_1"
        Me._opTextStyle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opTextStyle_1.Size = New System.Drawing.Size(129, 17)
        Me._opTextStyle_1.TabIndex = 3
        Me._opTextStyle_1.TabStop = True
        Me._opTextStyle_1.Text = "Single line (&Boxed)"
        Me._opTextStyle_1.UseVisualStyleBackColor = False
        '
        '_opTextStyle_0
        '
        Me._opTextStyle_0.BackColor = System.Drawing.SystemColors.Control
        Me._opTextStyle_0.Checked = True
        Me._opTextStyle_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._opTextStyle_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._opTextStyle_0.Location = New System.Drawing.Point(8, 16)
        Me._opTextStyle_0.Name = "_opTextStyle_0"
        Me._opTextStyle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._opTextStyle_0.Size = New System.Drawing.Size(129, 17)
        Me._opTextStyle_0.TabIndex = 2
        Me._opTextStyle_0.TabStop = True
        Me._opTextStyle_0.Text = "Singlle line (&Standard)"
        Me._opTextStyle_0.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(495, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Font Size:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(423, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Angle:"
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.Text
        Me.MDraw.Location = New System.Drawing.Point(12, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.PicXSize = 6015!
        Me.MDraw.PicYSize = 6015!
        Me.MDraw.Size = New System.Drawing.Size(405, 412)
        Me.MDraw.TabIndex = 33
        Me.MDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.Bottom
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'frmTextEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 436)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.edtSize)
        Me.Controls.Add(Me.edtAngle)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmTextEdit"
        Me.Text = "Text Edit sample"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents edtSize As System.Windows.Forms.TextBox
    Public WithEvents edtAngle As System.Windows.Forms.TextBox
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents cmdEdit As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _opVAlign_3 As System.Windows.Forms.RadioButton
    Public WithEvents _opVAlign_0 As System.Windows.Forms.RadioButton
    Public WithEvents _opVAlign_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opVAlign_2 As System.Windows.Forms.RadioButton
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdAdd As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _opHAlign_2 As System.Windows.Forms.RadioButton
    Public WithEvents _opHAlign_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opHAlign_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _opTextStyle_2 As System.Windows.Forms.RadioButton
    Public WithEvents _opTextStyle_1 As System.Windows.Forms.RadioButton
    Public WithEvents _opTextStyle_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
#End Region 
End Class

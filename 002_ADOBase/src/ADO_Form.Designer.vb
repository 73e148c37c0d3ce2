<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ADO_Form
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ADO_Form))
        Me.MetaDraw = New BTIS.MetaDraw.MetaDraw
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cmdEdit_11 = New System.Windows.Forms.Button
        Me.cmdEdit_8 = New System.Windows.Forms.Button
        Me.cmdEdit_2 = New System.Windows.Forms.Button
        Me.cmdEdit_1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdRecNew = New System.Windows.Forms.Button
        Me.cmdNavigate_3 = New System.Windows.Forms.Button
        Me.cmdNavigate_2 = New System.Windows.Forms.Button
        Me.cmdNavigate_1 = New System.Windows.Forms.Button
        Me.cmdNavigate_0 = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.MetaDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetaDraw
        '
        Me.MetaDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetaDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.Fit
        Me.MetaDraw.Location = New System.Drawing.Point(13, 37)
        Me.MetaDraw.Name = "MetaDraw"
        Me.MetaDraw.PicXSize = 5430.0!
        Me.MetaDraw.PicYSize = 5430.0!
        Me.MetaDraw.Size = New System.Drawing.Size(583, 366)
        Me.MetaDraw.TabIndex = 0
        Me.MetaDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.Base
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(224, 6)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(73, 25)
        Me.cmdClear.TabIndex = 13
        Me.cmdClear.Text = "Clear Picture"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdEdit_11
        '
        Me.cmdEdit_11.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit_11.Image = CType(resources.GetObject("cmdEdit_11.Image"), System.Drawing.Image)
        Me.cmdEdit_11.Location = New System.Drawing.Point(71, 6)
        Me.cmdEdit_11.Name = "cmdEdit_11"
        Me.cmdEdit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit_11.Size = New System.Drawing.Size(31, 25)
        Me.cmdEdit_11.TabIndex = 11
        Me.cmdEdit_11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEdit_11.UseVisualStyleBackColor = False
        '
        'cmdEdit_8
        '
        Me.cmdEdit_8.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit_8.Image = CType(resources.GetObject("cmdEdit_8.Image"), System.Drawing.Image)
        Me.cmdEdit_8.Location = New System.Drawing.Point(170, 6)
        Me.cmdEdit_8.Name = "cmdEdit_8"
        Me.cmdEdit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit_8.Size = New System.Drawing.Size(31, 25)
        Me.cmdEdit_8.TabIndex = 10
        Me.cmdEdit_8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEdit_8.UseVisualStyleBackColor = False
        '
        'cmdEdit_2
        '
        Me.cmdEdit_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit_2.Image = CType(resources.GetObject("cmdEdit_2.Image"), System.Drawing.Image)
        Me.cmdEdit_2.Location = New System.Drawing.Point(137, 6)
        Me.cmdEdit_2.Name = "cmdEdit_2"
        Me.cmdEdit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit_2.Size = New System.Drawing.Size(31, 25)
        Me.cmdEdit_2.TabIndex = 9
        Me.cmdEdit_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEdit_2.UseVisualStyleBackColor = False
        '
        'cmdEdit_1
        '
        Me.cmdEdit_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit_1.Image = CType(resources.GetObject("cmdEdit_1.Image"), System.Drawing.Image)
        Me.cmdEdit_1.Location = New System.Drawing.Point(104, 6)
        Me.cmdEdit_1.Name = "cmdEdit_1"
        Me.cmdEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit_1.Size = New System.Drawing.Size(31, 25)
        Me.cmdEdit_1.TabIndex = 8
        Me.cmdEdit_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdEdit_1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(67, 16)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Edit Mode:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.Location = New System.Drawing.Point(199, 415)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(31, 25)
        Me.cmdDelete.TabIndex = 20
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdRecNew
        '
        Me.cmdRecNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRecNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecNew.Image = CType(resources.GetObject("cmdRecNew.Image"), System.Drawing.Image)
        Me.cmdRecNew.Location = New System.Drawing.Point(133, 415)
        Me.cmdRecNew.Name = "cmdRecNew"
        Me.cmdRecNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecNew.Size = New System.Drawing.Size(28, 25)
        Me.cmdRecNew.TabIndex = 19
        Me.cmdRecNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRecNew.UseVisualStyleBackColor = False
        '
        'cmdNavigate_3
        '
        Me.cmdNavigate_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNavigate_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNavigate_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNavigate_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNavigate_3.Image = CType(resources.GetObject("cmdNavigate_3.Image"), System.Drawing.Image)
        Me.cmdNavigate_3.Location = New System.Drawing.Point(103, 415)
        Me.cmdNavigate_3.Name = "cmdNavigate_3"
        Me.cmdNavigate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNavigate_3.Size = New System.Drawing.Size(28, 25)
        Me.cmdNavigate_3.TabIndex = 18
        Me.cmdNavigate_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNavigate_3.UseVisualStyleBackColor = False
        '
        'cmdNavigate_2
        '
        Me.cmdNavigate_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNavigate_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNavigate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNavigate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNavigate_2.Image = CType(resources.GetObject("cmdNavigate_2.Image"), System.Drawing.Image)
        Me.cmdNavigate_2.Location = New System.Drawing.Point(73, 415)
        Me.cmdNavigate_2.Name = "cmdNavigate_2"
        Me.cmdNavigate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNavigate_2.Size = New System.Drawing.Size(28, 25)
        Me.cmdNavigate_2.TabIndex = 17
        Me.cmdNavigate_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNavigate_2.UseVisualStyleBackColor = False
        '
        'cmdNavigate_1
        '
        Me.cmdNavigate_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNavigate_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNavigate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNavigate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNavigate_1.Image = CType(resources.GetObject("cmdNavigate_1.Image"), System.Drawing.Image)
        Me.cmdNavigate_1.Location = New System.Drawing.Point(43, 415)
        Me.cmdNavigate_1.Name = "cmdNavigate_1"
        Me.cmdNavigate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNavigate_1.Size = New System.Drawing.Size(28, 25)
        Me.cmdNavigate_1.TabIndex = 16
        Me.cmdNavigate_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNavigate_1.UseVisualStyleBackColor = False
        '
        'cmdNavigate_0
        '
        Me.cmdNavigate_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNavigate_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNavigate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNavigate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNavigate_0.Image = CType(resources.GetObject("cmdNavigate_0.Image"), System.Drawing.Image)
        Me.cmdNavigate_0.Location = New System.Drawing.Point(13, 415)
        Me.cmdNavigate_0.Name = "cmdNavigate_0"
        Me.cmdNavigate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNavigate_0.Size = New System.Drawing.Size(28, 25)
        Me.cmdNavigate_0.TabIndex = 15
        Me.cmdNavigate_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdNavigate_0.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(166, 415)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(31, 25)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'ADO_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 452)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdRecNew)
        Me.Controls.Add(Me.cmdNavigate_3)
        Me.Controls.Add(Me.cmdNavigate_2)
        Me.Controls.Add(Me.cmdNavigate_1)
        Me.Controls.Add(Me.cmdNavigate_0)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdEdit_11)
        Me.Controls.Add(Me.cmdEdit_8)
        Me.Controls.Add(Me.cmdEdit_2)
        Me.Controls.Add(Me.cmdEdit_1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MetaDraw)
        Me.Name = "ADO_Form"
        Me.Text = "Database sample"
        CType(Me.MetaDraw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MetaDraw As BTIS.MetaDraw.MetaDraw
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdEdit_11 As System.Windows.Forms.Button
    Public WithEvents cmdEdit_8 As System.Windows.Forms.Button
    Public WithEvents cmdEdit_2 As System.Windows.Forms.Button
    Public WithEvents cmdEdit_1 As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdRecNew As System.Windows.Forms.Button
    Public WithEvents cmdNavigate_3 As System.Windows.Forms.Button
    Public WithEvents cmdNavigate_2 As System.Windows.Forms.Button
    Public WithEvents cmdNavigate_1 As System.Windows.Forms.Button
    Public WithEvents cmdNavigate_0 As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents BindingSource As System.Windows.Forms.BindingSource

End Class

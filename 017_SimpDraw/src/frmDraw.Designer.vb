<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDraw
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
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.MDraw = New BTIS.MetaDraw.MetaDraw
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Check1
        '
        Me.Check1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(12, 422)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(465, 17)
        Me.Check1.TabIndex = 1
        Me.Check1.Text = "Select/Resize Mode On"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'MDraw
        '
        Me.MDraw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MDraw.AutoScale = CType(2, BTIS.MetaDraw.AutoScaleMode)
        Me.MDraw.HotSpots = True
        Me.MDraw.Location = New System.Drawing.Point(12, 12)
        Me.MDraw.Name = "MDraw"
        Me.MDraw.PicXSize = 6000
        Me.MDraw.PicYSize = 6000
        Me.MDraw.Size = New System.Drawing.Size(517, 404)
        Me.MDraw.TabIndex = 2
        Me.MDraw.TextVAlign = CType(3, BTIS.MetaDraw.TextVAlign)
        '
        'frmDraw
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 451)
        Me.Controls.Add(Me.MDraw)
        Me.Controls.Add(Me.Check1)
        Me.Name = "frmDraw"
        Me.Text = "Simple Draw"
        CType(Me.MDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Friend WithEvents MDraw As BTIS.MetaDraw.MetaDraw

End Class

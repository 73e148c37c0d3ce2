Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MetaDraw1 As BTIS.MetaDraw.MetaDraw
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MetaDraw1 = New BTIS.MetaDraw.MetaDraw
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MetaDraw1
        '
        Me.MetaDraw1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MetaDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.FitBoth
        Me.MetaDraw1.Location = New System.Drawing.Point(9, 8)
        Me.MetaDraw1.Name = "MetaDraw1"
        Me.MetaDraw1.PicBackColor = System.Drawing.Color.Aqua
        Me.MetaDraw1.PicXSize = 6015.0!
        Me.MetaDraw1.PicYSize = 5415.0!
        Me.MetaDraw1.Size = New System.Drawing.Size(405, 365)
        Me.MetaDraw1.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(427, 383)
        Me.Controls.Add(Me.MetaDraw1)
        Me.Name = "Form1"
        Me.Text = "Eyes Sample"
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

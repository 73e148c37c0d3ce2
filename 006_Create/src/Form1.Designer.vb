Partial Public Class Form1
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
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents btnBounds As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents cmbObjType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents MetaDraw1 As BTIS.MetaDraw.MetaDraw
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.cmbObjType = New System.Windows.Forms.ComboBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnChange = New System.Windows.Forms.Button
        Me.btnBounds = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnQuit = New System.Windows.Forms.Button
        Me.lblInfo = New System.Windows.Forms.Label
        Me.MetaDraw1 = New BTIS.MetaDraw.MetaDraw
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbObjType
        '
        Me.cmbObjType.Location = New System.Drawing.Point(410, 11)
        Me.cmbObjType.Name = "cmbObjType"
        Me.cmbObjType.Size = New System.Drawing.Size(135, 21)
        Me.cmbObjType.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(410, 40)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(135, 25)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add A New Object"
        '
        'btnChange
        '
        Me.btnChange.Location = New System.Drawing.Point(410, 85)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(135, 25)
        Me.btnChange.TabIndex = 3
        Me.btnChange.Text = "Change Attributes"
        '
        'btnBounds
        '
        Me.btnBounds.Location = New System.Drawing.Point(410, 119)
        Me.btnBounds.Name = "btnBounds"
        Me.btnBounds.Size = New System.Drawing.Size(135, 25)
        Me.btnBounds.TabIndex = 4
        Me.btnBounds.Text = "Change Bounds"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(411, 165)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(135, 25)
        Me.btnClear.TabIndex = 5
        Me.btnClear.Text = "Clear"
        '
        'btnQuit
        '
        Me.btnQuit.Location = New System.Drawing.Point(410, 375)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(135, 25)
        Me.btnQuit.TabIndex = 6
        Me.btnQuit.Text = "Quit"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(413, 340)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(130, 20)
        Me.lblInfo.TabIndex = 7
        Me.lblInfo.Text = "Total Objects: 0"
        '
        'MetaDraw1
        '
        Me.MetaDraw1.Location = New System.Drawing.Point(10, 10)
        Me.MetaDraw1.Name = "MetaDraw1"
        Me.MetaDraw1.Size = New System.Drawing.Size(390, 390)
        Me.MetaDraw1.TabIndex = 0
        Me.MetaDraw1.TextVAlign = CType(1, BTIS.MetaDraw.TextVAlign)
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(557, 413)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnBounds)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cmbObjType)
        Me.Controls.Add(Me.MetaDraw1)
        Me.Name = "Form1"
        Me.Text = "How to create objects"
        CType(Me.MetaDraw1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

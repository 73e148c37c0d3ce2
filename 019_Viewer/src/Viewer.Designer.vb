Partial Class Viewer
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents lstDir As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents lstDrive As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents lstFile As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nupdZoom As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkFitToWindow As System.Windows.Forms.CheckBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MetaDraw As BTIS.MetaDraw.MetaDraw
    Friend WithEvents btnColor As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Viewer))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstDir = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.lstDrive = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.lstFile = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.nupdZoom = New System.Windows.Forms.NumericUpDown
        Me.chkFitToWindow = New System.Windows.Forms.CheckBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnColor = New System.Windows.Forms.Button
        Me.MetaDraw = New BTIS.MetaDraw.MetaDraw
        CType(Me.nupdZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MetaDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(656, 28)
        Me.ToolBar1.TabIndex = 1
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 7
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "0"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 8
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "11"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 3
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "2"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 0
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = "4"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 1
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "1"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 2
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "8"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 4
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Tag = "10"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'lstDir
        '
        Me.lstDir.FormattingEnabled = True
        Me.lstDir.IntegralHeight = False
        Me.lstDir.Location = New System.Drawing.Point(294, 59)
        Me.lstDir.Name = "lstDir"
        Me.lstDir.Size = New System.Drawing.Size(170, 91)
        Me.lstDir.TabIndex = 2
        '
        'lstDrive
        '
        Me.lstDrive.FormattingEnabled = True
        Me.lstDrive.Location = New System.Drawing.Point(294, 32)
        Me.lstDrive.Name = "lstDrive"
        Me.lstDrive.Size = New System.Drawing.Size(170, 21)
        Me.lstDrive.TabIndex = 3
        '
        'lstFile
        '
        Me.lstFile.FormattingEnabled = True
        Me.lstFile.IntegralHeight = False
        Me.lstFile.Location = New System.Drawing.Point(294, 157)
        Me.lstFile.Name = "lstFile"
        Me.lstFile.Pattern = "*.*"
        Me.lstFile.Size = New System.Drawing.Size(170, 134)
        Me.lstFile.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(244, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Zoom:"
        '
        'nupdZoom
        '
        Me.nupdZoom.DecimalPlaces = 2
        Me.nupdZoom.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nupdZoom.Location = New System.Drawing.Point(279, 4)
        Me.nupdZoom.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nupdZoom.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nupdZoom.Name = "nupdZoom"
        Me.nupdZoom.Size = New System.Drawing.Size(53, 20)
        Me.nupdZoom.TabIndex = 6
        Me.nupdZoom.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkFitToWindow
        '
        Me.chkFitToWindow.Checked = True
        Me.chkFitToWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFitToWindow.Location = New System.Drawing.Point(344, 8)
        Me.chkFitToWindow.Name = "chkFitToWindow"
        Me.chkFitToWindow.Size = New System.Drawing.Size(90, 15)
        Me.chkFitToWindow.TabIndex = 7
        Me.chkFitToWindow.Text = "Fit to window"
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(5, 296)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(475, 30)
        Me.lblInfo.TabIndex = 8
        Me.lblInfo.Text = "Picture Info:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(176, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Color:"
        '
        'btnColor
        '
        Me.btnColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnColor.Location = New System.Drawing.Point(209, 4)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(25, 20)
        Me.btnColor.TabIndex = 10
        Me.btnColor.Text = "..."
        '
        'MetaDraw
        '
        Me.MetaDraw.Location = New System.Drawing.Point(8, 34)
        Me.MetaDraw.Name = "MetaDraw"
        Me.MetaDraw.Size = New System.Drawing.Size(281, 256)
        Me.MetaDraw.TabIndex = 11
        Me.MetaDraw.TextVAlign = BTIS.MetaDraw.TextVAlign.VA_CENTER
        '
        'Viewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 498)
        Me.Controls.Add(Me.MetaDraw)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.chkFitToWindow)
        Me.Controls.Add(Me.nupdZoom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstFile)
        Me.Controls.Add(Me.lstDrive)
        Me.Controls.Add(Me.lstDir)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "Viewer"
        Me.Text = "Picture Viewer"
        CType(Me.nupdZoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MetaDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

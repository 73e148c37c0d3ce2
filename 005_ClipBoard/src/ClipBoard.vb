' A form with a MetaDraw canvas whose buttons clear the picture, copy it, or load a picture file.
' Loading first saves the current drawing to the per-user data folder.
Imports BTIS.MetaDraw

Public Class ClipBoard

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent because cmdCopy only exists once the designer code
        ' has built the controls.
        AddHandler cmdCopy.Click, AddressOf cmdCopy_Click
    End Sub

    Private Sub ClipBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DestForm.Show()
        MDraw1.EditMode = BTIS.MetaDraw.EditMode.None + BTIS.MetaDraw.EditMode.DragResize
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        MDraw1.Clear()
    End Sub

    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        ' The save happens before the dialog opens, so test.mdp is overwritten even if the user
        ' cancels.
        MDraw1.SavePicture(IO.Path.Combine(Application.LocalUserAppDataPath, "test.mdp"), BTIS.MetaDraw.PictureSource.PictureSource_This, BTIS.MetaDraw.PictureType.PictureType_MDPalette)
        OpenFileDialog1.ShowReadOnly = False
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.Filter = "Pictures (*.bmp,*.wmf,*.emf,*.ico)|*.bmp;*.wmf;*.emf;*.ico|BMP files (*.bmp)|*.bmp|WMF files (*.wmf)|*.wmf|All files (*.*)|*.*"
        ' The canvas is replaced only when the user confirms a file that exists.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            MDraw1.LoadPicture(OpenFileDialog1.FileName, BTIS.MetaDraw.PictureSource.PictureSource_This)
        End If
    End Sub
End Class

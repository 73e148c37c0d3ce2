' Lets a user load a picture into a MetaDraw control, draw hot areas on it, set each area's
' parameters in frmParams, and export a PNG plus an HTML page that carries the image map. Load
' sets the control's flags and starts in mode 2. Every mode radio button routes through
' cmdMode_Click, which casts its index to EditMode. The bNewObject flag links two events: the
' Change handler sets it when a drawing completes, and the next left MouseUp opens frmParams and
' clears it. Reading a map or clearing the drawing also resets the flag, so an earlier draw cannot
' trigger the dialog later.
Option Strict Off
Option Explicit On
Imports BTIS.MetaDraw
Public Class frmMain
    ''' <summary>
    ''' Set only by the DrawCompleted branch of MDraw_Change. Cleared after MouseUp shows the
    ''' parameter dialog, after reading a map, and after Clear.
    ''' </summary>
    Dim bNewObject As Boolean
#Region "Form Load"
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Generic initialization
        With MDraw
            ' Masks out only the popup bit and leaves the other edit flags as they were.
            .EditFlags = .EditFlags And (Not EditFlags.EFAllowObjectPopup)
            .HotSpots = True
            .Modifications = ModificationFlags.MDFImagemapSegments + ModificationFlags.MDFSegmentText
        End With
        ' Calls the mode handler directly, so the control starts in the same mode that _cmdMode_2
        ' selects; the button's checked state is not set here.
        cmdMode_Click(2)
    End Sub
#End Region
#Region "Toolbar"
    Private Sub cmdMode_Click(ByVal Index As Integer)
        ' The index is cast straight to EditMode, so each button's index must equal the numeric
        ' value of the mode it stands for.
        MDraw.EditMode = CType(Index, EditMode)
    End Sub
    Private Sub cmdQuit_Click(ByVal Index As Integer)
        Me.Close()
    End Sub
    Private Sub _cmdQuit_0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdQuit_0.Click
        cmdQuit_Click(0)
    End Sub
#End Region
#Region "Read a picture from file"
    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        dlgFilesOpen.Title = "Load Picture"
        dlgFilesOpen.Filter = "All pictures|*.bmp;*.jpg;*.png;*.gif;*.dib;*.rle;*.wmf;*.emf;*.ico;*.mdp|MetaDraw picture (*.mdp)|*.mdp|Metafiles (*.wmf,*.emf)|*.wmf;*.emf|Bitmaps (*.bmp,*.dib,*.rle;*.jpg;*.png;*.gif)|*.bmp;*.dib;*.rle;*.jpg;*.png;*.gif|Icons (*.ico)|*.ico"
        ' A wildcard list in FileName pre-fills the dialog's name box.
        dlgFilesOpen.FileName = "*.wmf;*.emf;*.bmp;*.jpg;*.png;*.gif;*.rle;*.dib;*.ico;*.mdp"
        If (dlgFilesOpen.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Cursor.Current = Cursors.WaitCursor
            Try
                MDraw.LoadPicture(dlgFilesOpen.FileName)
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                ' On a load error the message names the file and the handler returns before the
                ' cleanup below runs.
                MsgBox("File [" & dlgFilesOpen.FileName & "]: has a bad format", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            With MDraw
                ' Compares the object count against the MDFileting handle value; when it is
                ' larger, that handle's object is made current, selected and erased.
                If .ObjCount(ObjHandle.MDCurrent) > ObjHandle.MDFileting Then
                    .Current = ObjHandle.MDFileting
                    .ObjSelected = True
                    .Action(Actions.MDObjErase)
                End If
                ' Afterwards Current is put back on MDFileProp.
                .Current = ObjHandle.MDFileProp
                'Reset for coordinates
                MDraw.EditMode = EditMode.MDView
                ' The round trip through MDView ends every successful load in hot-area mode,
                ' whichever radio button was checked.
                MDraw.EditMode = EditMode.MDHotArea
            End With
        End If
    End Sub
#End Region
#Region "Radio button mode changed"
    ''' <summary>
    ''' Each handler acts only when its button becomes checked, so the unchecking event of the
    ''' previous button sets no mode.
    ''' </summary>
    Private Sub _cmdMode_9_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMode_9.CheckedChanged
        If _cmdMode_9.Checked Then cmdMode_Click(9)
    End Sub
    Private Sub _cmdMode_11_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMode_11.CheckedChanged
        If _cmdMode_11.Checked Then cmdMode_Click(11)
    End Sub
    Private Sub _cmdMode_2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMode_2.CheckedChanged
        If _cmdMode_2.Checked Then cmdMode_Click(2)
    End Sub
    Private Sub _cmdMode_4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMode_4.CheckedChanged
        If _cmdMode_4.Checked Then cmdMode_Click(4)
    End Sub
    Private Sub _cmdMode_0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _cmdMode_0.CheckedChanged
        If _cmdMode_0.Checked Then cmdMode_Click(0)
    End Sub
#End Region

    Private Sub MDraw_Change(ByVal sender As Object, ByVal e As BTIS.MetaDraw.ChangeEventArgs) Handles MDraw.Change
        With MDraw
            If e.Type = ChangeType.DrawCompleted Then
                ' The just-drawn object gets a solid fill, a transparent back style and hot-area
                ' plus white-fill status; the flag defers the parameter dialog until MouseUp.
                .FillStyle = FillStyle.FSSolid
                .BackStyle = BackStyle.BSTransparent
                .ObjStatus = ObjStatus.MDHotArea + ObjStatus.MDWhiteFill
                bNewObject = True
            ElseIf e.Type = ChangeType.CurrentChanged Then
                'Deselect all drawings except fileprop & Backdrop
                .ObjMove(ObjMove.MDFirst)
                ' Handles above MDFileProp are taken to be drawings; walking backwards stops
                ' before the file properties and the background.
                Do While .Current > ObjHandle.MDFileProp
                    ' Only visible objects are deselected; MDPrevObj steps to lower handles until
                    ' Current is at or below MDFileProp.
                    If .ObjVisible Then .ObjSelected = False
                    .ObjMove(ObjMove.MDPrevObj)
                Loop
            End If
        End With
    End Sub

    Private Sub MDraw_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MDraw.DoubleClick
        With MDraw
            'make sure HotArea is selected
            If .EditMode = EditMode.MDHotArea And .ObjCount(ObjHandle.MDSelected) = 1 Then
                ' The dialog opens only in hot-area mode with exactly one object selected;
                ' ObjMove(MDFirst) sets the current object before frmParams is shown modally.
                .ObjMove(ObjMove.MDFirst)
                frmParams.ShowDialog()
            End If
        End With
    End Sub

    Private Sub MDraw_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MDraw.KeyUp
        With MDraw
            ' Key handling applies only in hot-area mode, and only Delete is acted on.
            If .EditMode <> EditMode.MDHotArea Then Exit Sub
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Delete
                    If .ObjCount(ObjHandle.MDSelected) > 0 Then
                        ' If the first object is an opened line object, the key is left to its
                        ' text editing and nothing is removed; otherwise all selected objects are
                        ' removed.
                        .ObjMove(ObjMove.MDFirst)
                        'Make sure a text (not an object handle) has the focus
                        If .ObjType = ObjectTypes.BTISMPLineObj And .ObjOpened Then Exit Sub
                        'Delete the object handles
                        .RemoveObject(ObjHandle.MDSelected)
                    End If
            End Select
        End With
    End Sub

    Private Sub MDraw_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MDraw.MouseUp
        ' Pick the params for new HotArea as soon as it is drawn
        If e.Button = Windows.Forms.MouseButtons.Left And bNewObject Then
            ' Only the left button triggers the dialog; the flag is cleared after the modal dialog
            ' closes, so one drawing opens it once.
            frmParams.ShowDialog()
            bNewObject = False
        End If
    End Sub

    Private Sub MDraw_OnHotSpot(ByVal sender As Object, ByVal e As BTIS.MetaDraw.HotSpotEventArgs) Handles MDraw.OnHotSpot
        ' Hot-spot events are ignored while Current is at or below MDFileProp; entering an area
        ' shows its URL and tag on two lines, and leaving restores the prompt.
        If MDraw.Current > ObjHandle.MDFileProp Then
            Select Case e.State
                Case HotSpot.MDHotSpotEnter
                    'MDraw.objurl isn't automatically reseted when entering new HotArea in MDHotAreaMode
                    lblInfo.Text = MDraw.ObjURL & vbNewLine & MDraw.ObjTag
                Case HotSpot.MDHotSpotExit
                    lblInfo.Text = "Point the mouse to desired area..."
            End Select
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim FNum As Integer
        Const MapName As String = "ImageMap"
        With MDraw
            Me.UseWaitCursor = True
            'Make sure to save the image visible
            .Current = ObjHandle.MDBackground
            .ObjMove(ObjMove.MDLast)
            .ExportOptions = .ExportOptions Or ExportFlags.MDMEPictureSave
            ' The PNG and the page are written to the startup folder under fixed names, replacing
            ' any earlier export.
            .SavePicture(System.Windows.Forms.Application.StartupPath & "\ImageMap.PNG", , PictureType.MDpngFile)
            'Save HTML file with the imagemap
            FNum = FreeFile()
            FileOpen(FNum, System.Windows.Forms.Application.StartupPath & "\ImageMap.htm", OpenMode.Output)
            Print(FNum, "<HTML> <BODY>" & vbNewLine)
            Print(FNum, .CreateImageMap(MapName))
            ' usemap points at "#ImageMap", the same name passed to CreateImageMap. The src is
            ' relative, so the page and the PNG must stay in one folder.
            Print(FNum, vbNewLine & "<IMG src=""ImageMap.PNG"" ismap usemap=""#" & MapName & """>" & vbNewLine & vbNewLine & "</BODY></HTML>" & vbNewLine)
            FileClose(FNum)
            Me.UseWaitCursor = False
            'Open ImageMap with your browser
            Process.Start(Application.StartupPath & "\ImageMap.htm", 1)
        End With
    End Sub

    Private Sub cmdRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead.Click
        Dim ErrVal As Long
        dlgFilesOpen.Title = "Load HTML or MAP"
        dlgFilesOpen.Filter = "HTML files|*.htm;*.html;*.shtml|Text files (*.txt)|*.txt|Other files (*.*)|*.*"
        dlgFilesOpen.FileName = "*.htm;*.html;*.shtml;*.txt"
        If (dlgFilesOpen.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            With MDraw
                ' ReadImageMap returns a nonzero code on failure; the code is shown as is, and
                ' bNewObject is cleared in both cases.
                ErrVal = .ReadImageMap(dlgFilesOpen.FileName)
                If ErrVal <> 0 Then
                    MsgBox("Error loading MAP section [" & ErrVal & "]")
                End If
                bNewObject = False
            End With
        End If
    End Sub

    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ' Resetting the flag along with the drawing stops the next mouse-up from opening the
        ' parameter dialog for an object that no longer exists.
        Me.MDraw.Clear()
        Me.bNewObject = False
    End Sub
End Class

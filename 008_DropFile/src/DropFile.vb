''' <summary>
''' Lets files dragged from Explorer be dropped onto the MDraw control, where each is loaded as a
''' picture and moved so it is centred under the drop point. DragEnter accepts or refuses the drag
''' according to the option buttons, and only an accepted drag reaches DragDrop. The checkbox
''' switches MDraw's auto-scaling on or off.
''' </summary>
Public Class DropFile

    Private Sub btnFlMngr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFlMngr.Click
        Call Shell("explorer", vbNormalNoFocus)
    End Sub

    Private Sub chkScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScale.CheckedChanged
        If (chkScale.CheckState = CheckState.Unchecked) Then
            MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.asmDisabled
        Else
            MDraw.AutoScale = BTIS.MetaDraw.AutoScaleMode.asmScaleByRatio
        End If
    End Sub

    Private Sub MDraw_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MDraw.DragDrop
        Dim Formats As String() = e.Data.GetFormats
        Dim Format As String
        Dim S As String
        Dim MoveP As Point

        For Each Format In Formats
            Select Case Format
                Case "FileDrop"
                    With MDraw
                        For Each S In CType(e.Data.GetData("FileDrop"), System.Collections.IEnumerable)
                            .LoadPicture(S, BTIS.MetaDraw.PictureSource.psFile)
                            ' The drop position arrives in screen coordinates, so it is turned
                            ' into client and then logical drawing units.
                            MoveP = .ClientToLogic(MDraw.PointToClient(New Point(e.X, e.Y)))
                            ' Subtracting the object's midpoint centres it on the drop point, e.g.
                            ' a drop at logical X 500 with ObjLeft 100 and ObjRight 300 gives 300.
                            MoveP.X = CInt(MoveP.X - (.ObjLeft + .ObjRight) / 2)
                            MoveP.Y = CInt(MoveP.Y - (.ObjTop + .ObjBottom) / 2)
                            MDraw.MoveObjects(MoveP, BTIS.MetaDraw.MoveFlags.mfAbsoluteXY)
                            ' In one-file mode only the first dropped file is loaded.
                            If optDModeOneFile.Checked = True Then
                                Exit Sub
                            End If
                        Next S
                    End With
                    Exit For
            End Select
        Next Format
    End Sub

    Private Sub MDraw_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MDraw.DragEnter
        If optDModeDisable.Checked = True Then
            e.Effect = DragDropEffects.None
        Else
            ' Leaving the effect as None would refuse the drop, so DragDrop would not fire.
            e.Effect = DragDropEffects.Copy Or DragDropEffects.Link
        End If
    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click
        End
    End Sub
End Class

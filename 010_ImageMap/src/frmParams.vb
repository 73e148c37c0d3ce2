Option Strict Off
Option Explicit On
Imports BTIS.MetaDraw
Public Class frmParams
    ''' <summary>Edits the URL and tag of the hot area being drawn or double-clicked.</summary>
    Private Sub frmParams_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        With My.Forms.frmMain.MDraw
            ' The dialog is for the one selected area when there is one.
            If .ObjCount(ObjHandle.MDSelected) = 1 Then .ObjMove(ObjMove.FirstSelected)
            txtURL.Text = .ObjURL
            txtTag.Text = .ObjTag
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        With My.Forms.frmMain.MDraw
            .ObjURL = txtURL.Text
            .ObjTag = txtTag.Text
        End With
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class

Option Strict Off
Option Explicit On
Public Class frmStateData
    ''' <summary>The map form whose labels receive the values entered here.</summary>
    Public frmSrc As frmMapData

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The labels' TextChanged handlers write the values to the state's tags.
        frmSrc.lblState.Text = txtState.Text
        frmSrc.lblPopulation.Text = txtPopulation.Text
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class

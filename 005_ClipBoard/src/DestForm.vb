''' <summary>
''' Form that pastes into, clears and toggles auto-scaling of its MDraw1 drawing surface; the paste
''' click handler is attached at construction.
''' </summary>
Public Class DestForm
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponent()
		' Must follow InitializeComponent, which creates cmdPaste.
		AddHandler cmdPaste.Click, AddressOf cmdPaste_Click
	End Sub
	Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
		MDraw1.Clear()
	End Sub
	Private Sub chkAutoScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoScale.CheckedChanged
		' CheckState converts to Boolean: Unchecked (0) gives False, while Checked or
		' Indeterminate gives True.
		If chkAutoScale.CheckState Then
			MDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.Both
		Else
			MDraw1.AutoScale = BTIS.MetaDraw.AutoScaleMode.None
		End If
	End Sub
End Class

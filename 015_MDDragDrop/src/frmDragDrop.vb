Public Class frmDragDrop
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	<STAThread()> _
	Public Shared Sub Main()
		Application.Run(frmDragDrop)
	End Sub

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

#End Region


#Region "Event Handlers"

	'Handles clicking of the button used to load a picture
	Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
		Dim dlg As New OpenFileDialog
		dlg.ShowReadOnly = False
		If dlg.ShowDialog = DialogResult.OK Then
			Me.MetaDraw1.LoadPicture(dlg.FileName)
			Me.MetaDraw1.Tag = dlg.FileName
		End If
		dlg.Dispose()
	End Sub

	'Begins dragging of the button
	Private Sub btnLoad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLoad.MouseDown
		Me.btnLoad.DoDragDrop(Me.btnLoad, DragDropEffects.All)
	End Sub

	'The MetaDraw will accept drops as copy or link
	Private Sub MetaDraw1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MetaDraw1.DragEnter
		e.Effect = DragDropEffects.Copy Or DragDropEffects.Link
	End Sub

	'Handles dropping of the PictureBox or button into our MetaDraw control
	Private Sub MetaDraw1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MetaDraw1.DragDrop
		Dim format As String
		Dim ptMouse As Point

		'See if we are getting a file
		For Each format In e.Data.GetFormats
			' A file drop wins over every other format, and only the first dropped file is loaded.
			If format = "FileDrop" Then

				'For now, just accept the first dropped file
				With Me.MetaDraw1
					.LoadPicture(CType(e.Data.GetData("FileDrop"), String())(0), BTIS.MetaDraw.PictureSource.sdMergeFile)
					' e.X and e.Y are screen coordinates, so they are turned into client and then
					' logic units before being compared with the object bounds.
					ptMouse = .ClientToLogic(Me.MetaDraw1.PointToClient(New Point(e.X, e.Y)))
					' ptMouse becomes the drop point minus the loaded object's center. For
					' example, ObjLeft 100 and ObjRight 300 give a center of 200, so a drop at
					' logic X 500 leaves 300.
					ptMouse.X -= (.ObjLeft + .ObjRight) / 2
					ptMouse.Y -= (.ObjTop + .ObjBottom) / 2

					Me.MetaDraw1.MoveObjects(ptMouse, BTIS.MetaDraw.MoveFlags.sdByMouse)
				End With
				Return
			End If
		Next

		'Try getting picture from our PictureBox
		Dim pictbox As PictureBox = CType(e.Data.GetData("System.Windows.Forms.PictureBox"), PictureBox)
		If pictbox IsNot Nothing Then

			Me.MetaDraw1.PictureClip = New BTIS.MetaDraw.MDPicture(pictbox.Image)
			ptMouse = Me.MetaDraw1.ClientToLogic(Me.MetaDraw1.PointToClient(New Point(e.X, e.Y)))
			ptMouse.X -= (Me.MetaDraw1.ObjLeft + Me.MetaDraw1.ObjRight) / 2
			ptMouse.Y -= (Me.MetaDraw1.ObjTop + Me.MetaDraw1.ObjBottom) / 2

			Me.MetaDraw1.MoveObjects(ptMouse, BTIS.MetaDraw.MoveFlags.sdByMouse Or BTIS.MetaDraw.MoveFlags.sdByMousePic)

			Return
		End If

		'Try getting data on the button
		Dim btn As Button = CType(e.Data.GetData("System.Windows.Forms.Button"), Button)
		' Any other dropped data is ignored.
		If btn Is Nothing Then
			'Check for other controls
			Return
		End If

		With Me.MetaDraw1
			Dim rect As New Rectangle(New Point(e.X - Me.MetaDraw1.Location.X - Form.ActiveForm.Location.X, e.Y - Me.MetaDraw1.Location.X - Form.ActiveForm.Location.Y), btn.Size)
			' These device coordinates match the sdDevice passed to ObjSetBounds below.
			rect = .RectangleToClient(New Rectangle(New Point(e.X, e.Y), btn.Size))

			'Add a control here I just created a command button
			.AddObject(BTIS.MetaDraw.ObjectTypes.sdCommandButton)

			.TextStyle = BTIS.MetaDraw.TextStyle.sdTextBold Or BTIS.MetaDraw.TextStyle.sdTextItalic

			.TextVAlign = BTIS.MetaDraw.TextVAlign.sdVAlignCenter
			.TextHAlign = BTIS.MetaDraw.TextHAlign.sdHAlignCenter

			.Text = btn.Text
			.TextColor = btn.ForeColor
			.FillColor = btn.BackColor
			.FontName = btn.Font.Name
			.FontSize = btn.Font.Size

			.ObjShadow = BTIS.MetaDraw.ObjShadow.sdShadowRight
			' Shifts the rectangle by half its size so the button is centered on the drop point. A
			' 168 by 32 button moves by -84, -16.
			rect.Offset(-rect.Width / 2, -rect.Height / 2)
			.ObjSetBounds(rect, BTIS.MetaDraw.CoordType.sdDevice)

		End With
	End Sub


	'Begins dragging of the PictureBox
	Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
		Me.PictureBox1.DoDragDrop(Me.PictureBox1, DragDropEffects.All)
	End Sub

#End Region
End Class

' Stand-in for the VB6 compatibility DriveListBox, DirListBox and FileListBox, written for these sample programs.

' Lists the drives (on Linux the mounted roots, as DriveInfo reports them); starts on the current one.
Public Class DriveListBox
    Inherits ComboBox

    Public Sub New()
        DropDownStyle = ComboBoxStyle.DropDownList
        Dim cur = Directory.GetCurrentDirectory()
        For Each d In DriveInfo.GetDrives()
            Items.Add(d.Name)
            If cur.StartsWith(d.Name, StringComparison.OrdinalIgnoreCase) AndAlso (SelectedIndex < 0 OrElse d.Name.Length > Drive.Length) Then SelectedIndex = Items.Count - 1
        Next
    End Sub

    ''' <summary>The full path of an existing folder, without a trailing separator.</summary>
    Friend Shared Function FullDir(value As String) As String
        Dim p = New DirectoryInfo(value).FullName
        If p.Length > System.IO.Path.GetPathRoot(p).Length Then p = p.TrimEnd(System.IO.Path.DirectorySeparatorChar)
        If Not Directory.Exists(p) Then Throw New DirectoryNotFoundException("Path not found: " & value)
        Return p
    End Function

    ''' <summary>
    ''' Drive is read-only in this stub, unlike the compatibility DriveListBox, whose Drive can also
    ''' be set to pick a drive.
    ''' </summary>
    Public ReadOnly Property Drive As String
        Get
            Return If(SelectedIndex < 0, "", CStr(SelectedItem))
        End Get
    End Property
End Class

' Lists the folders above Path and the folders in it; a double-click (or Enter) opens one and raises Change.
Public Class DirListBox
    Inherits ListBox

    Private _path As String
    Private ReadOnly dirs As New List(Of String)
    Public Event Change As EventHandler

    Public Sub New()
        Fill(Directory.GetCurrentDirectory())
    End Sub

    Public Property Path As String
        Get
            Return _path
        End Get
        Set(value As String)
            Dim p = DriveListBox.FullDir(value)
            If p = _path Then Return
            Fill(p)
            RaiseEvent Change(Me, EventArgs.Empty)
        End Set
    End Property

    Private Sub Fill(p As String)
        Dim subs = New DirectoryInfo(p).GetDirectories().Where(Function(d) (d.Attributes And FileAttributes.Hidden) = 0).
            Select(Function(d) d.FullName).OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToList()
        Dim chain As New List(Of String)
        Dim up = New DirectoryInfo(p)
        While up IsNot Nothing
            chain.Insert(0, up.FullName)
            up = up.Parent
        End While
        _path = p
        BeginUpdate()
        Items.Clear()
        dirs.Clear()
        For i = 0 To chain.Count - 1
            Add(chain(i), i)
        Next
        For Each s In subs
            Add(s, chain.Count)
        Next
        SelectedIndex = chain.Count - 1
        EndUpdate()
    End Sub

    Private Sub Add(full As String, level As Integer)
        dirs.Add(full)
        Dim n = System.IO.Path.GetFileName(full)
        Items.Add(New String(" "c, 2 * level) & If(n = "", full, n))
    End Sub

    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        MyBase.OnDoubleClick(e)
        If SelectedIndex >= 0 Then Path = dirs(SelectedIndex)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Enter AndAlso SelectedIndex >= 0 Then Path = dirs(SelectedIndex)
    End Sub
End Class

' Lists the files in Path matching Pattern ("*.bmp;*.png"), without case, hidden or system files.
Public Class FileListBox
    Inherits ListBox

    Private _path As String = Directory.GetCurrentDirectory()
    Private _pattern As String = "*.*"
    Private filling As Boolean

    Public Sub New()
        Fill()
    End Sub

    ''' <summary>
    ''' Setting Path or Pattern here raises no PathChange or PatternChange event, unlike the
    ''' compatibility FileListBox, which has both.
    ''' </summary>
    Public Property Path As String
        Get
            Return _path
        End Get
        Set(value As String)
            Dim p = DriveListBox.FullDir(value)
            _path = p
            Fill()
        End Set
    End Property

    Public Property Pattern As String
        Get
            Return _pattern
        End Get
        Set(value As String)
            _pattern = value
            Fill()
        End Set
    End Property

    Public ReadOnly Property FileName As String
        Get
            Return If(SelectedIndex < 0, "", CStr(SelectedItem))
        End Get
    End Property

    Private Sub Fill()
        Dim pats = _pattern.Split(";"c).Select(Function(s) If(s.Trim() = "*.*", "*", s.Trim())).ToArray()
        Dim names = New DirectoryInfo(_path).GetFiles().
            Where(Function(f) (f.Attributes And (FileAttributes.Hidden Or FileAttributes.System)) = 0).Select(Function(f) f.Name).
            Where(Function(n) pats.Any(Function(s) LikeOperator.LikeString(n, s, CompareMethod.Text))).
            OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToArray()
        filling = True
        Try
            BeginUpdate()
            Items.Clear()
            Items.AddRange(names)
            EndUpdate()
        Finally
            filling = False
        End Try
    End Sub

    ' Refilling the list is no choice of the user's, so it raises no SelectedIndexChanged.
    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
        If Not filling Then MyBase.OnSelectedIndexChanged(e)
    End Sub
End Class

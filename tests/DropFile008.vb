Imports System.Diagnostics
''' <summary>
''' DropFiles imitates a system drop on a control: it sends OnDragEnter with the file list and then,
''' unless the effect stayed None, sends OnDragDrop with the chosen effect, returning whether the
''' drop went ahead. Pictures writes a 30x20 PNG to the temp folder and pairs it with the sample
''' WMF. In several-files mode a drop must add more than one object, with the current one an image
''' centred within two pixels' worth of logic units plus two of the drop point. One-file mode must
''' add exactly one object, and disable mode must refuse the drop. The file-manager check puts an
''' executable explorer script first on PATH, restores PATH afterwards and waits up to 5 seconds for
''' its marker file.
''' </summary>
Public Class DropFile008
    Inherits FormTest

    ''' <summary>Drops files on a control at a client point as the system does: DragEnter, then DragDrop unless refused.</summary>
    Shared Function DropFiles(c As Control, p As Point, ParamArray files As String()) As Boolean
        Dim s = c.PointToScreen(p)
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, s.X, s.Y, DragDropEffects.All, DragDropEffects.None)
        Invoke(c, "OnDragEnter", e)
        If e.Effect = DragDropEffects.None Then Return False
        Invoke(c, "OnDragDrop", New DragEventArgs(e.Data, 0, s.X, s.Y, DragDropEffects.All, e.Effect))
        Return True
    End Function

    Shared Function Pictures() As String()
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), "drop008.png")
        Using b As New Bitmap(30, 20)
            b.Save(png, Imaging.ImageFormat.Png)
        End Using
        Return {IO.Path.Combine(Root(), "006_Create", "src", "Image.WMF"), png}
    End Function

    Shared Function Centre(r As Rectangle) As Point
        Return New Point(r.Left + r.Width \ 2, r.Top + r.Height \ 2)
    End Function

    <Fact>
    Public Sub DroppedFilesLoadAtTheDropPoint_OneFileLoadsOnlyTheFirst_DisableRefuses()
        Dim f = Open("DropFile.DropFile"), md = MDOf(f), files = Pictures()
        Ctl(Of RadioButton)(f, "optDModeSeveralFiles").Checked = True
        Dim p = New Point(md.ClientSize.Width \ 3, md.ClientSize.Height \ 3)
        Assert.True(DropFiles(md, p, files))
        Dim n = md.ObjCount(ObjHandle.All)
        Assert.True(n > 1)
        Assert.Equal(ObjectTypes.mdImage, md.ObjType)
        Near(New Rectangle(md.ClientToLogic(p), Size.Empty), New Rectangle(Centre(md.ObjGetBounds(0)), Size.Empty), 2 * md.PicWidth \ md.ClientSize.Width + 2)
        Ctl(Of RadioButton)(f, "optDModeOneFile").Checked = True
        Assert.True(DropFiles(md, p, files.Reverse().ToArray()))
        Assert.Equal(n + 1, md.ObjCount(ObjHandle.All))
        Ctl(Of RadioButton)(f, "optDModeDisable").Checked = True
        Assert.False(DropFiles(md, p, files))
        Assert.Equal(n + 1, md.ObjCount(ObjHandle.All))
    End Sub

    <Fact>
    Public Sub AutoScaleCheckbox_AndStartFileManagerRunsExplorer()
        Dim f = Open("DropFile.DropFile"), md = MDOf(f), chk = Ctl(Of CheckBox)(f, "chkScale")
        chk.Checked = True : chk.Checked = False
        Assert.Equal(BTIS.MetaDraw.AutoScaleMode.asmDisabled, md.AutoScale)
        chk.Checked = True
        Assert.Equal(BTIS.MetaDraw.AutoScaleMode.asmScaleByRatio, md.AutoScale)
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "fm008")
        Dim mark = IO.Path.Combine(dir, "ran")
        IO.Directory.CreateDirectory(dir)
        IO.File.Delete(mark)
        IO.File.WriteAllText(IO.Path.Combine(dir, "explorer"), "#!/bin/sh" & vbLf & "touch '" & mark & "'" & vbLf)
        Process.Start("chmod", "+x " & IO.Path.Combine(dir, "explorer")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Try
            Click(f, "btnFlMngr")
            Dim t = Environment.TickCount
            Do Until IO.File.Exists(mark) OrElse Environment.TickCount - t > 5000
                Threading.Thread.Sleep(50)
            Loop
            Assert.True(IO.File.Exists(mark), "Shell(""explorer"") ran")
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class

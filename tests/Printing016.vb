''' <summary>
''' Prints from the printing form to the PDF printer and inspects the file it writes. PdfPrintedBy
''' takes a snapshot of the output folder, runs the print, polls for the new PDF, and returns its
''' text with dates and ID removed, so that two runs can compare equal. Pages counts the page
''' objects in that text.
''' </summary>
Public Class Printing016
    Inherits FormTest

    ''' <summary>The PDF printer's folder (cups-pdf, the default printer set up by .ci/run).</summary>
    Shared ReadOnly Out As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>Runs a print and returns the PDF it produced, less its dates and id.</summary>
    Shared Function PdfPrintedBy(act As Action) As String
        ' Files already present are excluded, so only the PDF this print creates is read.
        Dim before = If(IO.Directory.Exists(Out), IO.Directory.GetFiles(Out, "*.pdf"), {})
        act()
        Dim t = Environment.TickCount
        ' Polls every 200 ms for up to 30 s. On timeout it returns "", which Pages counts as 0.
        Do While Environment.TickCount - t < 30000
            Dim made = If(IO.Directory.Exists(Out), IO.Directory.GetFiles(Out, "*.pdf"), {}).Except(before).ToArray()
            If made.Length > 0 Then
                ' The one-second pause lets the printer finish writing before the bytes are read.
                Threading.Thread.Sleep(1000)
                ' ASCII decoding lets the regex scan the PDF as text. Non-ASCII bytes become '?'
                ' the same way in every run.
                Dim pdf = Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(made(0)))
                Return Text.RegularExpressions.Regex.Replace(pdf, "/(CreationDate|ModDate)\([^)]*\)|/ID \[[^]]*\]", "")
            End If
            Threading.Thread.Sleep(200)
        Loop
        Return ""
    End Function

    Shared Function Pages(pdf As String) As Integer
        ' The "[^s]" part skips "/Pages" tree nodes: "/Type /Page" followed by a newline counts,
        ' "/Type /Pages" does not.
        Return Text.RegularExpressions.Regex.Matches(pdf, "/Type\s*/Page[^s]").Count
    End Function

    <Fact>
    Public Sub Print_GivesThreePages_TheSameAgain_QuickPrint_PrintsTheWholePictureOnOne()
        Dim f = Open("Printing.frmPrint"), md = MDOf(f)
        Assert.True(md.ObjCount(ObjHandle.All) > 0, "Image.WMF loaded")
        Dim first = PdfPrintedBy(Sub() Click(f, "btnPrint"))
        Assert.Equal(3, Pages(first))
        Assert.Equal(3, CInt(Get_(f, "m_nPage")))
        ' A second print must match the first once dates and ID are stripped.
        Assert.Equal(first, PdfPrintedBy(Sub() Click(f, "btnPrint")))
        Assert.Equal(1, Pages(PdfPrintedBy(Sub() Click(f, "btnQuickPrint"))))
    End Sub

    <Fact>
    Public Sub PrinterSettingsDialog_AndLoadPictureFromAFile()
        Dim f = Open("Printing.frmPrint"), md = MDOf(f)
        Dim came = Answer("", Sub(d) d.DialogResult = DialogResult.Cancel)
        Click(f, "btnChoose")
        Assert.True(came(), "the printer settings dialog")
        ' The size is recorded before loading, so the change after loading the new file can be
        ' detected.
        Dim bat = IO.Path.Combine(Root(), "003_Animate", "src", "bat.wmf"), size = md.OrigWidth & "x" & md.OrigHeight
        came = Answer("", ChooseFile(bat))
        Click(f, "cmdLoad")
        Assert.True(came(), "the file dialog")
        Assert.Equal(bat, md.Tag)
        Assert.NotEqual(size, md.OrigWidth & "x" & md.OrigHeight)
    End Sub
End Class

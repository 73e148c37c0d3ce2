' Host stand-in written for these sample programs: the Windows shell opening a document given to
' Process.Start. Mono 6.8 here does not hand a document to xdg-open (it fails with "Access
' denied"), so this class, compiled into 010_ImageMap, hands it to the xdg-open on the PATH.
Friend Class Process
    Public Shared Function Start(ByVal fileName As String, ByVal arguments As String) As Diagnostics.Process
        Try
            Return Diagnostics.Process.Start(fileName, arguments)
        Catch ex As ComponentModel.Win32Exception When IO.File.Exists(fileName)
            Return Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """ " & arguments) With {.UseShellExecute = False})
        End Try
    End Function
End Class

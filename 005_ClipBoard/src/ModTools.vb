''' <summary>
''' Turns a bit-flag code into a comma-separated list of image format names, testing bits 1, 2, 4,
''' 16 and 32 in that order; for example, 6 gives "BMP,DIB" and 0 gives an empty string.
''' </summary>
Module modTools

    Public Function ParseFormat(ByRef RetCode As Short) As String

        Dim s As String = ""

        If (RetCode And 1) Then s = "METADRAW"
        If (RetCode And 2) Then
            If s <> "" Then s &= ","
            s &= "BMP"
        End If
        If (RetCode And 4) Then
            If s <> "" Then s &= ","
            s &= "DIB"
        End If
        If (RetCode And 16) Then
            If s <> "" Then s &= ","
            s &= "METAFILE"
        End If
        If (RetCode And 32) Then
            If s <> "" Then s &= ","
            s &= "Enhanced METAFILE"
        End If

        Return s

    End Function

End Module

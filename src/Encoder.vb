Public Class Encoder


    ''' <summary>
    ''' Each character becomes % plus at least two hex digits, e.g. "A" gives "%41".
    ''' </summary>
    Public Function EncodeText(ByVal lstrText As String) As String
        On Error GoTo Hell

        Dim lintCharLoop As Long
        Dim lstrRet As String

        For lintCharLoop = 1 To Len(lstrText)
            lstrRet = lstrRet & "%" & Hex(Asc(Mid(lstrText, lintCharLoop, 1))).PadLeft(2, "0"c)
        Next

        Return lstrRet
Hell:
        Err.Clear()
        Return lstrRet
    End Function

End Class

''' <summary>
''' Extracts parts of strings: the folder and name of a backslash-separated path, and the text
''' between two markers. GetFilePath keeps everything through the last backslash, so "C:\a\b.txt"
''' gives "C:\a\", and GetFileName removes that prefix to leave "b.txt". GetMiddleText finds the
''' start marker ignoring case, then looks for the end marker after it, so
''' "x&lt;REGCODE&gt;1&lt;/REGCODE&gt;" gives "1". A body without the start marker yields an empty
''' string, and a missing end marker makes Mid fail into the handler, which also returns empty.
''' </summary>
Public Class TextParser

    Public Function GetFileName(ByVal lstrFileName As String) As String

        On Error GoTo failed

        Return Replace(lstrFileName, GetFilePath(lstrFileName), "")

failed:
        GetFileName = ""
        Err.Clear()

    End Function

    Public Function GetFilePath(ByVal lstrFileName As String) As String

        'This will return the file path of a given file
        On Error GoTo Failed

        If InStr(1, lstrFileName, "\") > 0 Then
            Return Left(lstrFileName, InStrRev(lstrFileName, "\"))
        Else
            Return ""
        End If

Failed:
        GetFilePath = ""
        Err.Clear()
    End Function

    Public Function GetMiddleText(ByVal lstrStartText As String, ByVal lstrEndText As String, ByVal lstrBodyText As String) As String

        On Error GoTo Failed

        Dim lnumStartPosition As Long
        Dim lnumEndPosition As Long

        If InStr(1, lstrBodyText, lstrStartText) = 0 Then

            Return ""
        End If

        If lstrStartText <> "" Then
            lnumStartPosition = InStr(1, LCase(lstrBodyText), LCase(lstrStartText))
        Else
            lnumStartPosition = 1
        End If

        If lstrEndText = "" Then
            lnumEndPosition = Len(lstrBodyText)
        Else
            lnumEndPosition = InStr(lnumStartPosition + lstrStartText.Length, LCase(lstrBodyText), LCase(lstrEndText), CompareMethod.Text)
        End If


        Return Mid(lstrBodyText, lnumStartPosition + Len(lstrStartText), lnumEndPosition - lnumStartPosition - Len(lstrStartText))


Failed:
        Err.Clear()
        Return ""
    End Function
End Class

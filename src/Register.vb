Imports System.Data.SqlClient
Imports SHDocVw
Imports Microsoft.Win32

Public Class Register

    ''' <summary>
    ''' Set to True on every exit path of MyBrowser_DocumentComplete, and CheckCode keeps looping
    ''' until it sees that.
    ''' </summary>
    Public gbPageComplete As Boolean
    Public gbRegIsValid As Boolean
    Public WithEvents MyBrowser As SHDocVw.InternetExplorer

    Function CheckCode(ByVal lstrCode As String) As Boolean

        On Error GoTo Failed

        gbPageComplete = False

        MyBrowser = New SHDocVw.InternetExplorer
        MyBrowser.Navigate2(("http://www.vendor.example/oldtextiemail/checkcode.php?reg=" & lstrCode))


        ' DoEvents processes pending messages so the browser's DocumentComplete event can run; the
        ' loop has no timeout and ends only when the handler sets gbPageComplete.
        Do While gbPageComplete <> True

            System.Windows.Forms.Application.DoEvents()
        Loop

        Return gbRegIsValid


Failed:
        CheckCode = False
        Err.Clear()
    End Function
    Private Sub MyBrowser_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object) Handles MyBrowser.DocumentComplete

        On Error GoTo Failed

        Dim lstrReg As String
        Dim lobjText As New TextParser


        'this code is pulling out the reg code for later use

        lstrReg = lobjText.GetMiddleText("<REGCODE>", "</REGCODE>", pDisp.Document.documentelement.innerhtml)

        If lstrReg <> "" Then

            ' Only a tag value equal to 1 counts as valid: <REGCODE>1</REGCODE> gives True and
            ' <REGCODE>0</REGCODE> gives False; non-numeric text makes CInt throw into Failed,
            ' which also reports invalid.
            If CInt(lstrReg) = 1 Then

                gbRegIsValid = True
                gbPageComplete = True
                Exit Sub
            Else
                gbRegIsValid = False
                gbPageComplete = True
                Exit Sub
            End If
        End If

        ' Reached when the REGCODE tag is missing or empty.
        gbRegIsValid = False
        gbPageComplete = True
        Exit Sub


Failed:
        Err.Clear()
        gbRegIsValid = False
        gbPageComplete = True
    End Sub

End Class

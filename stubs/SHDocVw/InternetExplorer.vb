' Stand-in for Internet Explorer's automation object (SHDocVw.InternetExplorer, a COM library that
' this machine does not have), with only what Register uses. There is no web here: each navigation
' completes at once, as an offline browser does, on a page that says it cannot be displayed.
Public Class InternetExplorer

    Public Event DocumentComplete(ByVal pDisp As Object, ByRef URL As Object)

    Public Document As HTMLDocument

    Public Sub Navigate2(ByRef URL As Object)

        Document = New HTMLDocument
        Document.documentElement.innerHTML = "<HEAD><TITLE>Cannot find server</TITLE></HEAD><BODY>The page cannot be displayed.</BODY>"
        RaiseEvent DocumentComplete(Me, URL)

    End Sub

End Class

Public Class HTMLDocument
    Public documentElement As New HTMLHtmlElement
End Class

Public Class HTMLHtmlElement
    Public innerHTML As String
End Class

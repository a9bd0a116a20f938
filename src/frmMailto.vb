''' <summary>
''' Builds a mailto link from the typed address, subject and title, and shows it wrapped in a script
''' that writes Encoder.EncodeText's output back through unescape. Unless the opener set
''' IsRegistered to True, the address box is replaced with a demo address before encoding. Only the
''' subject is percent-escaped; the address and title go in as typed. Other buttons copy the result
''' or close the form.
''' </summary>
Public Class frmMailto

    Public IsRegistered As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error GoTo failed

        Dim lobjEncdr As Encoder
        lobjEncdr = New Encoder()
        Dim lstrTemp As String

        If IsRegistered = False Then
            tbxEmail.Text = "demo@product.example"
        End If

        lstrTemp = "<a href=" & Chr(34) & "mailto:" & tbxEmail.Text & "?subject=" & Uri.EscapeDataString(tbxSubject.Text) & Chr(34) & ">" & tbxTitle.Text & "</a>"

        tbxEncoded.Text = "<SCRIPT>document.write(unescape('" & lobjEncdr.EncodeText(lstrTemp) & "'));</SCRIPT>"

        Exit Sub

failed:
        Err.Clear()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Clipboard.SetDataObject(tbxEncoded.Text)

    End Sub

    Private Sub frmMailto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

Public Class frmCutAndPaste
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub frmCutAndPaste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo Hell

        Dim iData As IDataObject = Clipboard.GetDataObject

        ' Only text content is pasted; anything else leaves the input field unchanged.
        If iData.GetDataPresent(DataFormats.Text) Then
            tbxCopyFrom.Text = CStr(iData.GetData(DataFormats.Text))
        End If

        Exit Sub
Hell:
        Err.Clear()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo Hell

        Dim lobjEncode As New Encoder

        ' The page's unescape call turns the %XX codes back into text when the script runs, so the
        ' source holds only codes.
        Me.tbxEncodeTo.Text = "<SCRIPT>document.write(unescape('" & lobjEncode.EncodeText(Me.tbxCopyFrom.Text) & "'));</SCRIPT>"

        Exit Sub
' Any error leaves the output field as it was.
Hell:
        Err.Clear()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        tbxCopyFrom.Text = ""
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        tbxEncodeTo.Text = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' A failed copy is ignored without a message.
        On Error Resume Next

        Clipboard.SetDataObject(Me.tbxEncodeTo.Text)
    End Sub
End Class

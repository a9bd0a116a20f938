''' <summary>
''' Lets the user enter a registration code, verifies it through Register.CheckCode, and stores it
''' so that frmMain's check at the next startup finds it. On load, the box shows any code already
''' saved in the key frmMain reads, and the link label is reset to a single link spanning its text,
''' which the click handler starts as a process. The inputs are disabled during the check. A valid
''' code shows a restart notice, is written with CreateSubKey and SetValue, and the form closes; an
''' invalid one shows an error and the inputs are re-enabled. An error after disabling leaves them
''' disabled.
''' </summary>
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        On Error Resume Next
        Dim psi As New ProcessStartInfo
        psi.FileName = e.Link.LinkData.ToString()
        Process.Start(psi)

    End Sub

    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo Failed
        Dim mykey As Microsoft.Win32.RegistryKey
        mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\DaldaTia\" & Application.ProductName)
        If Not (mykey Is Nothing) Then
            tbxRegKey.Text = mykey.GetValue("Reg")
        End If

        'fromat link stuff

        Me.LinkLabel1.Links.Remove(Me.LinkLabel1.Links(0))
        Me.LinkLabel1.Links.Add(0, Me.LinkLabel1.Text.Length, "http://www.product.example")


        Exit Sub


Failed:

        Err.Clear()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'grab code from textbox
        'check it and store it
        'close out registration

        On Error GoTo RegFailed

        Dim lreturnVal As Microsoft.Win32.RegistryKey
        Dim lobjRegister As New Register()

        tbxRegKey.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False

        Cursor.Current = Cursors.WaitCursor

        If lobjRegister.CheckCode(tbxRegKey.Text) = True Then
            Cursor.Current = Cursors.WaitCursor

            MsgBox("Thank you for purchasing our software.  You must restart this program to work in the full-version mode.", vbInformation + vbOKOnly, Application.ProductName)


            'Reg Number is valid 
            'do reg stuff
            lreturnVal = Microsoft.Win32.Registry.LocalMachine
            lreturnVal = lreturnVal.CreateSubKey("Software\DaldaTia\" & Application.ProductName)

            lreturnVal.SetValue("Reg", tbxRegKey.Text)
            Me.Close()
        Else

            Cursor.Current = Cursors.WaitCursor
            MsgBox("The number you provided was incorrect.  Please try again.", vbInformation + vbOKOnly, Application.ProductName)

        End If

        Button1.Enabled = True
        Button2.Enabled = True
        tbxRegKey.Enabled = True


        Exit Sub


RegFailed:

        Err.Clear()
    End Sub
End Class

Option Strict Off
Imports System.Windows.Forms
Imports InvisibleEmail.Encoder


Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Set by CheckRegNumber during Load; the link handlers pass it to child forms as they open, or
    ''' use it to lock frmCutAndPaste's output.
    ''' </summary>
    Public IsRegistered As Boolean

    'This is the main form for the application.  From here all menus are called and user functions are chosen.

    'A timer is used to fade in when you open the application 
    'everything is pretty straight forward 
    'Buttons open up the appropriate forms and a function works behind the scenes to check the registration status of the app.

    Public gintTimerValue As Short

    ''' <summary>
    ''' Despite the label's name, this opens frmEncodeFiles and passes on the registration state.
    ''' </summary>
    Private Sub LinkWebPage_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkWebPage.LinkClicked

        On Error Resume Next
        Dim lForm As New frmEncodeFiles
        lForm.IsRegistered = Me.IsRegistered
        lForm.Show()

    End Sub

    Private Sub linkCutAndPaste_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkCutAndPaste.LinkClicked

        On Error Resume Next
        Dim lForm As New frmCutAndPaste
        lForm.Show()
        ' Applied after Show: in demo mode the output box is overwritten with a warning and
        ' disabled, together with Button5.
        If IsRegistered = False Then
            lForm.tbxEncodeTo.Text = "Warning!  You will not be able to copy the encoded text until this product is purchased"
            lForm.tbxEncodeTo.Enabled = False
            lForm.Button5.Enabled = False
        End If

    End Sub

    Private Sub LinkMailTo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkMailTo.LinkClicked

        On Error Resume Next
        Dim lForm As New frmMailto
        lForm.IsRegistered = Me.IsRegistered
        lForm.Show()

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        ' Runs before the form first appears, so startup waits for the browser check and for any
        ' demo-mode message box.
        CheckRegNumber()

        Me.CenterToScreen()


    End Sub
    Public Sub CheckRegNumber()


        Dim lstrReg As String

        On Error GoTo RegFailed
        Dim mykey As Microsoft.Win32.RegistryKey
        Dim lobjRegister As Register
        ' This reads the per-product key under HKEY_LOCAL_MACHINE that frmRegister writes after a
        ' successful check.
        mykey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\DaldaTia\" & Application.ProductName)
        If Not (mykey Is Nothing) Then
            lstrReg = mykey.GetValue("Reg")
        End If

        ' Reset before the check, so a missing or empty value, or any server answer other than 1,
        ' leaves the program in demo mode.
        IsRegistered = False

        If lstrReg <> "" Then

            lobjRegister = New Register()

            ' CheckCode blocks until the verification page has loaded, and it returns False on any
            ' error.
            If lobjRegister.CheckCode(lstrReg) = True Then
                IsRegistered = True
            End If

        End If

        If IsRegistered = False Then

            Me.Text = Me.Text & " - Demo Mode"
            MsgBox("This program will work in demo mode.  Some functions will not work until this software is purchased.", vbInformation + vbOKOnly, Application.ProductName)


        End If
        Exit Sub


' Errors such as a failed registry read jump here and skip the demo-mode title and message box.
RegFailed:

        Err.Clear()
    End Sub

    Private Sub LinkPurchse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkPurchse.LinkClicked

        On Error Resume Next
        Dim lform As New frmRegister
        lform.Show()


    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        On Error Resume Next
        Dim psi As New ProcessStartInfo
        psi.FileName = e.Link.LinkData.ToString()
        Process.Start(psi)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Each tick raises the opacity by one percent from zero. For example, a value of 37 shows
        ' the form at 0.37, and at 100 the form becomes fully opaque and the timer stops.
        If gintTimerValue >= 100 Then
            Me.Opacity = 1.0
            Timer1.Enabled = False
        Else
            Me.Opacity = gintTimerValue / 100
            gintTimerValue = gintTimerValue + 1
        End If

    End Sub
End Class

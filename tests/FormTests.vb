Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each job through the program's own forms. A message box is read and closed by mobjCloser.
Public Class FormTests
    Implements IDisposable

    ' The program's key, under its product name; what it held before each test is put back after it.
    Private Const mstrKeyName As String = "Software\DaldaTia\InvisibleEmail"
    ''' <summary>
    ''' Field initializers run before the constructor body, so the key is open and its values are
    ''' snapshotted before New deletes "Reg"; xUnit builds a new instance for each test, so this
    ''' happens once per test.
    ''' </summary>
    Private mobjKey As RegistryKey = Registry.LocalMachine.CreateSubKey(mstrKeyName)
    ''' <summary>
    ''' Names mapped to values as they stood before the test ran; Dispose writes back exactly these
    ''' and nothing else.
    ''' </summary>
    Private mdicStored As Dictionary(Of String, Object) = mobjKey.GetValueNames().ToDictionary(Function(n) n, Function(n) mobjKey.GetValue(n))
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no dashes, so each test gets its own empty folder,
    ''' which Dispose removes with everything in it.
    ''' </summary>
    Private mstrDir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Text of every message box the timer closed, in the order shown; several tests compare the
    ''' whole list, so one extra or missing box fails them.
    ''' </summary>
    Private mlstMessages As New List(Of String)
    ''' <summary>
    ''' A message box runs its own message loop while it is open, so this timer still ticks then and
    ''' lets the blocked form code return and the test go on.
    ''' </summary>
    Private WithEvents mobjCloser As New Timer With {.Interval = 50, .Enabled = True}

    ''' <summary>
    ''' Removing "Reg" (without error when it is absent) makes each test start unregistered unless
    ''' it stores a code itself.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(mstrDir)
        mobjKey.DeleteValue("Reg", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because disposing a form removes it from OpenForms while the
        ' loop would still be walking it.
        For Each lobjForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            lobjForm.Dispose()
        Next
        ' Stopped here so that no tick runs while the forms and key are being torn down.
        mobjCloser.Dispose()
        ' Under Mono, the program closing its handle on the key closes this one too.
        mobjKey = Registry.LocalMachine.CreateSubKey(mstrKeyName)
        ' Every value is deleted first, so values the test added are dropped and not just
        ' overwritten.
        For Each lstrName As String In mobjKey.GetValueNames()
            mobjKey.DeleteValue(lstrName)
        Next
        For Each lobjValue In mdicStored
            mobjKey.SetValue(lobjValue.Key, lobjValue.Value)
        Next
        ' The recursive flag removes the files and subfolders that the tests wrote.
        Directory.Delete(mstrDir, True)
    End Sub

    Private Sub mobjCloser_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mobjCloser.Tick
        For Each lobjForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            ' Message boxes are recognised by the class name Mono gives them, and their text is
            ' read from its private field, since no public member exposes it.
            If lobjForm.GetType().Name = "MessageBoxForm" Then
                mlstMessages.Add(lobjForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(lobjForm))
                ' Closing the box returns from the blocking call in the form's code, which then
                ' carries on.
                lobjForm.Close()
            End If
        Next
    End Sub

    Private Sub Click(ByVal lobjLink As LinkLabel)
        ' LinkLabel has no PerformClick, so the protected OnLinkClicked is invoked with the
        ' label's first link, which raises LinkClicked just as a real click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lobjLink, New Object() {New LinkLabelLinkClickedEventArgs(lobjLink.Links(0))})
    End Sub

    Private Function Opened(Of T As Form)() As T
        ' OpenForms lists forms in the order they opened, so Last gives the newest of type T; Last
        ' throws if none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' A path as the program writes it on Windows; MONO_IOMAP maps the backslashes here.
    Private Function WinPath(ByVal lstrName As String) As String
        ' The path is given with backslashes as typed on Windows: for example "/tmp/x" and
        ' "page.html" become "\tmp\x\page.html".
        Return Path.Combine(mstrDir, lstrName).Replace("/", "\")
    End Function

    ' The text that a page shows once each of its scripts has run.
    Private Function Unescaped(ByVal lstrText As String) As String
        ' Each script block is replaced by its decoded argument, so "%41%40" inside
        ' document.write(unescape('...')) reads back as "A@"; text outside the blocks is kept as
        ' it is.
        Return Regex.Replace(lstrText, "<SCRIPT>document\.write\(unescape\('([^']*)'\)\);</SCRIPT>", Function(m) Uri.UnescapeDataString(m.Groups(1).Value))
    End Function

    <Fact>
    Public Sub MainWindowStartsInDemoModeAndOpensEachWindow()
        Dim lobjMain As New frmMain
        lobjMain.Show()

        Assert.False(lobjMain.IsRegistered)
        ' The demo message arrives while the form loads and is caught by the timer before this
        ' check.
        Assert.EndsWith(" - Demo Mode", lobjMain.Text)
        Assert.Contains("This program will work in demo mode.  Some functions will not work until this software is purchased.", mlstMessages)
        Dim ldatEnd As Date = Now.AddSeconds(10)
        ' The form fades in on its own; messages are pumped until it is fully opaque, and the
        ' ten-second limit turns a stalled fade into a failed check instead of a hang.
        Do While lobjMain.Opacity < 1 And Now < ldatEnd
            Application.DoEvents()
        Loop
        Assert.Equal(1.0, lobjMain.Opacity)

        Click(lobjMain.linkCutAndPaste)
        ' While unregistered, the cut-and-paste window disables its output box and its button and
        ' puts a warning in the box.
        Assert.False(Opened(Of frmCutAndPaste)().tbxEncodeTo.Enabled)
        Assert.StartsWith("Warning!", Opened(Of frmCutAndPaste)().tbxEncodeTo.Text)
        Assert.False(Opened(Of frmCutAndPaste)().Button5.Enabled)
        Click(lobjMain.LinkPurchse)
        Assert.True(Opened(Of frmRegister)().Visible)

        ' Set before the next two links so that each window they open must take on the registered
        ' state.
        lobjMain.IsRegistered = True
        Click(lobjMain.LinkWebPage)
        Assert.True(Opened(Of frmEncodeFiles)().IsRegistered)
        Click(lobjMain.LinkMailTo)
        Assert.True(Opened(Of frmMailto)().IsRegistered)
    End Sub

    <Fact>
    Public Sub EncodeFilesHidesEachAddressAndKeepsThePageLineForLine()
        ' One address sits in a mailto link and one in plain text, each with a line break and tab
        ' inside the element, so the encoding has to keep every line break.
        Dim lstrPage As String = "<p>Mail <a href=""mailto:joe@site.example"">" & vbCrLf & vbTab & "Joe</a></p>" & vbCrLf & "<p>Write to" & vbCrLf & vbTab & "ann@site.example today</p>" & vbCrLf
        File.WriteAllText(Path.Combine(mstrDir, "page.html"), lstrPage)
        Dim lobjForm As New frmEncodeFiles
        lobjForm.IsRegistered = True
        lobjForm.Show()
        lobjForm.TextBox1.Text = WinPath("page.html")
        lobjForm.TextBox2.Text = WinPath("safe.html")

        lobjForm.Button1.PerformClick()

        Dim lstrSafe As String = File.ReadAllText(Path.Combine(mstrDir, "safe.html"))
        Assert.DoesNotContain("@", lstrSafe)
        ' Split on LF keeps each CR at its line's end, so both the line count and each line's
        ' text, endings included, must match once the scripts are unescaped.
        Assert.Equal(lstrPage.Split(vbLf), Unescaped(lstrSafe).Split(vbLf))
        Assert.Equal("2 Emails Replaced", lobjForm.ListView1.Items(0).SubItems(1).Text)
        Assert.Equal("2", lobjForm.StatusBar1.Text)
        Assert.Equal({"Email Addresses have been protected."}, mlstMessages)
    End Sub

    <Fact>
    Public Sub EncodeFilesProtectsAWholeFolderIntoTheDestinationAndLeavesOtherFilesAsTheyAre()
        Directory.CreateDirectory(Path.Combine(mstrDir, "site"))
        Directory.CreateDirectory(Path.Combine(mstrDir, "copy"))
        File.WriteAllText(Path.Combine(mstrDir, "site/a.html"), "<p>ann@site.example</p>")
        File.WriteAllText(Path.Combine(mstrDir, "site/b.zip"), "zip")
        File.WriteAllBytes(Path.Combine(mstrDir, "site/c.gif"), New Byte() {&H47, &H49, &H46, &HA, &HFF})
        Dim lobjForm As New frmEncodeFiles
        lobjForm.IsRegistered = True
        lobjForm.Show()
        lobjForm.TextBox1.Text = WinPath("site/a.html")
        lobjForm.TextBox2.Text = WinPath("copy/a.html")
        ' The check box switches to folder mode: every file beside the source is handled into the
        ' destination's folder.
        lobjForm.CheckBox1.Checked = True

        lobjForm.Button1.PerformClick()

        Assert.Equal("<p>ann@site.example</p>", File.ReadAllText(Path.Combine(mstrDir, "site/a.html")))
        ' The copy gets a CRLF after the last line, where the source had none.
        Assert.Equal("<p>ann@site.example</p>" & vbCrLf, Unescaped(File.ReadAllText(Path.Combine(mstrDir, "copy/a.html"))))
        Assert.DoesNotContain("@", File.ReadAllText(Path.Combine(mstrDir, "copy/a.html")))
        ' The bytes include a line feed and 0xFF, which a text read and write could change, so
        ' only a byte-for-byte copy matches.
        Assert.Equal(New Byte() {&H47, &H49, &H46, &HA, &HFF}, File.ReadAllBytes(Path.Combine(mstrDir, "copy/c.gif")))
        Assert.False(File.Exists(Path.Combine(mstrDir, "copy/b.zip")))
        Assert.Contains("* Skipped 'b.zip'", lobjForm.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub EncodeFilesRefusesWhatItCannotDoAndRemembersThePaths()
        File.WriteAllText(Path.Combine(mstrDir, "page.html"), "ann@site.example")
        Dim lobjForm As New frmEncodeFiles
        lobjForm.Show()
        lobjForm.IsRegistered = True
        lobjForm.TextBox1.Text = WinPath("page.html")
        lobjForm.TextBox2.Text = WinPath("safe.html")
        lobjForm.TextBox2.Text = ""
        ' Six refused clicks follow, each expected to give exactly one message, in the order
        ' listed below.
        lobjForm.Button1.PerformClick()
        lobjForm.TextBox2.Text = WinPath("page.html")
        lobjForm.Button1.PerformClick()
        lobjForm.TextBox1.Text = WinPath("none.html")
        lobjForm.TextBox2.Text = WinPath("safe.html")
        lobjForm.Button1.PerformClick()
        lobjForm.TextBox1.Text = WinPath("page.html")
        lobjForm.CheckBox1.Checked = True
        ' Folder mode with source and destination in the same folder is refused, even though the
        ' file names differ.
        lobjForm.Button1.PerformClick()
        lobjForm.CheckBox1.Checked = False
        lobjForm.TextBox2.Text = WinPath("none/safe.html")
        ' The destination's folder does not exist, so the message is the exception text that the
        ' runtime gives for the missing path.
        lobjForm.Button1.PerformClick()
        lobjForm.TextBox2.Text = WinPath("safe.html")
        lobjForm.IsRegistered = False
        lobjForm.Button1.PerformClick()

        Assert.Equal({"You must select a location to save to.",
                      "The source and destination files cannot be the same.  Pleaes change these and try again.",
                      "The file '" & WinPath("none.html") & "' does not exist.",
                      "The source and destination folder must be different to protect all the files in the source folder.",
                      "Could not find a part of the path """ & Path.Combine(mstrDir, "none/safe.html") & """.",
                      "This Function does not work in demo mode."}, mlstMessages)
        ' None of the refused attempts leaves a file behind, and the source is not altered.
        Assert.Equal({Path.Combine(mstrDir, "page.html")}, Directory.GetFiles(mstrDir))
        Assert.Equal("ann@site.example", File.ReadAllText(Path.Combine(mstrDir, "page.html")))
        lobjForm.Close()

        lobjForm = New frmEncodeFiles
        lobjForm.Show()
        ' A new window shows the last paths entered in the closed one.
        Assert.Equal(WinPath("page.html"), lobjForm.TextBox1.Text)
        Assert.Equal(WinPath("safe.html"), lobjForm.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub CutAndPasteEncodesPastedTextAndCopiesIt()
        Dim lobjForm As New frmCutAndPaste
        lobjForm.Show()
        Clipboard.SetDataObject("Mail ann@site.example")

        lobjForm.Button1.PerformClick()
        lobjForm.Button2.PerformClick()
        lobjForm.Button5.PerformClick()

        Assert.Equal("Mail ann@site.example", lobjForm.tbxCopyFrom.Text)
        Assert.Equal("Mail ann@site.example", Unescaped(lobjForm.tbxEncodeTo.Text))
        Assert.Equal(lobjForm.tbxEncodeTo.Text, Clipboard.GetText())
        lobjForm.Button4.PerformClick()
        ' Together these two buttons leave both boxes empty.
        lobjForm.Button6.PerformClick()
        Assert.Equal("", lobjForm.tbxCopyFrom.Text & lobjForm.tbxEncodeTo.Text)
        lobjForm.Button3.PerformClick()
        Assert.True(lobjForm.IsDisposed)
    End Sub

    <Fact>
    Public Sub MailtoBuildsAnEncodedLinkAndUsesTheDemoAddressUnregistered()
        Dim lobjForm As New frmMailto
        lobjForm.IsRegistered = True
        lobjForm.Show()
        lobjForm.tbxEmail.Text = "joe@site.example"
        lobjForm.tbxSubject.Text = "Hello"
        lobjForm.tbxTitle.Text = "Joe"

        lobjForm.Button2.PerformClick()
        lobjForm.Button3.PerformClick()

        Assert.Equal("<a href=""mailto:joe@site.example?subject=Hello"">Joe</a>", Unescaped(lobjForm.tbxEncoded.Text))
        Assert.Equal(lobjForm.tbxEncoded.Text, Clipboard.GetText())
        lobjForm.IsRegistered = False
        lobjForm.Button2.PerformClick()
        ' Without registration the link is built with the demo address in place of the typed one,
        ' and the subject and title are kept.
        Assert.Equal("<a href=""mailto:demo@product.example?subject=Hello"">Joe</a>", Unescaped(lobjForm.tbxEncoded.Text))
    End Sub

    <Fact>
    Public Sub RegisterShowsTheStoredCodeAndRefusesEachNewOne()
        ' Written after the constructor's deletion, so the form reads this stored code when it
        ' loads.
        mobjKey.SetValue("Reg", "ABC-123")
        Dim lobjForm As New frmRegister
        lobjForm.Show()
        Assert.Equal("ABC-123", lobjForm.tbxRegKey.Text)
        Assert.Equal("http://www.product.example", lobjForm.LinkLabel1.Links(0).LinkData)

        lobjForm.tbxRegKey.Text = "XYZ-789"
        lobjForm.Button1.PerformClick()
        lobjForm.tbxRegKey.Text = ""
        lobjForm.Button1.PerformClick()

        ' A changed code and an empty one are both refused, and neither replaces the stored value.
        Assert.Equal({"The number you provided was incorrect.  Please try again.", "The number you provided was incorrect.  Please try again."}, mlstMessages)
        Assert.Equal("ABC-123", mobjKey.GetValue("Reg"))
        ' A refusal leaves the box and both buttons enabled, so the user can try again.
        Assert.True(lobjForm.tbxRegKey.Enabled And lobjForm.Button1.Enabled And lobjForm.Button2.Enabled)
        lobjForm.Button2.PerformClick()
        Assert.True(lobjForm.IsDisposed)
    End Sub

End Class

' Lets the user pick a source page and a destination, then rewrites e-mail addresses in the page
' so they are only written out by an inline script that decodes a percent-encoded copy.
' Button1_Click checks the inputs and stores both paths in the registry. It then either converts
' one file or walks every file in the source folder, copying each file to the destination folder.
' ConvertFile reads a whole file, passes it through HideEmailAddress and writes the result.
' gintReplacements carries the count from HideEmailAddress back to ConvertFile, which adds a row
' to ListView1 and adds the count to the total shown in StatusBar1.
Imports Microsoft.Win32

Public Class frmEncodeFiles
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Filled in on Load as alternating description and pattern entries; both dialogs use it, and
    ''' folder mode reads its first pattern list to decide which copied files to convert.
    ''' </summary>
    Public gstrFileFilter As String
    ''' <summary>
    ''' Reset by ConvertFile before each HideEmailAddress call and raised once per loop pass there,
    ''' so it holds the count for one file only.
    ''' </summary>
    Public gintReplacements As Integer
    ''' <summary>
    ''' Defaults to False; while it is False, Button1_Click stops before any file is read or
    ''' written.
    ''' </summary>
    Public IsRegistered As Boolean

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' Errors here are cleared and dropped, so a dialog failure leaves the text box as it was.
        On Error GoTo errHandler

        If TextBox1.Text <> "" Then OpenFileDialog1.FileName = TextBox1.Text

        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Filter = gstrFileFilter
        OpenFileDialog1.ShowDialog()
        TextBox1.Text = OpenFileDialog1.FileName

        Exit Sub
errHandler:
        Err.Clear()
    End Sub

    Private Sub frmEncodeFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo errHandler

        ' Split on "|", element 1 is "*.html;*.htm;*.php;*.asp;*.aspx", the list that
        ' Button1_Click matches extensions against.
        gstrFileFilter = "All Files|*.html;*.htm;*.php;*.asp;*.aspx|HTML Files|*.html|HTM Files|*.htm|Php Files|*.php|Asp Files|*.asp|Asp.net Files|*.aspx"

        LoadSettings()

        ' The status text is a running total that ConvertFile parses with CInt, so it has to start
        ' as a number.
        StatusBar1.Text = "0"

        Exit Sub
errHandler:
        Err.Clear()
    End Sub

    Private Sub frmEncodeFiles_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' If a size assignment fails, for example on a very small form, it is skipped and the
        ' remaining ones still run.
        On Error Resume Next

        TextBox1.Width = cmdBrowse.Left - 90
        TextBox2.Width = TextBox1.Width
        ListView1.Height = Me.Height - Button1.Top - 100 'Need to lower the form to work
        ListView1.Width = Me.Width - 20

    End Sub
    ''' <summary>
    ''' Reads the last used paths from a LocalMachine key named after the product; when the key is
    ''' absent, both text boxes keep their current text.
    ''' </summary>
    Private Sub LoadSettings()
        On Error GoTo errHandler

        Dim objHKLM_Key As RegistryKey
        objHKLM_Key = Registry.LocalMachine
        objHKLM_Key = objHKLM_Key.OpenSubKey("Software\DaldaTia\" & Application.ProductName)

        If objHKLM_Key Is Nothing Then Exit Sub

        TextBox1.Text = objHKLM_Key.GetValue("Source")
        TextBox2.Text = objHKLM_Key.GetValue("Destination")
        objHKLM_Key.Close()

        Exit Sub
errHandler:
        Err.Clear()
    End Sub
    ''' <summary>
    ''' CreateSubKey opens the key or creates it. A failure to write, for example without rights to
    ''' LocalMachine, is cleared so the conversion still goes ahead.
    ''' </summary>
    Private Sub SaveSettings()
        On Error GoTo errHandler

        Dim objHKLM_Key As RegistryKey
        objHKLM_Key = Registry.LocalMachine
        objHKLM_Key = objHKLM_Key.CreateSubKey("Software\DaldaTia\" & Application.ProductName)

        objHKLM_Key.SetValue("Source", TextBox1.Text)
        objHKLM_Key.SetValue("Destination", TextBox2.Text)
        objHKLM_Key.Close()

        Exit Sub
errHandler:
        Err.Clear()

    End Sub

    Private Sub btnDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestination.Click
        On Error GoTo errHandler

        If TextBox2.Text <> "" Then SaveFileDialog1.FileName = TextBox2.Text

        SaveFileDialog1.Filter = gstrFileFilter
        SaveFileDialog1.ShowDialog()
        TextBox2.Text = SaveFileDialog1.FileName

        Exit Sub
errHandler:
        Err.Clear()
    End Sub

    ''' <summary>
    ''' The checks run in this order: destination set, paths differ, settings saved, registration,
    ''' then folder-mode rules. So the paths are stored even when demo mode stops the run.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo errHandler

        Dim lblnAllFiles As Boolean
        Dim lstrSourceFile As String
        Dim lstrFile As String
        Dim lstrDestinationFile As String
        Dim lobjText As New TextParser

        'Error checking
        If TextBox2.Text = "" Then
            MsgBox("You must select a location to save to.", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If
        If TextBox1.Text = TextBox2.Text Then
            MsgBox("The source and destination files cannot be the same.  Pleaes change these and try again.", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If
        SaveSettings()

        StatusBar1.Text = "0"

        'Do the encoding
        lstrSourceFile = TextBox1.Text

        If IsRegistered = False Then
            MsgBox("This Function does not work in demo mode.", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

        'See if doing all the files in the folder
        If CheckBox1.Checked = True Then

            ' Folder mode needs both folder parts non-empty and different. The folder is joined
            ' directly to "*.*" and to file names, so it must already end in a separator.
            If lobjText.GetFilePath(TextBox1.Text) <> lobjText.GetFilePath(TextBox2.Text) And lobjText.GetFilePath(TextBox1.Text) <> "" And lobjText.GetFilePath(TextBox2.Text) <> "" Then
                lstrSourceFile = lobjText.GetFilePath(TextBox1.Text) & "*.*"
                lblnAllFiles = True
            Else
                MsgBox("The source and destination folder must be different to protect all the files in the source folder.", MsgBoxStyle.Information, Application.ProductName)
                Exit Sub
            End If

        End If
        'If not all files were selected then make sure that the file to convert does exist
        If lblnAllFiles = False Then

            If Dir(TextBox1.Text) = "" Then
                MsgBox("The file '" & TextBox1.Text & "' does not exist.", MsgBoxStyle.Information, Application.ProductName)
                Exit Sub
            End If

            ConvertFile(TextBox1.Text, TextBox2.Text)

        Else  'Do all the files in the folder
            ' Dir with a pattern returns only the first matching name, without its folder; Dir()
            ' with no argument returns the next one, and "" ends the loop.
            lstrFile = Dir(lstrSourceFile)
            Do While lstrFile <> ""
                lstrFile = lobjText.GetFilePath(TextBox1.Text) & lstrFile
                ' The test looks for the text anywhere in the lowercased name, so "setup.exe.bak"
                ' is skipped as well as "a.zip".
                If InStr(1, LCase(lobjText.GetFileName(lstrFile)), ".exe") > 0 Or InStr(1, LCase(lobjText.GetFileName(lstrFile)), ".zip") > 0 Then
                    'These cause problems might as well not convert them anyway
                    ListView1.Items.Add("* Skipped '" & lobjText.GetFileName(lstrFile) & "'")
                Else
                    ' In folder mode each file is copied to the destination folder, and the types of
                    ' the filter's first entry are converted there; the source folder is left as it is.
                    lstrDestinationFile = lobjText.GetFilePath(TextBox2.Text) & lobjText.GetFileName(lstrFile)
                    FileCopy(lstrFile, lstrDestinationFile)
                    ' Worked case: "Page.HTM" gives "*.htm;", which is found in
                    ' "*.html;*.htm;*.php;*.asp;*.aspx;". The added ";" stops "*.htm" from
                    ' matching inside "*.html". Files of other types are only copied.
                    If InStr(Split(gstrFileFilter, "|")(1) & ";", "*" & LCase(System.IO.Path.GetExtension(lstrFile)) & ";") > 0 Then ConvertFile(lstrFile, lstrDestinationFile)
                End If

                lstrFile = Dir()

                ListView1.Refresh()
                ' Lets the list repaint and keeps the form responsive while a large folder is
                ' processed.
                Application.DoEvents()
            Loop
        End If

        MsgBox("Email Addresses have been protected.", MsgBoxStyle.Information, Application.ProductName)

        Exit Sub
errHandler:
        ' Errors raised again by ConvertFile land here, so the message is shown and the remaining
        ' files are not processed.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Application.ProductName)
        Err.Clear()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next

        ' Only enables the button; clearing a box later does not disable it again.
        If TextBox1.Text <> "" And TextBox2.Text <> "" Then
            Button1.Enabled = True
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        On Error Resume Next

        TextBox1_TextChanged(sender, e) 'Same code can call both
    End Sub

    ''' <summary>
    ''' Runs two passes over the whole text. The first encodes complete mailto anchors; the second
    ''' encodes remaining space-delimited words that contain "@". On an error, the text as processed
    ''' so far is returned.
    ''' </summary>
    Private Function HideEmailAddress(ByVal lstrDataline As String) As String
        On Error GoTo errHandler

        Dim llngEndPosition As Long
        Dim llngStartPosition As Long
        Dim lstrEmailAddress As String
        Dim lstrNewDataline As String
        Dim x As Long

        HideEmailAddress = lstrDataline 'So error will not occur when editing dataline

        'Encode href="mailto:"
        llngStartPosition = InStr(LCase(HideEmailAddress), "<a href=""mailto:")
        While llngStartPosition <> 0
            gintReplacements += 1
            ' Adding 4 moves the end past "</a>", so the whole anchor, closing tag included, is
            ' encoded. An anchor that is never closed runs to the end of the text.
            llngEndPosition = InStr(llngStartPosition, LCase(HideEmailAddress), "</a>", CompareMethod.Text) + 4
            If llngEndPosition = 4 Then llngEndPosition = Len(HideEmailAddress) + 1

            lstrEmailAddress = Mid(HideEmailAddress, llngStartPosition, llngEndPosition - llngStartPosition)  'Get email address
            lstrNewDataline = ""
            For x = 1 To Len(lstrEmailAddress)
                ' Each character becomes "%" plus two hex digits of its code, e.g. "@" gives "%40".
                lstrNewDataline = lstrNewDataline & "%" & Hex(Asc(Mid(lstrEmailAddress, x, 1))).PadLeft(2, "0"c)
            Next x
            lstrNewDataline = "<SCRIPT>document.write(unescape('" & lstrNewDataline & "'));</SCRIPT>"
            ' Replace changes every copy of the same anchor at once, but gintReplacements counts
            ' only one. The search restarts from the beginning, and the loop ends because encoded
            ' text no longer contains the anchor opening.
            HideEmailAddress = Replace(HideEmailAddress, lstrEmailAddress, lstrNewDataline)
            llngStartPosition = InStr(LCase(HideEmailAddress), "<a href=""mailto:")
        End While

        '---Encode plain email addresses ---

        llngStartPosition = InStr(LCase(HideEmailAddress), "@")

        While llngStartPosition <> 0
            gintReplacements += 1

            ' If no space follows, the loop ends with the position one past the end, so the
            ' address runs to the end of the text.
            For llngEndPosition = llngStartPosition To Len(HideEmailAddress)
                If Mid(HideEmailAddress, llngEndPosition, 1) = " " Then Exit For
            Next llngEndPosition

            For llngStartPosition = llngStartPosition To 1 Step -1
                If Mid(HideEmailAddress, llngStartPosition, 1) = " " Then Exit For
            Next llngStartPosition

            ' A Step -1 loop that finds no space leaves the counter at 0, so the address starts at
            ' the first character.
            If llngStartPosition = 0 Then llngStartPosition = 1

            lstrEmailAddress = Mid(HideEmailAddress, llngStartPosition, llngEndPosition - llngStartPosition)

            'There is a space in the beginning of this encoded address so that they can
            'print more than one on the same line
            lstrNewDataline = ""
            For x = 1 To Len(lstrEmailAddress)
                lstrNewDataline = lstrNewDataline & "%" & Hex(Asc(Mid(lstrEmailAddress, x, 1))).PadLeft(2, "0"c)
            Next x
            lstrNewDataline = "<SCRIPT>document.write(unescape('" & lstrNewDataline & "'));</SCRIPT>"
            HideEmailAddress = Replace(HideEmailAddress, lstrEmailAddress, lstrNewDataline)

            ' The loop ends once no "@" is left, since each encoded span writes it as "%40".
            llngStartPosition = InStr(LCase(HideEmailAddress), "@")
        End While


' Normal completion also falls through to this label; clearing an empty error has no effect.
errHandler:
        Err.Clear()
    End Function

    Private Sub ConvertFile(ByVal lstrSourceFile As String, ByVal lstrDestinationFile As String)
        On Error GoTo errHandler

        Dim lintFreeFile As Long
        Dim lstrData As String
        Dim lvwItem As ListViewItem

        ' The same free file number is reused for the output after the input is closed.
        lintFreeFile = FreeFile()
        FileOpen(lintFreeFile, lstrSourceFile, OpenMode.Input, OpenAccess.Read, OpenShare.Default)

        Do Until EOF(lintFreeFile)
            ' LineInput drops the line ends, so each line gets its line end back.
            lstrData = lstrData & LineInput(lintFreeFile) & vbCrLf
        Loop 'End EOF()

        FileClose(lintFreeFile)

        ' Reset here so the list row shows this file's count while the status bar keeps the total.
        gintReplacements = 0
        lstrData = HideEmailAddress(lstrData)

        lvwItem = New ListViewItem
        With lvwItem
            .Text = lstrSourceFile
            .SubItems.Add(gintReplacements.ToString & " Emails Replaced")
        End With
        ListView1.Items.Add(lvwItem)
        ' Parses the current total, adds this file's count, and stores the sum back as text.
        StatusBar1.Text = CInt(StatusBar1.Text) + gintReplacements

        ' Output mode creates the destination or overwrites an existing one.
        FileOpen(lintFreeFile, lstrDestinationFile, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

        ' The text already ends with vbCrLf from reading, and Print adds no line end of its own.
        Print(lintFreeFile, lstrData)

        FileClose(lintFreeFile)
        Exit Sub
errHandler:
        ' The caller reports the error, so a failed file is not reported as protected.
        Err.Raise(Err.Number, , Err.Description)
    End Sub

End Class

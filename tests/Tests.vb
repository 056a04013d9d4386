' Uses the notepad's jobs through its own windows, the My.Forms default instances, as the program joins them.
' Each Public Sub is a test; the run ends with "N passed, N failed" and exits 1 when a test fails.
Module Tests

    ''' <summary>
    ''' Created once when the module is first used and shared by every test: the save and open tests
    ''' keep their files here, and the speech test puts its espeak-ng script here.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment for the file dialogs and message boxes that
    ''' the tests open.
    ''' </summary>
    <STAThread()>
    Function Main(ByVal args As String()) As Integer
        ' Any argument makes this run the child process that ExitEndsTheProgram starts with the
        ' argument "exit".
        If args.Length > 0 Then
            ' The Exit test's child process: End stops it, with exit code 0, before the Return.
            My.Forms.Form2.Show()
            My.Forms.Form2.ExitToolStripMenuItem.PerformClick()
            ' Reached only if the Exit item did not end the process, so the parent sees 2 instead
            ' of 0 and the test fails.
            Return 2
        End If
        Dim passed = 0, failed = 0
        ' Every public Shared method of the module except Main is run as a test; the private
        ' helpers are left out because they are not public.
        For Each test In GetType(Tests).GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.Name <> "Main")
            Try
                ' Reflection wraps whatever the test throws in a TargetInvocationException, so a
                ' failed Check's message is read from InnerException.
                test.Invoke(Nothing, Nothing)
                passed += 1
                Console.WriteLine("passed: " & test.Name)
            Catch ex As TargetInvocationException
                failed += 1
                Console.WriteLine("FAILED: " & test.Name & ": " & ex.InnerException.Message)
            End Try
            ' The list is copied first because closing a form removes it from OpenForms. Closing
            ' every window also disposes it, so the next test gets new My.Forms instances.
            For Each window In Application.OpenForms.Cast(Of Form)().ToList()
                window.Close()
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function

    Public Sub StartOpensForm2AndClosingItEndsTheProgram()
        Dim first = My.Forms.Form1
        first.Show()
        first.Button1.PerformClick()
        ' Form2 hides Form1 while it loads, so after one click Form2 is visible and Form1 is
        ' hidden.
        Check(My.Forms.Form2.Visible AndAlso Not first.Visible, "Form1's button shows Form2, which hides Form1")
        My.Forms.Form2.Close()
        ' Form1's FormClosed handler on Form2 closes Form1, and closing a form that was shown
        ' disposes it.
        Check(first.IsDisposed, "closing Form2 closes Form1, the main form")
    End Sub

    Public Sub SaveFileReplacesThePickedFile()
        Dim saved = Path.Combine(Folder, "saved.txt")
        ' The old text is longer, so a save that did not shorten the file would leave old bytes
        ' after the new text and fail the check.
        File.WriteAllText(saved, "old text that is longer than the new one")
        Dim notepad = ShowNotepad("first line" & vbCrLf & "second line")
        Choose(notepad.SaveFileToolStripMenuItem, saved)
        Check(File.ReadAllText(saved) = notepad.TextBox1.Text, "the file holds the text box's text")
        ' FileShare.None keeps the save from opening the file while the lock is held. Contains is
        ' used because the shown lines also include the dialog title and the replace prompt.
        Using locked = File.Open(saved, FileMode.Open, FileAccess.Read, FileShare.None)
            Dim shown = Choose(notepad.SaveFileToolStripMenuItem, saved)
            Check(shown.Contains("The file was not saved: "), "a locked file says it was not saved: " & shown)
        End Using
    End Sub

    Public Sub CancelledSaveShowsNoError()
        Dim shown = Choose(ShowNotepad("text").SaveFileToolStripMenuItem, Nothing)
        ' A cancelled dialog adds only its title, "Save File".
        Check(shown = "Save File" & vbLf, "no message after the dialog: " & shown)
    End Sub

    Public Sub OpenFileShowsThePickedFile()
        Dim opened = Path.Combine(Folder, "opened.txt")
        File.WriteAllText(opened, "one" & vbLf & "two" & vbLf & "three" & vbLf)
        Dim notepad = ShowNotepad("old text")
        Dim shown = Choose(notepad.OpenFileToolStripMenuItem, opened)
        Check(shown = "Open File" & vbLf, "shown: " & shown)
        Check(notepad.TextBox1.Text = File.ReadAllText(opened), "the text box holds the file: " & notepad.TextBox1.Text)
    End Sub

    Public Sub CancelledOpenKeepsTheText()
        Dim notepad = ShowNotepad("kept text")
        Choose(notepad.OpenFileToolStripMenuItem, Nothing)
        Check(notepad.TextBox1.Text = "kept text", "the text stays: " & notepad.TextBox1.Text)
    End Sub

    Public Sub ClearTextSaysSoAndEmptiesTheBox()
        Dim notepad = ShowNotepad("some text")
        Dim shown = Choose(notepad.ClearTextToolStripMenuItem, Nothing)
        Check(shown = "All text has been cleared!" & vbLf AndAlso notepad.TextBox1.Text = "", "shown: " & shown)
    End Sub

    Public Sub ExitEndsTheProgram()
        Dim child = Process.Start("mono", """" & Assembly.GetEntryAssembly().Location & """ exit")
        ' WaitForExit returns False after 60000 ms, or one minute, and AndAlso then skips
        ' ExitCode, which cannot be read while the child is still running.
        Check(child.WaitForExit(60000) AndAlso child.ExitCode = 0, "the program ended with code 0")
    End Sub

    Public Sub VersionShowsTheVersion()
        Dim shown = Choose(ShowNotepad("").VersionToolStripMenuItem, Nothing)
        Check(shown = "Version 1.01" & vbLf, "shown: " & shown)
    End Sub

    Public Sub TextToSpeechHandsTheTextToEspeak()
        ' $0 is the script's own path, so the script writes its standard input to espeak-ng.heard
        ' in the same folder.
        File.WriteAllText(Path.Combine(Folder, "espeak-ng"), "#!/bin/sh" & vbLf & "cat > ""$0.heard""" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(Folder, "espeak-ng")).WaitForExit()
        ' With Folder first on PATH, the script is found before any other espeak-ng.
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' A CRLF line break and a non-ASCII letter check that the text reaches espeak-ng byte for
        ' byte as UTF-8.
        Dim notepad = ShowNotepad("Hello there." & vbCrLf & "A second line, é.")
        ' Speak waits for espeak-ng to exit, so the .heard file is complete when this click
        ' returns.
        notepad.TextToSpeechToolStripMenuItem1.PerformClick()
        Dim heard = File.ReadAllText(Path.Combine(Folder, "espeak-ng.heard"))
        Check(heard = notepad.TextBox1.Text, "espeak-ng heard: " & heard)
    End Sub

    Private Function ShowNotepad(ByVal text As String) As Form2
        My.Forms.Form2.Show()
        My.Forms.Form2.TextBox1.Text = text
        Return My.Forms.Form2
    End Function

    ' Clicks a menu item and answers the windows that it opens: a file dialog gets fileName and its Save or Open
    ' button, or Cancel when fileName is Nothing; a message box gets OK, which also replaces a file that is there.
    ' Returns what each window showed, one a line: a file dialog's title, a message box's message.
    Private Function Choose(ByVal item As ToolStripMenuItem, ByVal fileName As String) As String
        Dim shown = ""
        Dim answered As New List(Of Form)
        ' The click blocks inside each modal dialog's message loop, which still handles this
        ' Windows Forms timer's ticks on the UI thread.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' The dialogs are the open forms, apart from the program's own two, that have
                    ' buttons and have not yet been answered.
                    For Each dialog In Application.OpenForms.Cast(Of Form)().Except(answered).Where(Function(f) Not TypeOf f Is Form1 AndAlso Not TypeOf f Is Form2 AndAlso f.Controls.OfType(Of Button)().Any()).ToList()
                        answered.Add(dialog)
                        ' A form with the private field msgbox_text is taken as a message box and
                        ' reports that text. Any other dialog reports its title.
                        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        shown &= If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))) & vbLf
                        If message Is Nothing AndAlso fileName IsNot Nothing Then
                            ' The file name goes into the first empty combo box, which is the
                            ' dialog's name box.
                            dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = fileName
                        End If
                        Dim answer = If(message Is Nothing AndAlso fileName Is Nothing, dialog.CancelButton, dialog.AcceptButton)
                        ' Clicked after this tick, as what the click opens needs the timer again.
                        dialog.BeginInvoke(New MethodInvoker(AddressOf answer.PerformClick))
                    Next
                End Sub
            ' The timer starts before the click because PerformClick does not return until every
            ' dialog it opens has closed.
            timer.Start()
            item.PerformClick()
        End Using
        Return shown
    End Function

    Private Sub Check(ByVal ok As Boolean, ByVal what As String)
        ' Main catches the exception, shows this text and counts the test as failed.
        If Not ok Then Throw New Exception(what)
    End Sub
End Module

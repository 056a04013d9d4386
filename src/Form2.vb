''' <summary>
''' A simple text editor window built around TextBox1. On load it hides Form1. Its menu handlers
''' save the box's text to a file or load a file into it through dialogs, clear it, read it aloud,
''' and show a version message. The handlers share no state besides the text box, and none depends
''' on another being called first.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hiding Form1 leaves it loaded, so this form becomes the visible window without closing
        ' Form1.
        Form1.Hide()
    End Sub

    Private Sub SaveFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click

        Dim savedialognew As New SaveFileDialog
        savedialognew.Filter = "Text Files (*.txt)|*.txt|ALL FILES (*.*)|*.*"
        savedialognew.Title = "Save File"
        savedialognew.CheckPathExists = True
        ' Cancelling or closing the dialog returns before anything is written.
        If savedialognew.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

        Try
            ' False overwrites an existing file instead of appending.
            My.Computer.FileSystem.WriteAllText(savedialognew.FileName, TextBox1.Text, False)

        Catch ex As Exception
            ' Any write failure, such as a locked file or a denied path, is only reported, and the
            ' text box keeps what it held.
            MsgBox("The file was not saved: " & ex.Message)
        End Try

    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click

        Dim opendialognew As New OpenFileDialog
        opendialognew.Filter = "Text Files (*.txt)|*.txt|ALL FILES (*.*)|*.*"
        opendialognew.Title = "Open File"
        opendialognew.CheckPathExists = True
        If opendialognew.ShowDialog(Me) <> DialogResult.OK Then Exit Sub

        ' A file that cannot be read says so, and the text box keeps its old text.
        On Error GoTo NotOpened
        Dim obj_reader As New System.IO.StreamReader(opendialognew.FileName)

        ' ReadToEnd puts the whole file into the box in one step, and the reader picks the
        ' encoding from a byte order mark, using UTF-8 if there is none.
        TextBox1.Text = obj_reader.ReadToEnd
        obj_reader.Close()
        Exit Sub
NotOpened:
        MsgBox("The file was not opened: " & Err.Description)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub EndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    ''' <summary>
    ''' End stops the process at once, without closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub ClearTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearTextToolStripMenuItem.Click
        ' The message appears before the clear, so the old text stays visible until the user
        ' dismisses it.
        MsgBox("All text has been cleared!")
        TextBox1.Text = ""
    End Sub

    Private Sub TextToSpeechToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextToSpeechToolStripMenuItem1.Click
        Dim voice
        ' Late-bound COM object; Speak without flags returns only after reading ends, so the form
        ' waits.
        voice = CreateObject("sapi.spvoice")
        voice.Speak(TextBox1.Text)
    End Sub

    Private Sub VersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionToolStripMenuItem.Click
        MsgBox("Version 1.01")
    End Sub
End Class

Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form2 hides this window as it loads; when Form2 closes, this one closes too and the program ends.
        AddHandler Form2.FormClosed, AddressOf Form2_FormClosed
        Form2.Show()
    End Sub

    Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs)
        Me.Close()
    End Sub
End Class

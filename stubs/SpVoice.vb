' Stand-in for the Windows speech voice, a COM part of Windows that is not here: CreateObject("sapi.spvoice") makes it.
' Speak hands the text to espeak-ng, which speaks it, and returns when espeak-ng has finished, as the voice does.
<System.Runtime.InteropServices.ProgId("SAPI.SpVoice")> _
Public Class SpVoice

    Public Sub Speak(ByVal text As String)
        Dim start As New ProcessStartInfo("espeak-ng", "--stdin") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using espeak As Process = Process.Start(start)
            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
            espeak.StandardInput.BaseStream.Write(bytes, 0, bytes.Length)
            espeak.StandardInput.Close()
            espeak.WaitForExit()
        End Using
    End Sub
End Class

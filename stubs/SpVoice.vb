' Stand-in for the Windows speech voice (the COM server SAPI.SpVoice), which this machine lacks.
' CreateObject("sapi.spvoice") makes this class by its ProgId. Speak hands the text to espeak-ng
' and, like SAPI's Speak without flags, returns only once the text has been spoken.
<System.Runtime.InteropServices.ProgId("SAPI.SpVoice")>
Public Class SpVoice
    Public Sub Speak(text As String)
        Dim start As New ProcessStartInfo("espeak-ng") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using espeak = Process.Start(start)
            espeak.StandardInput.Write(text)
            espeak.StandardInput.Close()
            espeak.WaitForExit()
        End Using
    End Sub
End Class

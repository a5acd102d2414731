' Stand-in for the speech device that CreateObject("sapi.spvoice") reaches in Sprache.lesen,
' which this machine has not: Speak writes the spoken text to standard output.
<System.Runtime.InteropServices.ProgId("SAPI.SpVoice")>
Public Class SpVoice
    Public Sub Speak(Text As String)
        Console.WriteLine(Text)
    End Sub
End Class

Imports System.Threading

Module Sprache
    Public Sub lesen(ByVal input As String)
        ' Each call speaks on its own new thread, so the caller does not wait.
        Dim thread As New Thread(Sub() sprechen(input))
        If (thread.IsAlive) Then
            thread.Abort()
        End If
        thread.Start()
    End Sub
    Private Sub sprechen(ByVal input As String)
        Dim speaker = CreateObject("sapi.spvoice")
        speaker.speak(input)
    End Sub
End Module

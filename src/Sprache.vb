Imports System.Threading

Module Sprache
    Private Sprecher As Thread ' der zuletzt gestartete
    Public Sub lesen(ByVal input As String)
        ' Each call speaks on its own new thread, so the caller does not wait; earlier speech is stopped.
        Dim thread As New Thread(Sub() sprechen(input))
        If (Sprecher IsNot Nothing AndAlso Sprecher.IsAlive) Then
            Sprecher.Abort()
        End If
        thread.Start()
        Sprecher = thread
    End Sub
    Private Sub sprechen(ByVal input As String)
        Dim speaker = CreateObject("sapi.spvoice")
        speaker.speak(input)
    End Sub
End Module

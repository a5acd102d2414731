Imports System.Net.Sockets

Public Class UpdateTests
    ''' <summary>Starts a program with the environment the README's start command gives it.</summary>
    Friend Shared Function Starte(Datei As String, Argumente As String, Heim As String) As Process
        ' UseShellExecute must be False for EnvironmentVariables to apply to the started process.
        Dim Start As New ProcessStartInfo(Datei, Argumente) With {.UseShellExecute = False}
        ' HOME decides where Root lies off Windows. MONO_IOMAP=all makes mono resolve backslashes
        ' and case-differing names in paths.
        Start.EnvironmentVariables("HOME") = Heim
        Start.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(Start)
    End Function

    <Fact>
    Public Sub UpdateLaedtNeuereVersionMachtVerknuepfungUndStartetKopie()
        Dim Programm = GetType(HS).Assembly.Location
        Dim Heim = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim Wurzel = Path.Combine(Heim, "ManagerPanel")
        Directory.CreateDirectory(Wurzel)
        ' Copies every file beside the test assembly except the program itself into the root, so
        ' ManagerPanel.exe can only come from the download.
        For Each Datei In Directory.GetFiles(Path.GetDirectoryName(Programm)).Where(Function(d) d <> Programm)
            File.Copy(Datei, Path.Combine(Wurzel, Path.GetFileName(Datei))) ' alles außer der exe
        Next
        Dim Skript = Path.Combine(Path.GetDirectoryName(Programm), "..", "..", "..", "..", "stubs", "download-server.sh")
        Using Server = Starte("bash", Skript & " 2.0.0.0 " & Programm, Heim)
            Try
                ' Waits up to 60 seconds, 500 ms per try, until port 443 accepts a connection.
                For i = 1 To 120
                    Try
                        Using Verbindung As New TcpClient("127.0.0.1", 443)
                        End Using
                        Exit For
                    Catch ex As SocketException
                        Threading.Thread.Sleep(500)
                    End Try
                Next
                ' The program started from the build folder must finish its update run within 60
                ' seconds.
                Using Updater = Starte("mono", Programm, Heim)
                    Assert.True(Updater.WaitForExit(60000))
                End Using
                ' The program file in the root must equal the file the server offered.
                Assert.Equal(File.ReadAllBytes(Programm), File.ReadAllBytes(Path.Combine(Wurzel, "ManagerPanel.exe")))
                ' The shortcut is expected in HOME/Desktop with the root's exe as target and
                ' -Update as its argument.
                Dim Verknüpfung = File.ReadAllText(Path.Combine(Heim, "Desktop", "ManagerPanel.lnk"))
                Assert.Contains("TargetPath=" & Wurzel & "\ManagerPanel.exe", Verknüpfung)
                Assert.Contains("Arguments=-Update", Verknüpfung)
                ' /proc cmdline files separate arguments with NUL characters. After the NULs are
                ' turned into spaces, the started copy is found by its path followed by
                ' -SendsByProg.
                Dim Kopie = Directory.GetDirectories("/proc").Where(Function(p) File.Exists(p & "/cmdline")).
                    Select(Function(p) File.ReadAllText(p & "/cmdline").Replace(vbNullChar, " ")).
                    FirstOrDefault(Function(z) z.Contains(Path.Combine(Wurzel, "ManagerPanel.exe") & " -SendsByProg"))
                Assert.NotNull(Kopie)
            Finally
                ' Stops the server and any copy still running from the test's root, even when an
                ' assert failed.
                Process.Start("kill", Server.Id.ToString()).WaitForExit()
                Process.Start("pkill", "-f " & Path.Combine(Wurzel, "ManagerPanel.exe"))
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub UpdateFehlerWirdGemeldetUndZeigtHS()
        Ui.Run(Sub()
                   ' The project's default form instances, which belong to the test's UI thread.
                   Dim Fenster = Global.ManagerPanel.My.MyProject.Forms
                   Fenster.HS.Hide()
                   Antworte("Fehler", "OK")
                   ' Without a running server the download fails, and the test expects an error
                   ' box naming WebException with HS shown again.
                   Fenster.Updater.Update() ' ohne den Server ist downloads.example nicht zu erreichen
                   Assert.True(Fenster.HS.Visible)
                   Assert.Contains("WebException", Meldungen(0))
               End Sub)
    End Sub
End Class

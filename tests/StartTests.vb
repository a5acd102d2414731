Imports System.Text

Public Class StartTests
    ''' <summary>The visible windows named like HS.</summary>
    Private Shared Function Fenster() As String()
        ' xdotool prints one window id per line for visible windows whose title matches exactly
        ' ManagerPanel; ^ and $ anchor the pattern.
        Using Suche = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ^ManagerPanel$") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return Suche.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub OfflineStartZeigtHSUndSchliessenBeendet()
        Dim Heim = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Windows that were already open are recorded, so only the one the new process opens
        ' counts.
        Dim Vorher = Fenster()
        ' HOME is set to the fresh folder, so off Windows Root becomes Heim/ManagerPanel.
        Using Programm = UpdateTests.Starte("mono", GetType(HS).Assembly.Location, Heim)
            Try
                Dim Neu As String = Nothing
                ' Waits up to 30 seconds (60 rounds of 500 ms) for the window to appear.
                For i = 1 To 60
                    Threading.Thread.Sleep(500)
                    Neu = Fenster().Except(Vorher).FirstOrDefault()
                    If Neu IsNot Nothing Then Exit For
                Next
                Assert.NotNull(Neu)
                ' The program is expected to have created Root/Progs by the time its window shows.
                Assert.True(Directory.Exists(Path.Combine(Heim, "ManagerPanel", "Progs")))
                ' A window manager must run, or wmctrl's close request does not reach the window.
                Using Fensterverwaltung = Process.Start("openbox") ' schließt HS, wie ein Klick aufs X
                    For i = 1 To 20
                        ' Up to 20 close requests are sent, each followed by a 500 ms wait for the
                        ' process to exit.
                        Process.Start("wmctrl", "-i -c " & Neu).WaitForExit()
                        If Programm.WaitForExit(500) Then Exit For
                    Next
                    Fensterverwaltung.Kill()
                End Using
                Assert.True(Programm.HasExited)
            Finally
                ' A process still running after a failed assert is killed, so it does not linger
                ' after the test.
                If Not Programm.HasExited Then Programm.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub IniWertWirdErsetztUndFehlenderSchluesselGibtVorgabe()
        ' The path ends in "\Eintrag.ini". After the backslash is turned into a slash, its folder
        ' is the random temp folder created next.
        Dim Datei = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "\Eintrag.ini"
        Directory.CreateDirectory(Path.GetDirectoryName(Datei.Replace("\", "/")))
        INIsave.WritePrivateProfileString("Pfad", "Wert", "alt", Datei)
        INIsave.WritePrivateProfileString("Name", "Wert", "Tool", Datei)
        ' Writing Pfad a second time must replace "alt", not add a second value.
        INIsave.WritePrivateProfileString("Pfad", "Wert", "neu", Datei)
        ' One builder is reused, and each Lesen overwrites its contents.
        Dim Wert As New StringBuilder(1024)
        INIRead.Lesen("Pfad", "Wert", "", Wert, Wert.Capacity, Datei)
        Assert.Equal("neu", Wert.ToString())
        INIRead.Lesen("Name", "Wert", "", Wert, Wert.Capacity, Datei)
        Assert.Equal("Tool", Wert.ToString())
        ' A key that is missing yields the default passed in, "vorgabe".
        INIRead.Lesen("Name", "Fehlt", "vorgabe", Wert, Wert.Capacity, Datei)
        Assert.Equal("vorgabe", Wert.ToString())
    End Sub
End Class

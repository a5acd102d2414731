Imports System.Text

Public Class StartTests
    <Fact>
    Public Sub OfflineStartZeigtHS()
        Dim Heim = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Using Programm = UpdateTests.Starte("mono", GetType(HS).Assembly.Location, Heim)
            Try
                Dim Fenster = ""
                For i = 1 To 60
                    Threading.Thread.Sleep(500)
                    Dim Suche = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name ^ManagerPanel$") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Fenster = Suche.StandardOutput.ReadToEnd().Trim()
                    If Fenster <> "" Then Exit For
                Next
                Assert.NotEqual("", Fenster)
                Assert.True(Directory.Exists(Path.Combine(Heim, "ManagerPanel", "Progs")))
            Finally
                Programm.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub IniWertWirdErsetztUndFehlenderSchluesselGibtVorgabe()
        Dim Datei = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "\Eintrag.ini"
        Directory.CreateDirectory(Path.GetDirectoryName(Datei.Replace("\", "/")))
        INIsave.WritePrivateProfileString("Pfad", "Wert", "alt", Datei)
        INIsave.WritePrivateProfileString("Name", "Wert", "Tool", Datei)
        INIsave.WritePrivateProfileString("Pfad", "Wert", "neu", Datei)
        Dim Wert As New StringBuilder(1024)
        INIRead.Lesen("Pfad", "Wert", "", Wert, Wert.Capacity, Datei)
        Assert.Equal("neu", Wert.ToString())
        INIRead.Lesen("Name", "Wert", "", Wert, Wert.Capacity, Datei)
        Assert.Equal("Tool", Wert.ToString())
        INIRead.Lesen("Name", "Fehlt", "vorgabe", Wert, Wert.Capacity, Datei)
        Assert.Equal("vorgabe", Wert.ToString())
    End Sub
End Class

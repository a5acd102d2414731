''' <summary>
''' Tests the Programme window (caption Standartprogramme), which registers helper programs as
''' Progs\&lt;name&gt;.ini files with the sections Pfad and Name. Wähle types a file name into the
''' open-file dialog and presses Open. The tests read the ini back with Lies and look at Label2 and
''' the per-entry controls Eintrag0 and Bild0 on Panel1.
''' </summary>
Public Class ProgrammeTests
    Private Const Dialog = "Wähle ein Programm auf deinem PC"

    ''' <summary>Picks a file in the file dialog as a user types its name and opens it.</summary>
    Private Shared Sub Wähle(f As Form, Datei As String)
        ' Every editable combo box is collected depth first, and the first one found in control
        ' order is taken as the file-name box.
        Dim Felder As New List(Of Control)
        Dim Suche As Action(Of Control) = Sub(c)
                                              Felder.AddRange(c.Controls.OfType(Of ComboBox).Where(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown))
                                              For Each k As Control In c.Controls : Suche(k) : Next
                                          End Sub
        Suche(f)
        ' The file is created first, so the dialog's Open accepts a path that exists.
        File.WriteAllText(Datei, "")
        Felder(0).Text = Datei
        Klicke(f, "Open")
    End Sub

    <Fact>
    Public Sub ProgrammHinzufuegenAuflistenUndLoeschen()
        Ui.Run(Sub()
                   Dim Datei = HS.Root & "/Progs/editor.ini"
                   Dim Liste = ""
                   ' The Programme window stays open after adding, so after the Erfolg box the
                   ' next answer for its caption matches it again.
                   Antworte("Standartprogramme", Sub(f) Klicke(f, "Hinzufügen"))
                   Antworte(Dialog, Sub(f) Wähle(f, HS.Root & "/editor.exe"))
                   Antworte("Erfolg", "OK")
                   Antworte("Standartprogramme", Sub(f)
                                                    Dim Fenster = DirectCast(f, Programme)
                                                    ' Label2 shows the count ("1 Einträge") and Eintrag0
                                                    ' the name taken from the file name.
                                                    Liste = Fenster.Label2.Text & ": " & Fenster.Panel1.Controls.Find("Eintrag0", False)(0).Text
                                                    Assert.Equal(HS.Root & "/editor.exe", Lies(Datei, "Pfad"))
                                                    Assert.Equal("editor", Lies(Datei, "Name"))
                                                    ' OnClick is protected, so the icon Bild0 is clicked
                                                    ' by reflection. This is expected to ask Löschen,
                                                    ' and Yes removes the ini.
                                                    GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fenster.Panel1.Controls.Find("Bild0", False)(0), {EventArgs.Empty})
                                                End Sub)
                   Antworte("Löschen", "Yes")
                   Antworte("Erfolg", "OK")
                   Antworte("Standartprogramme", Sub(f)
                                                    Liste &= " / " & DirectCast(f, Programme).Label2.Text
                                                    f.Close()
                                                End Sub)
                   Startseite().Button4.PerformClick()
                   ' Before the delete the list shows one entry; afterwards Label2 reads "Keine
                   ' Einträge".
                   Assert.Equal("1 Einträge: editor / Keine Einträge", Liste)
                   Assert.False(File.Exists(Datei))
               End Sub)
    End Sub

    <Fact>
    Public Sub ProgrammGleichenNamensWirdAbgelehnt()
        Ui.Run(Sub()
                   Dim Datei = HS.Root & "\Progs\editor.ini"
                   ' An editor.ini already exists with another path.
                   INIsave.WritePrivateProfileString("Pfad", "Wert", "/opt/editor.exe", Datei)
                   Antworte("Standartprogramme", Sub(f) Klicke(f, "Hinzufügen"))
                   ' A different file with the same base name, editor, is rejected, so the name
                   ' decides duplicates and the stored Pfad stays /opt/editor.exe.
                   Antworte(Dialog, Sub(f) Wähle(f, HS.Root & "/Dir/editor.exe"))
                   Antworte("Bereits Vorhanden", "OK")
                   Antworte("Standartprogramme", Sub(f) f.Close())
                   Startseite().Button4.PerformClick()
                   Assert.Equal("/opt/editor.exe", Lies(Datei, "Pfad"))
                   Assert.Equal({"Bereits Vorhanden: Dieses Programm wurde bereits hinzugefügt!"}, Meldungen)
               End Sub)
    End Sub
End Class

''' <summary>
''' Drives the entry dialog through the home window inside Ui.Run. Each test first queues answers
''' with Antworte, in the order in which the windows will appear, and then clicks a button of HS.
''' After the modal chain returns, the test checks the .ini files under HS.Root and the message
''' boxes collected in Meldungen. Values are read back section by section with Lies, which always
''' asks for the key "Wert".
''' </summary>
Public Class EintragTests
    ''' <summary>
    ''' The caption the entry dialog carries, used to match it in the answer queue.
    ''' </summary>
    Private Const Eintragsfenster = "Beim Computerstart öffnen"

    <Fact>
    Public Sub EintragMitHilfsprogrammSpeichernUndLeereFelderAblehnen()
        Ui.Run(Sub()
                   ' Sets up topic Spiele and registers the helper program Tool by writing its
                   ' path into Progs\Tool.ini. The dialog is expected to list it in StartProgramm
                   ' under that file name.
                   Directory.CreateDirectory(HS.Root & "/Dir/Spiele")
                   INIsave.WritePrivateProfileString("Pfad", "Wert", "/usr/games/tool", HS.Root & "\Progs\Tool.ini")
                   Dim Fenster = Startseite()
                   ÖffneThema(Fenster, "Spiele")
                   Assert.Equal("/Spiele", Fenster.Pfadanzeige.Text)
                   ' Saving with all fields empty must bring up a Fehler box. After its OK the
                   ' same dialog is still open, so a second answer for that caption follows.
                   Antworte(Eintragsfenster, Sub(f) Klicke(f, "Speichern"))
                   Antworte("Fehler", "OK")
                   Antworte(Eintragsfenster, Sub(f)
                                                 With DirectCast(f, EintragHinzufügen)
                                                     ' The topic opened in HS is expected to be filled in
                                                     ' as Überpunkt.
                                                     Assert.Equal("Spiele", .Überpunkt.Text)
                                                     Assert.Contains("Tool", .StartProgramm.Items.Cast(Of String))
                                                     .StartProgramm.Text = "Tool"
                                                     .Titel.Text = "Doom"
                                                     .Desc.Text = "Ein Spiel"
                                                     .Pfad.Text = "/games/doom"
                                                     ' Of the check boxes only Minimizefile is set, and
                                                     ' of the three flags only Startinfo is expected to
                                                     ' read True.
                                                     .RadioButton3.Checked = True
                                                     .Minimizefile.Checked = True
                                                 End With
                                                 Klicke(f, "Speichern")
                                             End Sub)
                   Antworte("erfolgreich", "OK")
                   ' PerformClick blocks in ShowDialog while the timer answers the queue, so the
                   ' asserts after it see the final state.
                   Fenster.Button2.PerformClick()
                   Dim Datei = HS.Root & "/Dir/Spiele/Doom.ini"
                   ' SProg is expected to hold the path read from Tool.ini, not the name Tool.
                   Assert.Equal({"Ein Spiel", "programm", "True", "False", "False", "/games/doom", "/usr/games/tool"},
                                {"Desc", "Filart", "Startinfo", "Autostart", "Privat", "Path", "SProg"}.Select(Function(a) Lies(Datei, a)))
                   ' After the save HS is expected back on tab 0, even though a topic was open.
                   Assert.Equal(0, Fenster.TabControl1.SelectedIndex)
                   ' Each answered box appears as "caption: text", in the order it was shown.
                   Assert.Equal({"Fehler: Bitte fülle alle Felder aus!", "erfolgreich: Eintrag erfolgreich gespeichert!"}, Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub FehlendesThemaAnlegenDannDoppeltenTitelAblehnen()
        Ui.Run(Sub()
                   Dim Fenster = Startseite()
                   Dim Titel = "Seite"
                   ' The lambda reads Titel when it runs, so changing Titel later changes what the
                   ' second fill types.
                   Dim Ausfüllen = Sub(f As Form)
                                       With DirectCast(f, EintragHinzufügen)
                                           ' Topic Neu does not exist yet, so saving is expected
                                           ' to ask through a Verzeichnisfehler box.
                                           .Überpunkt.Text = "Neu"
                                           .Titel.Text = Titel
                                           .Pfad.Text = "www.example.org"
                                           .RadioButton1.Checked = True
                                       End With
                                       Klicke(f, "Speichern")
                                   End Sub
                   Antworte(Eintragsfenster, Ausfüllen)
                   Antworte("Verzeichnisfehler", "Yes")
                   ' After Yes the topic dialog opens. Speichern is clicked without typing a name,
                   ' so the name is expected to be filled in already.
                   Antworte("Oberpunkthinzufügen", Sub(f) Klicke(f, "Speichern"))
                   Antworte("Erfolg", "OK")
                   Antworte("erfolgreich", "OK")
                   Fenster.Button2.PerformClick()
                   Assert.Equal("weblink", Lies(HS.Root & "/Dir/Neu/Seite.ini", "Filart"))
                   ' Differs from the saved entry only in case. It must be rejected, and the
                   ' folder must keep only Seite.ini.
                   Titel = "seite" ' nur anders geschrieben
                   Antworte(Eintragsfenster, Ausfüllen)
                   Antworte("Fehler", "OK")
                   ' After the rejection the entry dialog stays open and is closed here, which
                   ' ends the modal call.
                   Antworte(Eintragsfenster, Sub(f) f.Close())
                   Fenster.Button2.PerformClick()
                   Assert.Equal({"Seite.ini"}, New DirectoryInfo(HS.Root & "/Dir/Neu").GetFiles().Select(Function(d) d.Name))
                   Assert.Equal({"Verzeichnisfehler: Dieser Überpunkt existiert noch nicht! Willst du ihn jetzt erstellen?",
                                 "Erfolg: Oberteama wurde erstellt!", "erfolgreich: Eintrag erfolgreich gespeichert!",
                                 "Fehler: Dieser Eintrag gibt es bereits!"}, Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub EintragBearbeitenSchreibtDateiNeu()
        Ui.Run(Sub()
                   ' Written with backslashes and created with slashes, and Lies later reads the
                   ' same string, so both forms must reach one file.
                   Dim Datei = HS.Root & "\Dir\Spiele\Doom.ini"
                   Directory.CreateDirectory(HS.Root & "/Dir/Spiele")
                   ' The old file holds a section Alt. Its absence afterwards shows that editing
                   ' rewrites the file instead of adding to it.
                   INIsave.WritePrivateProfileString("Alt", "Wert", "x", Datei)
                   Dim Fenster = Startseite()
                   ÖffneThema(Fenster, "Spiele")
                   Antworte(Eintragsfenster, Sub(f)
                                                 With DirectCast(f, EintragHinzufügen)
                                                     ' Button3 is expected to fill in Titel from the
                                                     ' selected entry.
                                                     Assert.Equal("Doom", .Titel.Text)
                                                     .Pfad.Text = "www.doom.example"
                                                     .RadioButton1.Checked = True
                                                 End With
                                                 Klicke(f, "Speichern")
                                             End Sub)
                   Antworte("erfolgreich", "OK")
                   Fenster.ListView2.Items(0).Selected = True
                   Fenster.Button3.PerformClick()
                   Assert.Equal("", Lies(Datei, "Alt"))
                   Assert.Equal("weblink", Lies(Datei, "Filart"))
                   ' The edit path is expected to report "bearbeitet" instead of "gespeichert".
                   Assert.Equal({"erfolgreich: Eintrag erfolgreich bearbeitet!"}, Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub PfadwahlOhneArtMeldetUndWeblinkGibtWww()
        Ui.Run(Sub()
                   ' Pressing "..." before any kind is chosen must show a Fehler box and leave the
                   ' dialog open.
                   Antworte(Eintragsfenster, Sub(f) Klicke(f, "..."))
                   Antworte("Fehler", "OK")
                   Antworte(Eintragsfenster, Sub(f)
                                                 DirectCast(f, EintragHinzufügen).RadioButton1.Checked = True
                                                 Klicke(f, "...")
                                             End Sub)
                   Antworte("Weblink", "OK")
                   Dim Pfad = ""
                   Antworte(Eintragsfenster, Sub(f)
                                                 ' Pfad is captured before closing, because the
                                                 ' disposed dialog cannot be read after Button2
                                                 ' returns.
                                                 Pfad = DirectCast(f, EintragHinzufügen).Pfad.Text
                                                 f.Close()
                                             End Sub)
                   Startseite().Button2.PerformClick()
                   Assert.Equal("www.", Pfad)
                   Assert.Equal({"Fehler: Wähle erst eine Option darunter!"}, Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub AbgelegteDateiFuelltPfadUndTitel()
        Ui.Run(Sub()
                   ' The dialog is created without being shown. OnDragDrop is protected, so it is
                   ' invoked by reflection to simulate dropping two files.
                   Using Fenster As New EintragHinzufügen
                       Dim Daten As New DataObject(DataFormats.FileDrop, {"/opt/tools/app.exe", "/opt/b.exe"})
                       GetType(Form).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fenster, {New DragEventArgs(Daten, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)})
                       ' Only the first dropped file is taken, and its name without extension
                       ' becomes Titel ("app").
                       Assert.Equal("/opt/tools/app.exe", Fenster.Pfad.Text)
                       Assert.Equal("app", Fenster.Titel.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FehlerWirdMitEinzelheitenGemeldet()
        Ui.Run(Sub()
                   ' Ui.Run created Progs empty, so a non-recursive delete removes it. Opening the
                   ' entry dialog is then expected to fail, and the error box to carry the
                   ' description and the exception type.
                   Directory.Delete(HS.Root & "/Progs")
                   Antworte("Fehler", "OK")
                   ' The dialog still opens after the error and is closed here.
                   Antworte(Eintragsfenster, Sub(f) f.Close())
                   Startseite().Button2.PerformClick()
                   Assert.Contains("Beschreibung: Could not find a part of the path", Meldungen(0))
                   Assert.Contains("DirectoryNotFoundException", Meldungen(0))
               End Sub)
    End Sub
End Class

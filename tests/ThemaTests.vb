''' <summary>
''' Tests Themaadd (caption Oberpunkthinzufügen) as opened from HS. Adding a topic is expected to
''' create Root/Dir/&lt;name&gt; and copy the chosen icon to Root/UsedIcons/&lt;name&gt;. The reload
''' after the dialog then shows the topic in ListView1 with its image. Editing through Button3 runs
''' while Modus reads "Edit" and is expected to keep the folder and the old icon.
''' </summary>
Public Class ThemaTests
    <Fact>
    Public Sub ThemaMitIconHinzufuegenUndLeerenOderDoppeltenNamenAblehnen()
        Ui.Run(Sub()
                   Dim Fenster = Startseite()
                   ' Bild writes a 4×4 PNG under Root and returns its path, which is typed into
                   ' the Icon field.
                   Dim Icon = Bild(Color.Red)
                   ' Saving without a name must show a Fehler box, and the dialog then stays open
                   ' for the next answer.
                   Antworte("Oberpunkthinzufügen", Sub(f) Klicke(f, "Speichern"))
                   Antworte("Fehler", "OK")
                   Antworte("Oberpunkthinzufügen", Sub(f)
                                                      DirectCast(f, Themaadd).Titel.Text = "Spiele"
                                                      DirectCast(f, Themaadd).Icon.Text = Icon
                                                      Klicke(f, "Speichern")
                                                  End Sub)
                   Antworte("Erfolg", "OK")
                   Fenster.Button1.PerformClick()
                   Assert.True(Directory.Exists(HS.Root & "/Dir/Spiele"))
                   ' The icon is stored byte for byte, without extension, under the topic's name.
                   Assert.Equal(File.ReadAllBytes(Icon), File.ReadAllBytes(HS.Root & "/UsedIcons/Spiele"))
                   Assert.Equal("Spiele", Fenster.ListView1.Items(0).Text)
                   ' The image key is the topic name, the key Laden uses for the item.
                   Assert.True(Fenster.ImageList1.Images.ContainsKey("Spiele"))

                   ' A second topic of the same name must be rejected, and the dialog is then
                   ' closed without saving.
                   Antworte("Oberpunkthinzufügen", Sub(f)
                                                      DirectCast(f, Themaadd).Titel.Text = "Spiele"
                                                      Klicke(f, "Speichern")
                                                  End Sub)
                   Antworte("Fehler", "OK")
                   Antworte("Oberpunkthinzufügen", Sub(f) f.Close())
                   Fenster.Button1.PerformClick()
                   Assert.Equal({"Fehler: Bitte gib einen Namen an!", "Erfolg: Oberteama wurde erstellt!",
                                 "Fehler: Dieses Oberteama exestiert bereits!"}, Meldungen)
               End Sub)
    End Sub

    <Fact>
    Public Sub ThemaBearbeitenBehaeltOrdnerUndIcon()
        Ui.Run(Sub()
                   Directory.CreateDirectory(HS.Root & "/Dir/Spiele")
                   Directory.CreateDirectory(HS.Root & "/UsedIcons")
                   ' A topic Spiele already exists with a blue icon, whose bytes are kept to
                   ' compare later.
                   File.Copy(Bild(Color.Blue), HS.Root & "/UsedIcons/Spiele")
                   Dim Alt = File.ReadAllBytes(HS.Root & "/UsedIcons/Spiele")
                   Dim Fenster = Startseite()
                   Dim Modus = ""
                   Antworte("Oberpunkthinzufügen", Sub(f)
                                                      ' Modus is read while the dialog is open, because
                                                      ' Button3 clears it once the dialog returns.
                                                      Modus = Fenster.Modus.Text
                                                      Assert.Equal("Spiele", DirectCast(f, Themaadd).Titel.Text)
                                                      ' A new green icon is chosen, but the stored icon is
                                                      ' expected to keep the old bytes.
                                                      DirectCast(f, Themaadd).Icon.Text = Bild(Color.Green)
                                                      Klicke(f, "Speichern")
                                                  End Sub)
                   Antworte("Erfolg", "OK")
                   ' Button3 needs a selected item; without one it only shows a warning box.
                   Fenster.ListView1.Items(0).Selected = True
                   Fenster.Button3.PerformClick()
                   Assert.Equal("Edit", Modus)
                   Assert.Equal("", Fenster.Modus.Text)
                   Assert.Equal(Alt, File.ReadAllBytes(HS.Root & "/UsedIcons/Spiele"))
                   Assert.Equal({"Erfolg: Oberteama wurde bearbeitet!"}, Meldungen)
               End Sub)
    End Sub
End Class

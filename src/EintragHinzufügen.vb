' Lets the user create or edit one entry, which is saved as an ini file in a topic folder under
' HS.Root\Dir. Loading fills the topic list from those folders and the start program list from the
' ini files in HS.Root\Progs. Button1 checks the required fields, offers to create a missing topic
' through Themaadd and then starts over, refuses a duplicate title unless in edit mode, and
' finally calls safeinsert. The path comes from getpath, which depends on the chosen kind, or from
' a dropped file. The text "Edit" in HS.Modus decides whether an existing file is replaced and
' which success message is shown.
Imports System.IO
Imports System.Text

Public Class EintragHinzufügen
    Private Sub EintragHinzufügen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        ' Each subfolder of Dir is one topic, so its folder name is offered as the topic.
        Dim di As New IO.DirectoryInfo(HS.Root & "\Dir\")
        Dim diar1 As IO.DirectoryInfo() = di.GetDirectories()
        Dim dra As IO.DirectoryInfo
        For Each dra In diar1 'All Themen anzeigen
            Überpunkt.Items.Add(dra.Name)
        Next
        ' The extension test is case-sensitive, so a file ending in ".INI" is not listed.
        For Each Datei As String In Directory.GetFiles(HS.Root & "\Progs\")
            If Path.GetExtension(Datei) = ".ini" Then
                StartProgramm.Items.Add(Path.GetFileNameWithoutExtension(Datei))
            End If
        Next
        ' The topic is preset only on tab 1 and only when the path display starts with a slash,
        ' e.g. "/Spiele" gives "Spiele".
        If HS.TabControl1.SelectedIndex = 1 And HS.Pfadanzeige.Text Like "/*" Then Überpunkt.Text = HS.Pfadanzeige.Text.Remove(0, 1) 'Pfadanzeige gibt die iteration an
        Me.Activate()
        Exit Sub
ErrorHandler:
        ' Any error during loading is passed with all details of Err to HS.showerror, the same as
        ' in the other handlers below.
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
    End Sub
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error GoTo ErrorHandler
TryAgain:
        If PflichtfelderAusgefüllt() = False Then
            MsgBox("Bitte fülle alle Felder aus!", vbExclamation, "Fehler")
            Exit Sub
        End If
        If My.Computer.FileSystem.DirectoryExists(HS.Root & "\Dir\" & Überpunkt.Text) = False Then 'wenn das Überthema nicht eistiert muss es erstellt werden.
            If MsgBox("Dieser Überpunkt existiert noch nicht! Willst du ihn jetzt erstellen?", vbYesNo + vbQuestion, "Verzeichnisfehler") = vbYes Then
                Themaadd.Titel.Text = Überpunkt.Text
                Themaadd.ShowDialog()
                ' Jumping back repeats the field check and the folder test, so if the topic is
                ' still missing after the dialog the question is asked again.
                GoTo TryAgain
            Else
                Exit Sub
            End If
        End If
        ' The duplicate check runs only when not editing. It compares file names with the title plus
        ' ".ini" regardless of letter case, as the file system does.
        If (HS.Modus.Text) <> "Edit" Then 'Wenn man was verändert soll es sich doch oder?
            Dim di As New IO.DirectoryInfo(HS.Root & "\Dir\" & Überpunkt.Text)
            Dim diar1 As IO.FileInfo() = di.GetFiles()
            Dim dra As IO.FileInfo

            For Each dra In diar1
                If String.Equals(dra.Name, Titel.Text & ".ini", StringComparison.OrdinalIgnoreCase) Then  ' Überprüfen ob es schon ein eintrag mit dem Titel gibt
                    MsgBox("Dieser Eintrag gibt es bereits!", vbExclamation, "Fehler")
                    Exit Sub
                End If
            Next
        End If
        safeinsert()
        Exit Sub
ErrorHandler:
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
    End Sub
    ''' <summary>
    ''' Returns False when no kind is chosen or when the title, topic or path is empty. The
    ''' description may stay empty.
    ''' </summary>
    Function PflichtfelderAusgefüllt() As Boolean ' Überprüfen ob alle pflichtfelder ausgefüllt sind
        If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False Then Return False
        If Titel.Text = "" Then Return False
        If Überpunkt.Text = "" Then Return False
        If Pfad.Text = "" Then Return False
        Return True
    End Function
    Sub safeinsert()
        On Error GoTo ErrorHandler
        ' For example, topic "Werkzeuge" and title "Editor" give HS.Root\Dir\Werkzeuge\Editor.ini.
        Dim Path As String = HS.Root & "\Dir\" & Überpunkt.Text & "\" & Titel.Text & ".ini"
        ' In edit mode an existing file at this path is deleted first, so the values below go into
        ' a new file.
        If HS.Modus.Text = "Edit" And My.Computer.FileSystem.FileExists(Path) = True Then ' Wenn es schon existiert
            My.Computer.FileSystem.DeleteFile(Path) 'Alten löschen
        End If
        Dim Extprogpath As String 'Programm Bestimmung
        ' Only a chosen start program gives an ini path in Progs, e.g. "Player" gives
        ' HS.Root\Progs\Player.ini.
        If Not StartProgramm.Text = "" Then Extprogpath = HS.Root & "\Progs\" & StartProgramm.Text & ".ini"
        Dim kategorie As String
        ' The radio buttons map to the same kinds as in getpath: 1 weblink, 2 ordner, 3 programm.
        If RadioButton1.Checked = True Then 'Die auswahl in eine .ini Datei schreiben
            kategorie = "weblink"
        ElseIf RadioButton2.Checked = True Then
            kategorie = "ordner"
        ElseIf RadioButton3.Checked = True Then
            kategorie = "programm"
        End If
        ' Each setting goes into its own section under the key "Wert".
        INIsave.WritePrivateProfileString("Desc", "Wert", Desc.Text, Path) 'Beziehung[Beschreibung]Wert => Path
        INIsave.WritePrivateProfileString("Filart", "Wert", kategorie, Path)
        ' The check boxes are written as their Boolean text, "True" or "False".
        INIsave.WritePrivateProfileString("Startinfo", "Wert", Minimizefile.Checked, Path)
        INIsave.WritePrivateProfileString("Autostart", "Wert", Autostart.Checked, Path)
        INIsave.WritePrivateProfileString("Privat", "Wert", Privateinsert.Checked, Path)
        INIsave.WritePrivateProfileString("Path", "Wert", Pfad.Text, Path)
        ' SProg stores the path read from the chosen program's ini file, not the program's name.
        INIsave.WritePrivateProfileString("SProg", "Wert", Getprogstartpfad(Extprogpath), Path)
        ' The success message is shown only if the file exists after writing.
        If My.Computer.FileSystem.FileExists(Path) = True Then
            If (HS.Modus.Text) = "Edit" Then
                Sprache.lesen("Eintrag erfolgreich bearbeitet")
                MsgBox("Eintrag erfolgreich bearbeitet!", vbInformation, "erfolgreich")
            Else
                Sprache.lesen("Eintrag erfolgreich gespeichert")
                MsgBox("Eintrag erfolgreich gespeichert!", vbInformation, "erfolgreich")
            End If
        End If
        ' The form closes and the main view is set back to tab 0 in either case.
        Me.Close()
        HS.TabControl1.SelectedIndex = 0
        Exit Sub
ErrorHandler:
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
    End Sub
    Function Getprogstartpfad(ByVal Path As String) As String ' Inhalt einer ini Datei lesen
        Dim Pfad As StringBuilder = New StringBuilder(1024)
        ' The value is read from key "Wert" in section "Pfad", defaults to empty and is limited to
        ' the 1024-character buffer.
        INIRead.Lesen("Pfad", "Wert", "", Pfad, Pfad.Capacity, Path)
        Return Pfad.ToString
    End Function
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty result, from a cancelled dialog or no chosen kind, clears the path field.
        Pfad.Text = getpath()
    End Sub
    Function getpath() As String
        On Error GoTo ErrorHandler
        If RadioButton3.Checked = True Then
            Dim fdlg As New OpenFileDialog() 'Programm eingeben
            ' The filter "*" lets any file be picked, not only programs.
            fdlg.Filter = "Alle Files|*"
            fdlg.Title = "Wähle ein Programm oder Datei"
            If fdlg.ShowDialog = DialogResult.OK Then
                Return fdlg.FileName
            End If
        ElseIf RadioButton2.Checked = True Then
            FolderBrowserDialog1.Description = "Wähle einen Ordner "
            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Return FolderBrowserDialog1.SelectedPath
            End If
        ElseIf RadioButton1.Checked = True Then
            Dim Vorgabe As String = "www."
            Dim ergebnis = InputBox("Gib eine Webadresse an", "Weblink", Vorgabe)
            If ergebnis = "" Then ergebnis = Vorgabe
            Return ergebnis
        Else
            MsgBox("Wähle erst eine Option darunter!", vbExclamation, "Fehler")
        End If
        Return ""
ErrorHandler:
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
    End Function

    Private Sub EintragHinzufügen_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Move effect. Other data is not accepted.
        If e.Data.GetDataPresent("FileDrop", True) Then e.Effect = DragDropEffects.Move
    End Sub

    Private Sub EintragHinzufügen_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        If e.Data.GetDataPresent("FileDrop", True) Then
            ' Only the first dropped path is used, and its name without extension becomes the
            ' title, e.g. C:\Tools\notepad.exe gives "notepad".
            Dim FPaths As String() = e.Data.GetData("FileDrop")
            Pfad.Text = FPaths(0)
            Titel.Text = Path.GetFileNameWithoutExtension(FPaths(0))
            Refresh()
        End If
    End Sub
End Class

Public Class Themaadd
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error GoTo ErrorHandler

        Dim filedialog As New OpenFileDialog
        filedialog.Filter = "Bilder|*.png;*.jpeg;*.jpg" ' Filter für nur bilder
        filedialog.Title = "Wähle ein Icon für dein Thema" ' Titel

        filedialog.InitialDirectory = HS.Root & "\Icons" '  Arbeitsverzeichnis

        If filedialog.ShowDialog = Windows.Forms.DialogResult.OK Then ' Wenn Sich auf öffnen geklickt wird
            Icon.Text = filedialog.FileName ' Schreib den Pfad in die Textbox
        End If
        Exit Sub
ErrorHandler:
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile) ' Fehlerhanling
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error GoTo ErrorHandler

        ' Only a fully empty name is rejected; a name of spaces passes.
        If Titel.Text = "" Then
            MsgBox("Bitte gib einen Namen an!", vbExclamation, "Fehler") 'Titel ist leer
            Exit Sub
        End If

        ' In Edit mode the folder is expected to exist, so only a new topic with an existing name
        ' is rejected.
        If My.Computer.FileSystem.DirectoryExists(HS.Root & "\Dir\" & Titel.Text) = True And HS.Modus.Text <> "Edit" Then
            MsgBox("Dieses Oberteama exestiert bereits!", vbExclamation, "Fehler") 'Oberteama exestiert Schon. Wird jedoch gecheckt ob es nur bearbeitet wird. Das heißt das es schon vorhanden ist
            Exit Sub
        End If

        ' Editing never creates or renames a folder.
        If HS.Modus.Text <> "Edit" Then
            MkDir(HS.Root & "\Dir\" & Titel.Text) ' erstellt den Ordner
        End If

        If My.Computer.FileSystem.DirectoryExists(HS.Root & "\UsedIcons\") = False Then
            MkDir(HS.Root & "\UsedIcons\") ' Benoetigter Ordner wird erzeugt
        End If

        ' Copies only when a path was given and no icon is stored under this name yet, so editing
        ' keeps the earlier icon. The copy is named after the topic, without a file extension.
        If My.Computer.FileSystem.FileExists(HS.Root & "\UsedIcons\" & Titel.Text) = False And Icon.Text <> "" Then
            My.Computer.FileSystem.CopyFile(Icon.Text, HS.Root & "\UsedIcons\" & Titel.Text, True) ' Wichtig fuer die spaetere Homescreen darstellung
        End If

        If HS.Modus.Text = "Edit" Then
            MsgBox("Oberteama wurde bearbeitet!", vbInformation, "Erfolg")
        Else
            MsgBox("Oberteama wurde erstellt!", vbInformation, "Erfolg") ' Ob das Thema neu erstellt oder nur bearbeitet wurde
        End If
        Me.Close()
        ' Keeps the success path out of the error handler.
        Exit Sub
ErrorHandler:
        HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile) 'Fehlerbehanlund
    End Sub
End Class

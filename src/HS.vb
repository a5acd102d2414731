Imports System.IO

''' <summary>
''' Main window of the program: tab 0 lists the topic folders under Root\Dir with their icons from
''' Root\UsedIcons, and tab 1 lists the .ini entries of the topic that was last activated. Every
''' button goes through Öffnen, which shows a dialog modally, disposes it and then calls Laden, so
''' the lists show whatever the dialog wrote to disk. Thema is the state shared between
''' ListView1_ItemActivate and the tab-1 branch of Laden. The Modus label holds "Edit" only while
''' Button3's dialog is open. Failures in Laden are shown through showerror.
''' </summary>
Public Class HS
    ' The program's root folder: C:\ManagerPanel on Windows, ManagerPanel in the home folder
    ' elsewhere, where a drive letter never resolves.
    Public Shared Root As String = If(Environment.OSVersion.Platform = PlatformID.Win32NT, "C:\ManagerPanel",
        Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "ManagerPanel"))
    ''' <summary>
    ''' Thema starts empty, so if tab 1 is shown before any topic is activated, Laden lists the .ini
    ''' files lying directly in Root\Dir\.
    ''' </summary>
    Private Thema As String = ""

    Private Sub HS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Laden()
    End Sub
    Private Sub HS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' StartTests relies on this: closing this window through the window manager must end the
        ' whole process.
        Application.Exit() ' Der Updater ist nur versteckt
    End Sub
    ''' <summary>
    ''' Shows the topics on tab 0, or the entries of the open topic on tab 1.
    ''' </summary>
    Public Sub Laden()
        ' Any failure in either branch, such as a missing Dir folder, jumps to ErrorHandler, and
        ' the list may then stay half filled.
        On Error GoTo ErrorHandler
        If TabControl1.SelectedIndex = 0 Then
            ListView1.Items.Clear()
            ' Images are cleared together with the items, so icons of removed topics do not stay
            ' under their old keys.
            ImageList1.Images.Clear()
            For Each dra As DirectoryInfo In New DirectoryInfo(Root & "\Dir\").GetDirectories() 'Alle Themen anzeigen
                Dim Bild As String = Root & "\UsedIcons\" & dra.Name
                ' Reading the bytes into a MemoryStream leaves no handle open on the icon file. A
                ' topic without an icon file still gets an item, whose image key then finds no
                ' image.
                If File.Exists(Bild) Then ImageList1.Images.Add(dra.Name, Image.FromStream(New MemoryStream(File.ReadAllBytes(Bild))))
                ' The item's key is the folder name, the same key the icon was added under just
                ' before.
                ListView1.Items.Add(dra.Name, dra.Name)
            Next
            Pfadanzeige.Text = "/"
        Else
            ListView2.Items.Clear()
            ' Entry names are the file names without .ini, and Button3 later hands such a name to
            ' the edit dialog as its Titel.
            For Each dra As FileInfo In New DirectoryInfo(Root & "\Dir\" & Thema).GetFiles("*.ini")
                ListView2.Items.Add(Path.GetFileNameWithoutExtension(dra.Name))
            Next
            Pfadanzeige.Text = "/" & Thema
        End If
        Exit Sub
ErrorHandler:
        showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Laden()
    End Sub
    Private Sub ListView1_ItemActivate(sender As Object, e As EventArgs) Handles ListView1.ItemActivate
        ' Thema must be set before the tab changes, because setting SelectedIndex raises
        ' SelectedIndexChanged, which calls Laden for tab 1.
        Thema = ListView1.SelectedItems(0).Text ' Thema öffnen
        TabControl1.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Opens a window modally and then lists what it changed.
    ''' </summary>
    Private Sub Öffnen(Fenster As Form)
        Fenster.ShowDialog()
        ' A form shown with ShowDialog is only hidden on close, so it is disposed here.
        Fenster.Dispose()
        ' The lists are reloaded after every dialog, whether it saved anything or was just closed.
        Laden()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Öffnen(New Themaadd)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Öffnen(New EintragHinzufügen)
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The current tab decides both which list's selection is edited and which dialog opens.
        Dim Liste As ListView = If(TabControl1.SelectedIndex = 0, ListView1, ListView2)
        If Liste.SelectedItems.Count = 0 Then
            MsgBox("Wähle erst etwas zum Bearbeiten aus!", vbExclamation, "Fehler")
            Exit Sub
        End If
        Modus.Text = "Edit" ' Die Fenster prüfen den Modus
        If TabControl1.SelectedIndex = 0 Then
            Dim Fenster As New Themaadd
            Fenster.Titel.Text = Liste.SelectedItems(0).Text
            Öffnen(Fenster)
        Else
            Dim Fenster As New EintragHinzufügen
            Fenster.Titel.Text = Liste.SelectedItems(0).Text
            Öffnen(Fenster)
        End If
        ' The label is cleared only after the modal dialog has returned, so a later add opens with
        ' an empty Modus.
        Modus.Text = ""
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Öffnen(New Programme)
    End Sub
    ''' <summary>
    ''' Joins all the Err fields into one critical box captioned Fehler, with the full exception
    ''' text at the end.
    ''' </summary>
    Public Sub showerror(Beschreibung As String, Zeile As Integer, DllFehler As Integer, Nummer As Integer, Quelle As String, Ausnahme As String, Hilfedatei As String)
        MsgBox("Beschreibung: " & Beschreibung & vbNewLine & "Nummer: " & Nummer & vbNewLine & "Zeile: " & Zeile & vbNewLine &
               "DLL-Fehler: " & DllFehler & vbNewLine & "Quelle: " & Quelle & vbNewLine & "Hilfedatei: " & Hilfedatei &
               vbNewLine & vbNewLine & Ausnahme, vbCritical, "Fehler")
    End Sub
End Class

Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the tests on one thread with a message loop, as the program runs: its default forms (HS)
''' belong to the thread that made them. Modal windows are answered by a timer on that thread.
''' </summary>
Friend Module Ui
    Private Anker As Control
    Private Fehler As Exception
    Private Hängt As Boolean
    Private ReadOnly Antworten As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    ''' <summary>Caption and text of each message box answered, in order.</summary>
    Public ReadOnly Meldungen As New List(Of String)

    Private Sub Starten()
        Dim Bereit As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Anker = New Control()
                                Anker.CreateControl()
                                Dim Uhr As New Windows.Forms.Timer With {.Interval = 50}
                                AddHandler Uhr.Tick, AddressOf Antworten_Tick
                                Uhr.Start()
                                Bereit.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Bereit.WaitOne()
    End Sub

    ''' <summary>Runs a test's steps on the UI thread; a fresh root folder is set first.</summary>
    Sub Run(Schritte As Action)
        Assert.False(Hängt, "Ein früherer Test ließ ein Fenster offen")
        Fehler = Nothing
        If Anker Is Nothing Then Starten()
        Meldungen.Clear()
        Antworten.Clear()
        HS.Root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(HS.Root, "Dir"))
        Directory.CreateDirectory(Path.Combine(HS.Root, "Progs"))
        Dim Lauf = Anker.BeginInvoke(Sub() Versuche(Schritte))
        If Not Lauf.AsyncWaitHandle.WaitOne(30000) Then Hängt = True
        Assert.False(Hängt, "Zeitlimit: ein Fenster blieb offen")
        If Fehler IsNot Nothing Then Throw New Exception(Fehler.Message, Fehler)
        Assert.Empty(Antworten)
    End Sub

    Private Sub Versuche(Schritte As Action)
        Try
            Schritte()
        Catch ex As Exception
            If Fehler Is Nothing Then Fehler = ex
        End Try
    End Sub

    ''' <summary>When a window with this caption opens, Handlung answers it.</summary>
    Sub Antworte(Titel As String, Handlung As Action(Of Form))
        Antworten.Enqueue(New KeyValuePair(Of String, Action(Of Form))(Titel, Handlung))
    End Sub

    ''' <summary>Answers the next message box with this caption by its button.</summary>
    Sub Antworte(Titel As String, Knopf As String)
        Antworte(Titel, Sub(f) Klicke(f, Knopf))
    End Sub

    Private Sub Antworten_Tick(sender As Object, e As EventArgs)
        If Antworten.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso f.Text = Antworten.Peek().Key Then
                Dim Feld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If Feld IsNot Nothing Then Meldungen.Add(f.Text & ": " & Feld.GetValue(f))
                Dim Handlung = Antworten.Dequeue().Value
                Dim Fenster = f
                Anker.BeginInvoke(Sub() Versuche(Sub() Handlung(Fenster))) ' ein Timer läuft nicht ineinander
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>Clicks the button with this text anywhere on the form.</summary>
    Function Klicke(f As Control, Knopf As String) As Boolean
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text = Knopf Then
                DirectCast(c, Button).PerformClick()
                Return True
            End If
            If Klicke(c, Knopf) Then Return True
        Next
        Return False
    End Function
End Module

''' <summary>The home screen as the program shows it, and what the tests read back.</summary>
Friend Module Heim
    ''' <summary>Shows the program's own HS on tab 0 with the topics of the current root.</summary>
    Function Startseite() As HS
        Dim Fenster = Global.ManagerPanel.My.MyProject.Forms.HS
        Fenster.Show()
        Fenster.TabControl1.SelectedIndex = 0
        Fenster.Laden()
        Return Fenster
    End Function

    ''' <summary>Opens a topic as a double click does.</summary>
    Sub ÖffneThema(Fenster As HS, Thema As String)
        Fenster.ListView1.FindItemWithText(Thema).Selected = True
        GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Fenster.ListView1, {EventArgs.Empty})
    End Sub

    Function Lies(Datei As String, Abschnitt As String) As String
        Dim Wert As New Text.StringBuilder(1024)
        INIRead.Lesen(Abschnitt, "Wert", "", Wert, Wert.Capacity, Datei)
        Return Wert.ToString()
    End Function

    ''' <summary>A small PNG file to pick as an icon.</summary>
    Function Bild(Farbe As Color) As String
        Dim Datei = Path.Combine(HS.Root, Path.GetRandomFileName() & ".png")
        Using b As New Bitmap(4, 4)
            b.SetPixel(0, 0, Farbe)
            b.Save(Datei, Imaging.ImageFormat.Png)
        End Using
        Return Datei
    End Function
End Module

Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the tests on one thread with a message loop, as the program runs: its default forms (HS)
''' belong to the thread that made them. Modal windows are answered by a timer on that thread.
''' </summary>
Friend Module Ui
    Private Anker As Control
    Private ReadOnly Antworten As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    ''' <summary>Caption and text of each message box answered, in order.</summary>
    Public ReadOnly Meldungen As New List(Of String)

    Sub New()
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
        Dim Fehler As Exception = Nothing
        Meldungen.Clear()
        Antworten.Clear()
        HS.Root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(HS.Root, "Dir"))
        Directory.CreateDirectory(Path.Combine(HS.Root, "Progs"))
        Dim Lauf = Anker.BeginInvoke(Sub()
                                         Try
                                             Schritte()
                                         Catch ex As Exception
                                             Fehler = ex
                                         End Try
                                     End Sub)
        Assert.True(Lauf.AsyncWaitHandle.WaitOne(60000), "Zeitlimit: ein Fenster blieb offen")
        If Fehler IsNot Nothing Then Throw New Exception(Fehler.Message, Fehler)
        Assert.Empty(Antworten)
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
                Antworten.Dequeue().Value.Invoke(f)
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

Option Explicit On
Imports System.Net

Public Class Updater
    ''' <summary>
    ''' One WebClient serves both the version lookup and the executable download. WithEvents lets
    ''' its progress events drive the progress bar, and callers poll its IsBusy to wait for a
    ''' transfer to end.
    ''' </summary>
    Private WithEvents wc As New WebClient

    ''' <summary>
    ''' Builds the desktop link through the late-bound WScript.Shell COM object. The link starts the
    ''' executable in HS.Root with -Update, and any exception is swallowed.
    ''' </summary>
    Public Sub Desktopshortcut()
        Dim Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Try
            If My.Computer.FileSystem.FileExists(Desktop & "/ManagerPanel.lnk") Then
                My.Computer.FileSystem.DeleteFile(Desktop & "/ManagerPanel.lnk")
            End If
            Dim objWshShell = CreateObject("WScript.Shell")
            Dim sh As Object
            sh = objWshShell.CreateShortcut(Desktop & "/ManagerPanel.lnk")
            sh.TargetPath = (HS.Root & "\ManagerPanel.exe")
            sh.WindowStyle = 1
            sh.Arguments = "-Update"
            ' ",0" selects the first icon embedded in the executable.
            sh.IconLocation = HS.Root & "\ManagerPanel.exe,0"
            sh.WorkingDirectory = Desktop
            sh.Save()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Updater_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' CreateDirectory raises no error when the folder already exists, so this runs safely on
        ' every load.
        My.Computer.FileSystem.CreateDirectory(HS.Root & "\Dir") ' Die Ordner, die die Fenster auflisten
        My.Computer.FileSystem.CreateDirectory(HS.Root & "\Progs")
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
    ''' <summary>
    ''' Element 0 is the program path, so only later arguments are checked. For example,
    ''' {"C:\x\ManagerPanel.exe", "-SendsByProg"} returns True, and no extra arguments return False.
    ''' </summary>
    Public Function checksender() As Boolean
        Dim StrArray() As String
        StrArray = System.Environment.GetCommandLineArgs

        If StrArray.Count - 1 < 1 Then
        Else
            For i As Integer = 1 To StrArray.Count - 1
                If StrArray(i) = "-SendsByProg" Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns after a fixed three-second pause even if the transfer is still running. Callers wait
    ''' on wc.IsBusy for completion.
    ''' </summary>
    Public Sub downloadexe()
        Dim exeUrl As String = "https://downloads.example/PCManagerPanel/master/ManagerPanel.exe"
        Dim exePath As String = HS.Root & "\ManagerPanel.exe"
        wc.DownloadFileAsync(New Uri(exeUrl), exePath)
        Threading.Thread.Sleep(3000)
    End Sub
    ''' <summary>
    ''' The network counts as available only if the host answers within 100 ms. Any exception counts
    ''' as offline.
    ''' </summary>
    Public Function Checkinternet() As Boolean
        Try
            If My.Computer.Network.Ping("www.google.com", 100) = False Then
                Return False
            End If
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The started instance sees -SendsByProg in checksender and goes straight to HS. End then
    ''' stops this process, so nothing after a call to this method runs.
    ''' </summary>
    Public Sub Startprogramminfolder()
        Dim sp As New ProcessStartInfo(IO.Path.Combine(HS.Root, "ManagerPanel.exe")) ' ein Prozess bekommt den Pfad, wie er ist
        sp.WindowStyle = ProcessWindowStyle.Normal
        sp.Arguments = "-SendsByProg"
        Process.Start(sp)
        End
    End Sub
    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
    ''' <summary>
    ''' The download happens only when the server version is newer. Otherwise Startprogramminfolder
    ''' ends the process first.
    ''' </summary>
    Public Async Sub Update()
        Try
            Dim versionUrl As String = "https://downloads.example/PCManagerPanel/master/Version"
            Dim NeedNewVersion As Version = Versionsnummer(wc.DownloadString(New Uri(versionUrl)))
            Dim CurrentVersion As Version = Versionsnummer(Application.ProductVersion)
            If NeedNewVersion <= CurrentVersion Then
                Startprogramminfolder()
            End If
            Await Task.Run(AddressOf downloadexe)

            While wc.IsBusy
            End While
        Catch
            HS.showerror(Err.Description, Err.Erl, Err.LastDllError, Err.Number, Err.Source, Err.GetException.ToString, Err.HelpFile)
            Me.Hide() ' weiter wie ohne Internet
            HS.Show()
            Exit Sub
        End Try
        Startprogramminfolder()

    End Sub
    ''' <summary>Reads "2" as well as "1.0.0.0"; missing parts count as 0.</summary>
    Private Function Versionsnummer(Text As String) As Version
        Text = Text.Trim()
        Do While Text.Split("."c).Length < 4
            Text &= ".0"
        Loop
        Return New Version(Text)
    End Function
    Private Async Sub wc_DownloadProgressChanged(sender As Object, e As Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
        If InvokeRequired Then ' Der Download meldet sich auf einem anderen Thread; gezeichnet wird auf dem eigenen
            BeginInvoke(Sub() wc_DownloadProgressChanged(sender, e))
            Exit Sub
        End If
        ' ProgressPercentage runs from 0 to 100, which matches the progress bar's default range.
        ProgressBar1.Value = e.ProgressPercentage
        Me.Refresh()
        Await Task.Delay(10)
    End Sub
    ''' <summary>
    ''' Goes straight to HS when started with -SendsByProg, when running from HS.Root, or when
    ''' offline. Otherwise it makes sure the executable exists, refreshes the desktop link and runs
    ''' Update.
    ''' </summary>
    Private Async Sub Updater_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If checksender() = True Then
            Me.Hide()
            HS.Show()
        ElseIf Application.StartupPath = HS.Root Then
            Me.Hide()
            HS.Show()
        ElseIf Checkinternet() = False Then
            Me.Hide()
            HS.Show()
        Else
            If My.Computer.FileSystem.FileExists(HS.Root & "\ManagerPanel.exe") = False Then
                Await Task.Run(AddressOf downloadexe)

                While wc.IsBusy
                End While
            End If
            ' The link is recreated only when the program was not launched from the Desktop folder
            ' itself.
            If Application.StartupPath <> Environment.GetFolderPath(Environment.SpecialFolder.Desktop) Then
                Desktopshortcut()
            End If
            Update()
        End If
    End Sub
End Class

' Lists every .ini file in the Progs folder under HS.Root whose Pfad/Wert read comes back
' non-empty, and shows each one as a row in Panel1: a name label plus a clickable delete picture.
' The user can also add an .exe as a new entry. Loadprograms is the single refresh path: clearen
' removes the old rows, Getprogramms scans the folder, and Designeinträge builds the new rows.
' Deleting and adding both end by calling Loadprograms, so the list follows the folder. Rows are
' named Eintrag{i} and Bild{i}, and clearen depends on those names to find them.
Imports System.IO
Imports System.Text

Public Class Programme
#Region "Eigenschaften"
    ''' <summary>
    ''' Row layout offsets. Row i sits Addwert pixels below row i-1, so the label of row 2 is at y =
    ''' 13 + 2*25 = 63 and its picture at y = 12 + 2*25 = 62.
    ''' </summary>
    Private xText As Integer = 51
    Private yText As Integer = 13
    Private xBild As Integer = 30
    Private yBild As Integer = 12
    Const Addwert As Integer = 25
#End Region

#Region "Methoden"
    Private Sub Programme_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Loadprograms()
    End Sub
    Public Sub Loadprograms()
        Dim progs As List(Of String)
        clearen()
        progs = Getprogramms()
        If progs.Count = 0 Then
            Label2.Text = "Keine Einträge" ' nach dem Löschen des letzten Eintrags
        Else
            Designeinträge(progs)
        End If
    End Sub
    Public Function Getprogramms() As List(Of String)
        Dim Progs As New List(Of String)
        Dim files() As String = Directory.GetFiles(HS.Root & "\Progs")
        For Each datei As String In files
            If Path.GetExtension(datei) = ".ini" Then
                Dim INIStr As New StringBuilder(1024)
                ' Files whose read leaves the buffer empty are skipped, so they never get a row.
                INIRead.Lesen("Pfad", "Wert", "", INIStr, INIStr.Capacity, datei)
                If Not INIStr.ToString() = "" Then
                    Progs.Add(datei)
                End If
            End If
        Next
        Return Progs
    End Function
    Public Sub Designeinträge(items As List(Of String))
        For i As Integer = 0 To items.Count - 1
            Try
                Dim Lbl As New Label
                Lbl.Location = New Point(xText, yText + i * Addwert)
                Lbl.Name = "Eintrag" & i
                Lbl.Size = New Size(250, 19)
                Lbl.TabIndex = 0
                Lbl.Text = Path.GetFileNameWithoutExtension(items(i))
                Lbl.Font = Label1.Font
                Controls.Add(Lbl)
                ' Setting Parent moves the control from the form into Panel1, which is where
                ' clearen searches for it.
                Lbl.Parent = Panel1
            Catch ex As Exception

            End Try
            Try
                Dim picBox As New PictureBox
                picBox.Location = New Point(xBild, yBild + i * Addwert)
                picBox.Name = "Bild" & i
                picBox.Size = New Size(20, 20)
                picBox.TabIndex = 0
                picBox.Image = My.Resources.Resources.Cancel_40px
                picBox.SizeMode = PictureBoxSizeMode.StretchImage
                picBox.BackColor = Color.Transparent
                picBox.Cursor = Cursors.Hand
                Controls.Add(picBox)
                picBox.Parent = Panel1
                ' The loop index is copied into wert so each click handler keeps its own row's
                ' path and not the loop variable's last value.
                Dim wert As Integer = i
                AddHandler picBox.Click, Sub() löschen(picBox, items(wert))
            Catch ex As Exception

            End Try
        Next
        Label2.Text = items.Count & " Einträge"
    End Sub
    ''' <summary>
    ''' Removes and disposes the controls named Bild0, Bild1, ... and Eintrag0, Eintrag1, ..., the
    ''' names Designeinträge gives.
    ''' </summary>
    Public Sub clearen()
        ' The upper bound is evaluated once, before any removal. Each row adds two controls, so
        ' the panel's count always reaches past the highest row index.
        For i As Integer = 0 To Panel1.Controls.Count
            Try
                Dim treffer As Control() = Panel1.Controls.Find("Bild" & i, True)
                ' Find can return nothing, for example on an empty list, so the length and type
                ' checks guard the cast.
                If treffer.Length > 0 AndAlso TypeOf treffer(0) Is PictureBox Then
                    Dim pb As PictureBox = DirectCast(treffer(0), PictureBox)
                    Panel1.Controls.Remove(pb)
                    pb.Image.Dispose()
                    pb.Dispose()
                End If
            Catch ex As Exception

            End Try
            Try
                Dim treffer As Control() = Panel1.Controls.Find("Eintrag" & i, True)
                If treffer.Length > 0 AndAlso TypeOf treffer(0) Is Label Then
                    Dim lbl As Label = DirectCast(treffer(0), Label)
                    Panel1.Controls.Remove(lbl)
                    lbl.Dispose()
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    Public Sub löschen(Sender As PictureBox, Pfad As String)
        If Not My.Computer.FileSystem.FileExists(Pfad) Then
            MsgBox("Datei kann nicht gelöschte werden!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Fehler")
            Exit Sub
        End If
        ' Any answer other than Yes leaves the file in place.
        If Not MsgBox("Willst du diesen Eintrag wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Löschen") = MsgBoxResult.Yes Then Exit Sub
        My.Computer.FileSystem.DeleteFile(Pfad)
        MsgBox("Erfolgreich gelöscht!", MsgBoxStyle.Information, "Erfolg")
        ' The rows are rebuilt so they match the folder. If no entries remain, Label2 shows the
        ' empty message.
        Loadprograms()
    End Sub
    Public Sub hinzufügen()
        Dim Datei As String = Getfile()
        ' Getfile returns Nothing when the dialog is cancelled.
        If Datei = Nothing Then Exit Sub
        Dim Name As String = Path.GetFileNameWithoutExtension(Datei)
        ' The target is named only after the exe, so two programs with the same file name in
        ' different folders map to the same .ini. The existence check below turns the second one
        ' away.
        Dim Ziel As String = HS.Root & "\Progs\" & Name & ".ini"
        If My.Computer.FileSystem.FileExists(Ziel) Then
            MsgBox("Dieses Programm wurde bereits hinzugefügt!", MsgBoxStyle.Exclamation, "Bereits Vorhanden")
            Exit Sub
        End If
        ' A return of 0 means the Pfad value was not written. The Name write that follows is not
        ' checked.
        If INIsave.WritePrivateProfileString("Pfad", "Wert", Datei, Ziel) = 0 Then
            MsgBox("Programm konnte nicht gespeichert werden!", MsgBoxStyle.Exclamation, "Fehler")
            Exit Sub
        End If
        INIsave.WritePrivateProfileString("Name", "Wert", Name, Ziel)
        Loadprograms()
        MsgBox("Programm wurde hinzugefügt", MsgBoxStyle.Information, "Erfolg")
    End Sub
    Public Function Getfile() As String
        With New OpenFileDialog
            .Filter = "Programme|*.exe"
            .Title = "Wähle ein Programm auf deinem PC"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Return .FileName
            End If
        End With
        Return Nothing
    End Function
#End Region

#Region "Buttons"
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        hinzufügen()
    End Sub
#End Region
End Class

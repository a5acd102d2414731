Imports System.IO

' Stand-in for the Windows host object behind CreateObject("WScript.Shell") in
' Updater.Desktopshortcut: CreateShortcut gives a shortcut whose Save writes the values set on it
' into the shortcut file, one "name=value" line each.
<System.Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(Datei As String) As WshShortcut
        Return New WshShortcut With {.FullName = Datei}
    End Function
End Class

Public Class WshShortcut
    Public Property FullName As String
    Public Property TargetPath As String
    Public Property WindowStyle As Integer
    Public Property Arguments As String
    Public Property IconLocation As String
    Public Property WorkingDirectory As String

    Public Sub Save()
        Directory.CreateDirectory(Path.GetDirectoryName(FullName)) ' ein Desktop-Ordner wie unter Windows
        File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "WindowStyle=" & WindowStyle, "Arguments=" & Arguments,
                                      "IconLocation=" & IconLocation, "WorkingDirectory=" & WorkingDirectory})
    End Sub
End Class

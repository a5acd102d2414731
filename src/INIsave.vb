''' <summary>
''' Declares the Win32 ANSI call that writes one key and its string value into a named section of an
''' INI-style file at the given path.
''' </summary>
Module INIsave
    Public Declare Ansi Function WritePrivateProfileString Lib "kernel32" _
                            Alias "WritePrivateProfileStringA" (
                            ByVal lpApplicationName As String,
                            ByVal lpKeyName As String,
                            ByVal lpString As String,
                            ByVal lpFileName As String) As Integer
End Module

Imports System.Text


Module INIRead
    Public Declare Ansi Function Lesen Lib "kernel32" _
                            Alias "GetPrivateProfileStringA" (
                            ByVal lpApplicationName As String,
                            ByVal lpKeyName As String,
                            ByVal lpDefault As String,
                            ByVal lpReturnedString As StringBuilder,
                            ByVal nSize As Integer,
                            ByVal lpFileName As String) As Integer
End Module

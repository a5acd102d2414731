Imports System.Runtime.InteropServices
Imports System.Text


Module INIRead
    ' DllImport rather than Declare: Declare passes strings by reference, and mono then throws on
    ' a file name of Nothing, which Getprogstartpfad hands on when no helper program is chosen.
    <DllImport("kernel32", CharSet:=CharSet.Ansi, EntryPoint:="GetPrivateProfileStringA")>
    Public Function Lesen(ByVal lpApplicationName As String,
                          ByVal lpKeyName As String,
                          ByVal lpDefault As String,
                          ByVal lpReturnedString As StringBuilder,
                          ByVal nSize As Integer,
                          ByVal lpFileName As String) As Integer
    End Function
End Module

Imports System.Runtime.InteropServices

Public Class cuFileIO
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" ( _
ByVal lpApplicationName As String, _
ByVal lpKeyName As String, _
ByVal lpDefault As String, _
ByVal lpReturnedString As String, _
ByVal nSize As Integer, _
ByVal lpFileName As String) As Integer

    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" ( _
ByVal lpApplicationName As String, _
ByVal lpKeyName As String, _
ByVal lpString As String, _
ByVal lpFileName As String) As Integer

    ' This Function Return The Value Of Parameter From INI File For EX("Autostart");
    ' Example: GetINI("Recently", "File", "Desktop", "File.ini") 
    Public Shared Function GetINI(ByVal Section As String, ByVal KeyName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        ' The ANSI call fills this 256-character buffer in place, so values longer than 255
        ' characters come back cut short.
        Dim Temp As String = LSet("", 256)
        Call GetPrivateProfileString(Section, KeyName, lpDefault, Temp, Len(Temp), FileName)
        ' The API null-terminates what it writes, and everything from the first Chr(0) on is
        ' buffer padding.
        GetINI = Left(Temp, InStr(Temp, Chr(0)) - 1)
    End Function

    ' This Function Write The Value Of Parameter In INI File For EX("recently"); 
    ' ex WriteINI("Recently", "MyTitle", "My Computer", "File.ini") 
    Public Shared Function WriteINI(ByVal Section As String, ByVal KeyName As String, ByVal lpString As String, ByVal FileName As String) As Long
        ' Returns nonzero on success. Passing Nothing as KeyName deletes the whole section.
        Return WritePrivateProfileString(Section, KeyName, lpString, FileName)
    End Function
    Public Shared Function IsFileExists(ByRef filename As String) As Boolean
        If System.IO.File.Exists(filename) Then
            Return True
        End If
        Return False
    End Function
End Class

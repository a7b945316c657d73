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
    Public Shared Function GetINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As String
        Dim Temp As String = Nothing
        ' The ANSI call fills this 256-character buffer in place, so values longer than 255
        ' characters come back cut short.
        Temp = LSet(Temp, 256)
        Call GetPrivateProfileString(Section, AppName, lpDefault, Temp, Len(Temp), FileName)
        ' The API null-terminates what it writes, and everything from the first Chr(0) on is
        ' buffer padding.
        GetINI = Left(Temp, InStr(Temp, Chr(0)) - 1)
    End Function

    ' This Function Write The Value Of Parameter In INI File For EX("recently"); 
    ' ex WriteINI("Recently", "MyTitle", "My Computer", "File.ini") 
    Public Shared Function WriteINI(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String, ByVal FileName As String) As Long
        ' Returns nonzero on success. Passing Nothing as AppName deletes the whole section.
        Return WritePrivateProfileString(Section, AppName, lpDefault, FileName)
    End Function
    Public Shared Function IsFileExists(ByRef filename As String) As Boolean
        If System.IO.File.Exists(filename) Then
            Return True
        End If
        Return False
    End Function
End Class

' Stand-in for the Windows Script Host shell, the COM object "WScript.Shell", which this machine
' lacks. CreateObject("WScript.Shell") finds it by its ProgId. It makes shortcuts only, with the
' members WshShortcut calls; a shortcut is saved as plain Name=Value lines in the file at FullName.
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(ByVal PathLink As String) As WshShellShortcut
        Return New WshShellShortcut With {.FullName = PathLink}
    End Function
End Class

Public Class WshShellShortcut
    Private Shared ReadOnly Saved As String() = {"TargetPath", "Arguments", "Description", "Hotkey", "IconLocation", "RelativePath", "WindowStyle", "WorkingDirectory"}

    Public Property FullName As String
    Public Property TargetPath As String = ""
    Public Property Arguments As String = ""
    Public Property Description As String = ""
    Public Property Hotkey As String = ""
    Public Property IconLocation As String = ""
    Public Property RelativePath As String = ""
    Public Property WindowStyle As Integer = 1
    Public Property WorkingDirectory As String = ""

    Public Sub Save()
        File.WriteAllLines(FullName, Saved.Select(Function(name) $"{name}={CallByName(Me, name, CallType.Get)}"))
    End Sub

    Public Sub Load(ByVal PathLink As String)
        FullName = PathLink
        For Each line In File.ReadAllLines(PathLink)
            Dim eq = line.IndexOf("="c)
            If eq > 0 AndAlso Saved.Contains(line.Substring(0, eq)) Then CallByName(Me, line.Substring(0, eq), CallType.Let, line.Substring(eq + 1))
        Next
    End Sub
End Class

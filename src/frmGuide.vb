''' <summary>
''' Where the settings live: the INI file beside the program and the game path read from it.
''' </summary>
Public Class frmGuide
    Public Shared INIFile As String = Application.StartupPath & "\Setting.ini"
    ''' <summary>
    ''' The game's server executable, the target of the shortcuts MakeLnk creates.
    ''' </summary>
    Public Shared path_Game As String = ""
End Class

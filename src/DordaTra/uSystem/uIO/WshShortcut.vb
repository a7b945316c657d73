' Wraps the late-bound WScript.Shell COM object and one shortcut object created from it, passing
' each property straight through to the shortcut. The required order is: construct (creates the
' shell), Create (creates the shortcut object for a .lnk path), set properties, Save, then
' Dispose. Until Create runs the shortcut field is Nothing, so every property and Save fail.
' Hotkey is translated between Keys values and their text form by a shared KeysConverter.
Imports System.IO
Imports System.IO.Path
Imports System.Environment

Namespace DordaTra.uSystem.uIO
    Public Class WshShortcut : Implements IDisposable
        Private Shared KeysConverter As New System.Windows.Forms.KeysConverter
        Public Sub New()
            ' The shell is kept for the instance's lifetime and reused by each Create call.
            gComIWshShell3 = CreateObject("WScript.Shell")
        End Sub
        Public Sub Create(ByVal PathLink As String)
            ' The check ignores case, so "Game.LNK" stays unchanged while "Game" becomes
            ' "Game.lnk".
            If Not PathLink.ToLower.EndsWith(".lnk") Then
                PathLink = PathLink & ".lnk"
            End If
            ' Releases any shortcut from an earlier Create so it is not left held; the shell is
            ' kept.
            OnlyMeDispose()
            ' CreateShortcut opens an existing link at this path or starts a new one; nothing
            ' reaches disk until Save.
            Me.gComIWshShortcut = gComIWshShell3.CreateShortcut(PathLink)
        End Sub
        Private Sub Load(ByVal PathLink As String)
            gComIWshShortcut.Load(PathLink)
        End Sub

        Private gComIWshShortcut As Object
        Private gComIWshShell3 As Object
        Public Sub Save()
            gComIWshShortcut.Save()
        End Sub

        Public Property TargetPath() As String
            Set(ByVal value As String)
                gComIWshShortcut.TargetPath = value
            End Set
            Get
                Return gComIWshShortcut.TargetPath
            End Get
        End Property

        Public Property Arguments() As String
            Set(ByVal value As String)
                gComIWshShortcut.Arguments = value
            End Set
            Get
                Return gComIWshShortcut.Arguments
            End Get
        End Property

        Public Property Description() As String
            Set(ByVal value As String)
                gComIWshShortcut.Description = value
            End Set
            Get
                Return gComIWshShortcut.Description
            End Get
        End Property

        Public ReadOnly Property FullName() As String
            Get
                Return gComIWshShortcut.FullName
            End Get
        End Property

        Public Property Hotkey() As System.Windows.Forms.Keys
            Set(ByVal value As System.Windows.Forms.Keys)
                ' Stored as text, so Control Or Alt Or A becomes its converter string such as
                ' "Ctrl+Alt+A".
                gComIWshShortcut.Hotkey = KeysConverter.ConvertTo(value, GetType(String))
            End Set
            Get
                ' Parses the stored text back; the converter returns Object, which is converted to
                ' Keys implicitly.
                Return KeysConverter.ConvertFromString(gComIWshShortcut.Hotkey)
            End Get
        End Property

        Public Property IconLocation() As String
            Set(ByVal value As String)
                gComIWshShortcut.IconLocation = value
            End Set
            Get
                Return gComIWshShortcut.IconLocation
            End Get
        End Property

        Public WriteOnly Property RelativePath() As String
            Set(ByVal value As String)
                gComIWshShortcut.RelativePath = value
            End Set
        End Property

        Public Property WindowStyle() As WshWindowStyle
            Set(ByVal value As WshWindowStyle)
                gComIWshShortcut.WindowStyle = value
            End Set
            Get
                Return gComIWshShortcut.WindowStyle
            End Get
        End Property

        Public Property WorkingDirectory() As String
            Set(ByVal value As String)
                gComIWshShortcut.WorkingDirectory = value
            End Set
            Get
                Return gComIWshShortcut.WorkingDirectory
            End Get
        End Property

#Region "IDisposable 成員"
        Private Sub OnlyMeDispose()
            ' Returning early when nothing is held makes repeated calls do nothing.
            If gComIWshShortcut Is Nothing Then Exit Sub
            If Runtime.InteropServices.Marshal.IsComObject(gComIWshShortcut) Then Runtime.InteropServices.Marshal.ReleaseComObject(gComIWshShortcut)
            gComIWshShortcut = Nothing
        End Sub
        ''' <summary>
        ''' Call this only once: the shell is set to Nothing here. Only a COM object is released; a
        ''' stand-in shell is simply dropped.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            OnlyMeDispose()
            ' Runs after OnlyMeDispose, so the shortcut is released before the shell that created
            ' it.
            If Runtime.InteropServices.Marshal.IsComObject(gComIWshShell3) Then Runtime.InteropServices.Marshal.ReleaseComObject(gComIWshShell3)
            gComIWshShell3 = Nothing
        End Sub
#End Region

        ''' <summary>
        ''' A fixed icon resource: SHELL32.dll at index 30, with %SystemRoot% left unexpanded.
        ''' </summary>
        Public Function DefaultIcon() As String
            ''Open -> Registry -> HKEY_CLASSES_ROOT\InternetShortcut\DefaultIcon
            Return "%SystemRoot%\system32\SHELL32.dll,30"
        End Function
        Public Sub SetDefaultIcon()
            Me.IconLocation = DefaultIcon()
        End Sub

        ''' <summary>
        ''' Brackets let this method share its name with the SpecialFolder enum.
        ''' </summary>
        Public Function [SpecialFolder](ByVal folder As Environment.SpecialFolder) As String
            Return Environment.GetFolderPath(folder)
        End Function

        ''' <summary>
        ''' The returned link is not yet saved or disposed; the caller owns both steps.
        ''' </summary>
        Public Shared Function CreateIn(ByVal folder As Environment.SpecialFolder, ByVal [Name] As String) As WshShortcut
            Dim link As New WshShortcut
            Dim pathlink As String
            ' A Desktop path plus "App" gives "...\Desktop/App", which Create turns into
            ' "...\Desktop/App.lnk".
            pathlink = link.SpecialFolder(folder) & "/" & [Name]
            link.Create(pathlink)
            Return link
        End Function

    End Class
End Namespace

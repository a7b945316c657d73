''' <summary>
''' Each instance points the desktop at a fresh temp folder, so created shortcuts can be listed
''' there. Button2 makes a shortcut to path_Game that carries the selected row's arguments. With no
''' game path or no row it makes nothing.
''' </summary>
Public Class ShortcutTests
    Private ReadOnly Desktop As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Directory.CreateDirectory(Desktop)
        ' The desktop folder is read from this variable.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
    End Sub

    <Fact>
    Public Sub Button2MakesAShortcutToTheGameWithTheRowsArguments()
        Dim f = Opened()
        frmGuide.path_Game = "/games/Unturned.exe"
        Ctl(Of Label)(f, "Label4").Text = frmGuide.path_Game
        Dim args = ClickRow(f, Ctl(Of ListView)(f, "ListView1").Items(0))
        Dim messages = Answering(Sub() Ctl(Of Button)(f, "Button2").PerformClick())
        Assert.Equal({"成功为您在桌面创建了一个快捷方式！"}, messages)
        ' The name carries the default row's player count, sync and map cells.
        Dim link = File.ReadAllLines(Path.Combine(Desktop, "[USL]Unturned 20人,Sync模式,PEI地图.lnk"))
        Assert.Contains("TargetPath=/games/Unturned.exe", link)
        ' The saved arguments are this process's own arguments joined by spaces, followed by the
        ' row's arguments.
        Assert.Contains("Arguments=" & String.Join(" ", Environment.GetCommandLineArgs().Skip(1)) & args, link)
        Assert.Contains("WindowStyle=3", link)
        Ctl(Of Button)(f, "Button4").PerformClick()
        ' Once the row is deleted, Button2 shows no message.
        Assert.Empty(Answering(Sub() Ctl(Of Button)(f, "Button2").PerformClick()))
        f.Close()
    End Sub

    <Fact>
    Public Sub WithNoGamePathNothingIsMade()
        Dim f = Opened()
        ClickRow(f, Ctl(Of ListView)(f, "ListView1").Items(0))
        ' Opened leaves path_Game empty, so no message appears and no file is made.
        Assert.Empty(Answering(Sub() Ctl(Of Button)(f, "Button2").PerformClick()))
        Assert.Empty(Directory.GetFiles(Desktop))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheDemoMakesAShortcutToTheProgram()
        DordaTra.uSystem.uIO.ShortcutDemo.CreateCurrentAppShortCutOnDesktop()
        Dim link = File.ReadAllLines(Directory.GetFiles(Desktop).Single())
        Assert.Contains("TargetPath=" & Application.ExecutablePath, link)
        Assert.Contains("Hotkey=Ctrl+Alt+A", link)
    End Sub
End Class

''' <summary>
''' Checks the game path round trip. OK in Dialog1 writes the path to the INI file, and a main
''' window opened on that file shows it again. GetINI returns its default when the file, section or
''' key is absent.
''' </summary>
Public Class GamePathTests
    <Fact>
    Public Sub OkSavesThePathThatTheNextStartShows()
        ' Written the way frmGuide writes it, with a Windows separator before the file name.
        Dim ini = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName & "\Setting.ini"
        frmGuide.INIFile = ini
        Dim dialog As New Dialog1
        dialog.Show()
        Ctl(Of TextBox)(dialog, "TextBox1").Text = "/games/Unturned.exe"
        Ctl(Of Button)(dialog, "OK_Button").PerformClick()
        Assert.Equal("/games/Unturned.exe", GetINI("GameSetting", "GamePath", "", ini))

        ' Opened clears path_Game before building the form, so the value checked below must come
        ' from reading the file.
        Dim f = Opened(ini)
        Assert.Equal("/games/Unturned.exe", Ctl(Of Label)(f, "Label4").Text)
        Assert.Equal("/games/Unturned.exe", frmGuide.path_Game)
        f.Close()
    End Sub

    <Fact>
    Public Sub AMissingFileSectionOrKeyGivesTheDefault()
        Dim ini = Path.GetTempFileName()
        File.WriteAllText(ini, "[GameSetting]" & vbLf & "GamePath=/x" & vbLf)
        Assert.Equal("none", GetINI("GameSetting", "Other", "none", ini))
        Assert.Equal("none", GetINI("Other", "GamePath", "none", ini))
        Assert.Equal("none", GetINI("GameSetting", "GamePath", "none", ini & ".missing"))
    End Sub
End Class

''' <summary>
''' Drives mainFrm's server list. Clicking a row builds its argument string into Label2 and enables
''' GroupBox1, and each cell maps to one switch. Button4 deletes the selected row, and Button5
''' copies the arguments.
''' </summary>
Public Class MainFrmTests
    <Fact>
    Public Sub ClickingTheDefaultRowShowsItsArgumentsAndEnablesTheRowButtons()
        Dim f = Opened()
        Dim rows = Ctl(Of ListView)(f, "ListView1").Items
        Assert.Equal(" -batchmode -nographics -pei -normal -sync -pve -port:25444 -players:20 -sv", ClickRow(f, rows(0)))
        Assert.True(Ctl(Of GroupBox)(f, "GroupBox1").Enabled)
        ' With nothing selected, the same click disables GroupBox1.
        rows(0).Selected = False
        RaiseClick(Ctl(Of ListView)(f, "ListView1"))
        Assert.False(Ctl(Of GroupBox)(f, "GroupBox1").Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub EachCellPicksItsSwitchAndUnknownTextFallsBackToTheFirst()
        Dim f = Opened()
        Dim rows = Ctl(Of ListView)(f, "ListView1").Items
        ' Cells run map, difficulty, sync, mode, password, port and players, then description. A
        ' password adds -pass:pw before the map switch, and the description never appears.
        Assert.Equal(" -batchmode -nographics -pass:pw -arena -hardcore -nosync -pvp -port:1 -players:2 -sv",
                     ClickRow(f, rows.Add(New ListViewItem({"Arena", "Hardcore", "No Sync", "PvP", "pw", "1", "2", ""}))))
        ' Unrecognised map, sync and mode text gives -pei, -sync and -pve, and a blank password
        ' leaves out -pass.
        Assert.Equal(" -batchmode -nographics -pei -bambi -sync -pve -port:3 -players:4 -sv",
                     ClickRow(f, rows.Add(New ListViewItem({"?", "Bambi", "?", "?", "", "3", "4", ""}))))
        Assert.Equal(" -batchmode -nographics -pei -gold -sync -pve -port:5 -players:6 -sv",
                     ClickRow(f, rows.Add(New ListViewItem({"PEI", "Gold", "Sync", "PvE", "", "5", "6", ""}))))
        ' An unknown difficulty gives -normal.
        Assert.Equal(" -batchmode -nographics -pei -normal -sync -pve -port:7 -players:8 -sv",
                     ClickRow(f, rows.Add(New ListViewItem({"PEI", "?", "Sync", "PvE", "", "7", "8", ""}))))
        f.Close()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRow()
        Dim f = Opened()
        Dim rows = Ctl(Of ListView)(f, "ListView1").Items
        Dim second = rows.Add(New ListViewItem({"Arena", "Gold", "Sync", "PvP", "", "1", "2", ""}))
        ClickRow(f, second)
        ' Only the added row is removed, so the default PEI row stays.
        Ctl(Of Button)(f, "Button4").PerformClick()
        Assert.Equal(1, rows.Count)
        Assert.Equal("PEI", rows(0).Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub CopyPutsTheArgumentsOnTheClipboard()
        Dim f = Opened()
        Dim args = ClickRow(f, Ctl(Of ListView)(f, "ListView1").Items(0))
        ' Answering reads and closes the single message box.
        Dim messages = Answering(Sub() Ctl(Of Button)(f, "Button5").PerformClick())
        Assert.Equal({"参数复制完毕！"}, messages)
        Assert.Equal(args, Clipboard.GetText())
        f.Close()
    End Sub
End Class

''' <summary>
''' Tests the list file round trip. Button1 saves the rows to a file chosen in a save dialog, and
''' Button6 loads a chosen file into the list and shows its path in Label6. Each test instance gets
''' its own temp path.
''' </summary>
Public Class ServerListFileTests
    Private ReadOnly Utsd As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".utsd")

    ''' <summary>
    ''' Joins each row's cells with "|", the same shape as a data line in the file.
    ''' </summary>
    Private Shared Function Rows(f As mainFrm) As String()
        Return Ctl(Of ListView)(f, "ListView1").Items.Cast(Of ListViewItem).Select(Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))).ToArray()
    End Function

    <Fact>
    Public Sub AnExportedListImportsAsTheSameRows()
        Dim f = Opened()
        Ctl(Of ListView)(f, "ListView1").Items.Add(New ListViewItem({"Arena", "Gold", "No Sync", "PvP", "pw", "1", "2", "描述"}))
        Answering(Sub() Ctl(Of Button)(f, "Button1").PerformClick(), Utsd)
        File.Delete(Utsd)
        ' A cancelled save dialog writes nothing, so the file must still be gone.
        Answering(Sub() Ctl(Of Button)(f, "Button1").PerformClick())
        Assert.False(File.Exists(Utsd))
        Answering(Sub() Ctl(Of Button)(f, "Button1").PerformClick(), Utsd)
        f.Close()

        Dim g = Opened()
        ' The list is cleared first, so both rows below must come from the file, the default row
        ' included.
        Ctl(Of ListView)(g, "ListView1").Items.Clear()
        Answering(Sub() Ctl(Of Button)(g, "Button6").PerformClick(), Utsd)
        Assert.Equal({"PEI|Normal|Sync|PvE||25444|20|", "Arena|Gold|No Sync|PvP|pw|1|2|描述"}, Rows(g))
        Assert.Equal(Utsd, Ctl(Of Label)(g, "Label6").Text)
        Ctl(Of ListView)(g, "ListView1").Items(0).Remove()
        ' A cancelled open dialog reports one message and leaves the current rows as they are.
        Assert.Equal({"您没有选择任何文件，未读取数据！"}, Answering(Sub() Ctl(Of Button)(g, "Button6").PerformClick()))
        Assert.Equal({"Arena|Gold|No Sync|PvP|pw|1|2|描述"}, Rows(g))
        g.Close()
    End Sub

    <Fact>
    Public Sub ImportReportsACancelledDialogAndKeepsTheRowsBeforeAShortOne()
        Dim f = Opened()
        Assert.Equal({"您没有选择任何文件，未读取数据！"}, Answering(Sub() Ctl(Of Button)(f, "Button6").PerformClick()))

        ' Seven lines come before the data. The second data line has only two cells, so reading
        ' fails, but the full row before it is already in the list.
        File.WriteAllText(Utsd, String.Concat(Enumerable.Repeat("#" & vbCrLf, 7)) & "PEI|Gold|Sync|PvE||1|2|a" & vbCrLf & "PEI|Gold" & vbCrLf, Text.Encoding.Default)
        Dim messages = Answering(Sub() Ctl(Of Button)(f, "Button6").PerformClick(), Utsd)
        Assert.StartsWith("无法读取文件：", messages.Single())
        Assert.Equal("PEI|Gold|Sync|PvE||1|2|a", Rows(f).First())
        f.Close()
    End Sub

    <Fact>
    Public Sub ExportingAnEmptyListWritesNoFile()
        Dim f = Opened()
        Ctl(Of ListView)(f, "ListView1").Items.Clear()
        ' An empty list stops the export with a message, even though a file name would be
        ' supplied.
        Assert.Equal({"服务器配置是空的！"}, Answering(Sub() Ctl(Of Button)(f, "Button1").PerformClick(), Utsd))
        Assert.False(File.Exists(Utsd))
        f.Close()
    End Sub
End Class

''' <summary>
''' Turns rows of a server list into command-line arguments for a game server, and loads and saves
''' those rows as pipe-separated text files. Clicking a row runs getp, which maps the row's first
''' seven columns into the sel_p_ fields and builds sel_p_All, then shows it in Label2. The
''' clipboard copy and shortcut creation both read that stored state, so they use the last clicked
''' row. Import skips seven header lines and export writes exactly seven, so saved files load back.
''' The game path is read from an INI file at load and shown in Label4.
''' </summary>
Public Class mainFrm
    Dim sel_p_GameMap As String = " -pei"
    Dim sel_p_GameMode As String = " -normal"
    Dim sel_p_SyncMode As String = " -sync"
    Dim sel_p_PlayerMode As String = " -pve"
    Dim sel_p_Pass As String = ""
    Dim sel_p_Port As String = "25444"
    Dim sel_p_PlayerCount As String = "20"
    ''' <summary>
    ''' Equals the string getp's no-password branch builds from the defaults above, so copying
    ''' before any row is clicked still gives a complete argument set.
    ''' </summary>
    Dim sel_p_All As String = " -batchmode -nographics -pei -normal -sync -pve -port:25444 -players:20 -sv"
    ''' <summary>
    ''' Used only as the starting folder of the open dialog.
    ''' </summary>
    Dim Data_Path As String = Application.StartupPath & "\ServersData"
#Region "XML处理"
    ''' <summary>
    ''' Needs a selected row with at least seven subitems, or indexing throws. Text columns are
    ''' compared exactly and case-sensitively, and any other value falls back to the default flag.
    ''' Example: Arena, Gold, No Sync, PvP, password abc, port 27015, 16 players gives " -batchmode
    ''' -nographics -pass:abc -arena -gold -nosync -pvp -port:27015 -players:16 -sv".
    ''' </summary>
    Sub getp()
        Dim s_Map As String = ListView1.SelectedItems(0).SubItems(0).Text
        If s_Map = "PEI" Then
            sel_p_GameMap = " -pei"
        ElseIf s_Map = "Arena" Then
            sel_p_GameMap = " -arena"
        Else
            sel_p_GameMap = " -pei"
        End If
        Dim s_Mode As String = ListView1.SelectedItems(0).SubItems(1).Text
        If s_Mode = "Noraml" Then
            sel_p_GameMode = " -normal"
        ElseIf s_Mode = "Hardcore" Then
            sel_p_GameMode = " -hardcore"
        ElseIf s_Mode = "Bambi" Then
            sel_p_GameMode = " -bambi"
        ElseIf s_Mode = "Gold" Then
            sel_p_GameMode = " -gold"
        Else
            sel_p_GameMode = " -normal"
        End If
        Dim s_Sync As String = ListView1.SelectedItems(0).SubItems(2).Text
        If s_Sync = "Sync" Then
            sel_p_SyncMode = " -sync"
        ElseIf s_Sync = "No Sync" Then
            sel_p_SyncMode = " -nosync"
        Else
            sel_p_SyncMode = " -sync"  '错误默认值
        End If
        Dim s_playmode As String = ListView1.SelectedItems(0).SubItems(3).Text
        If s_playmode = "PvP" Then
            sel_p_PlayerMode = " -pvp"
        ElseIf s_playmode = "PvE" Then
            sel_p_PlayerMode = " -pve"
        Else
            sel_p_PlayerMode = " -pve"
        End If
        sel_p_Pass = ListView1.SelectedItems(0).SubItems(4).Text
        ' Port and player count are copied as text without any number check.
        sel_p_Port = ListView1.SelectedItems(0).SubItems(5).Text
        sel_p_PlayerCount = ListView1.SelectedItems(0).SubItems(6).Text
        ' A non-empty password adds -pass: before the map flag. An empty one leaves it out.
        If (ListView1.SelectedItems(0).SubItems(4).Text <> "") Then
            sel_p_All = " -batchmode -nographics -pass:" & sel_p_Pass & sel_p_GameMap & sel_p_GameMode & sel_p_SyncMode & sel_p_PlayerMode & " -port:" & sel_p_Port & " -players:" & sel_p_PlayerCount & " -sv"
        Else
            sel_p_All = " -batchmode -nographics" & sel_p_GameMap & sel_p_GameMode & sel_p_SyncMode & sel_p_PlayerMode & " -port:" & sel_p_Port & " -players:" & sel_p_PlayerCount & " -sv"
        End If
    End Sub
    ''' <summary>
    ''' Click, not selection change, refreshes the arguments. GroupBox1 is enabled only while a row
    ''' is selected.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        If ListView1.SelectedItems.Count > 0 Then
            GroupBox1.Enabled = True
            getp()
            Label2.Text = sel_p_All
        Else
            GroupBox1.Enabled = False
        End If
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
#End Region
    Private Sub mainFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When the INI file is missing, the path stays unset and Label4 keeps its current text.
        If IsFileExists(frmGuide.INIFile) = True Then
            frmGuide.path_Game = GetINI("GameSetting", "GamePath", "", frmGuide.INIFile)
            Label4.Text = frmGuide.path_Game
        End If
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        OpenFileDialog1.InitialDirectory = Data_Path
        If OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog1.FileName <> "" Then
            ' Clear also removes the columns, so they are added again. Their order must match the
            ' subitem indexes used by getp, MakeLnk and export.
            ListView1.Clear()
            ListView1.Columns.Add("地图", 60, HorizontalAlignment.Center)
            ListView1.Columns.Add("游戏模式", 80, HorizontalAlignment.Center)
            ListView1.Columns.Add("Sync", 60, HorizontalAlignment.Center)
            ListView1.Columns.Add("环境模式", 80, HorizontalAlignment.Center)
            ListView1.Columns.Add("密码", 100, HorizontalAlignment.Center)
            ListView1.Columns.Add("端口", 60, HorizontalAlignment.Center)
            ListView1.Columns.Add("玩家数量", 80, HorizontalAlignment.Center)
            ListView1.Columns.Add("描述", 130, HorizontalAlignment.Center)
            Try
                ' Default encoding is also used by the export writer, so non-ASCII text survives a
                ' save and reload.
                Dim rawdata As String = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.Default) '修改文本的编码(非常重要)
                Dim listdata() As String = rawdata.Split(New String() {vbCrLf}, StringSplitOptions.None) '分行
                ' Index 7 skips the seven header lines that export writes. A row with fewer than
                ' eight fields throws inside the Try. Rows added before it stay in the list.
                ' Fields past the eighth are ignored.
                For i As Integer = 7 To listdata.Length - 1
                    ' Blank elements, such as the one after a trailing CRLF, are skipped.
                    If listdata(i) = "" Or listdata(i) = vbCrLf Or listdata(i) = vbLf Or listdata(i) = vbCr Then
                    Else
                        Dim OneLinedata As String() = listdata(i).Split("|")
                        Dim lvz As ListViewItem = ListView1.Items.Add(OneLinedata(0))
                        lvz.SubItems.Add(OneLinedata(1))
                        lvz.SubItems.Add(OneLinedata(2))
                        lvz.SubItems.Add(OneLinedata(3))
                        lvz.SubItems.Add(OneLinedata(4))
                        lvz.SubItems.Add(OneLinedata(5))
                        lvz.SubItems.Add(OneLinedata(6))
                        lvz.SubItems.Add(OneLinedata(7))
                    End If

                Next
            Catch ex As Exception
                MsgBox("无法读取文件：" & vbCrLf & ex.ToString)
            End Try
            ' Set even when reading failed, so it names the last chosen file rather than a loaded
            ' one.
            Label6.Text = OpenFileDialog1.FileName

        Else
            MsgBox("您没有选择任何文件，未读取数据！", , "提示")
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The save dialog is shown before the list is checked for items.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso SaveFileDialog1.FileName <> "" Then
            If ListView1.Items.Count > 0 Then
                ' False overwrites any existing file instead of appending.
                Dim Writer As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.Default) '写入文件模式
                Try
                    ' The import splits on CRLF only, whatever the platform's line end is.
                    Writer.NewLine = vbCrLf
                    ' The embedded CRLFs make this one call write seven lines: two rule lines
                    ' around four info lines, then the column header. This matches the seven lines
                    ' import skips. TimeOfDay puts only the time of day in the file.
                    Writer.WriteLine("#----------------------------------------" & vbCrLf &
                                         vbTab & "作者: System" & vbCrLf &
                                         vbTab & "时间：" & TimeOfDay & vbCrLf &
                                         vbTab & "版本：未知" & vbCrLf &
                                         vbTab & "描述：无" & vbCrLf &
                                         "#----------------------------------------" & vbCrLf &
                                         "地图|游戏模式|Sync|环境模式|密码|端口|玩家数量|描述")
                    MsgBox(ListView1.Items.Item(0).SubItems(7).Text)
                    For Each od As ListViewItem In ListView1.Items
                        Dim Item_Map As String = od.Text
                        Dim Item_Mode As String = od.SubItems(1).Text
                        Dim Item_Sync As String = od.SubItems(2).Text
                        Dim Item_Env As String = od.SubItems(3).Text
                        Dim Item_Pass As String = od.SubItems(4).Text
                        Dim Item_Port As String = od.SubItems(5).Text
                        Dim Item_Players As String = od.SubItems(6).Text
                        Dim Item_Des As String = od.SubItems(7).Text
                        ' Fields are joined in column order. A "|" inside any field would shift
                        ' the columns when the file is loaded again.
                        Writer.WriteLine(Item_Map & "|" & Item_Mode & "|" & Item_Sync & "|" & Item_Env & "|" & Item_Pass & "|" & Item_Port & "|" & Item_Players & "|" & Item_Des)
                    Next
                Finally
                    Writer.Close()
                End Try
            Else
                MsgBox("服务器配置是空的！")
            End If
        End If
    End Sub
#Region "Pic1.选项管理"
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If ListView1.SelectedItems.Count > 0 Then
            ' Only the first selected row is removed. Label2 and the sel_p_ fields keep that row's
            ' values until another row is clicked.
            ListView1.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        MakeLnk(Environment.SpecialFolder.Desktop)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Copies the arguments from the last clicked row, or the defaults if none was clicked.
        Clipboard.SetText(sel_p_All)
        MsgBox("参数复制完毕！")
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        Dialog1.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MsgBox("该功能尚不稳定")
    End Sub
#End Region
#Region "快捷方式"
    ''' <summary>
    ''' Button2 passes the desktop folder, which the success message assumes.
    ''' </summary>
    Sub MakeLnk(ByVal folder As Environment.SpecialFolder)
        ' "null" is the designer text of Label2 before any row is clicked. The Label4 texts mean
        ' no game path is set. In these cases, or with no row selected, nothing is created.
        If Label4.Text = "未指定(点击设置)" Or Label4.Text = "" Or Label2.Text = "null" Or ListView1.SelectedItems.Count = 0 Then

        Else
            ' This program's own command-line arguments are joined with spaces and placed before
            ' the server arguments.
            Dim sArg As String() = New String(My.Application.CommandLineArgs.Count - 1) {}
            My.Application.CommandLineArgs.CopyTo(sArg, 0)
            ' Reads the selected row's columns 2 and 0. The player count comes from the last getp
            ' call.
            Dim LnkName As String = "[USL]Unturned " & sel_p_PlayerCount & "人," & ListView1.SelectedItems(0).SubItems(2).Text & "模式," & ListView1.SelectedItems(0).SubItems(0).Text & "地图"
            ' The name shows the sync column text where the message calls it mode. Rows with the
            ' same player count, sync and map get the same name.
            Dim link As DordaTra.uSystem.uIO.WshShortcut = DordaTra.uSystem.uIO.WshShortcut.CreateIn(folder, LnkName)
            With link
                .TargetPath = frmGuide.path_Game
                ' Label2's text starts with a space, so it is separated from any forwarded
                ' arguments. With no arguments it is just the server argument string.
                .Arguments = String.Join(" ", sArg) & Label2.Text
                .Description = "使用UntBBS的USL(Unturned开服器)制作的Unturned开服快捷方式，参数：" & Label2.Text
                .WindowStyle = DordaTra.uSystem.uIO.WshWindowStyle.WshMaximizedFocus
                ' The shortcut starts in the user's Documents folder, not the game's folder.
                .WorkingDirectory = .SpecialFolder(Environment.SpecialFolder.MyDocuments)
                .Save()
                .Dispose()
            End With
            MsgBox("成功为您在桌面创建了一个快捷方式！", , "成功提示")
        End If
    End Sub
#End Region
End Class

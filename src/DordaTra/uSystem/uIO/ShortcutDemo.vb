' Creates a desktop shortcut that relaunches the running executable with its current command-line
' arguments. WshShortcut.CreateIn makes the link in the Desktop folder, named after the
' application title. Its properties are then filled in, and Save writes the .lnk file before
' Dispose releases the COM objects.
Imports Unturned___ServerLauncher.DordaTra.uSystem.uIO
Imports System.IO.Path
Imports System.Environment
Imports System.Windows.Forms
Namespace DordaTra.uSystem.uIO
    Public Class ShortcutDemo

#Region "範例"
        ''' <summary>
        ''' 建立當前應用程式的快捷方式在桌面
        ''' </summary>
        Public Shared Sub CreateCurrentAppShortCutOnDesktop()
            ' The declared bound is Count - 1, so the array holds exactly Count items. With no
            ' arguments the bound is -1, which gives an empty array, and Join then yields an empty
            ' Arguments string.
            Dim args(My.Application.CommandLineArgs.Count - 1) As String
            '複製一次 CommandLineArgs，以免 CommandLineArgs 的值可能在計算
            My.Application.CommandLineArgs.CopyTo(args, 0)

            Dim title As String = My.Application.Info.Title

            Dim link As WshShortcut = WshShortcut.CreateIn(SpecialFolder.Desktop, title) ' --> Create a new shortcut
            With link
                ''設定快捷方式的目標
                .TargetPath = Application.ExecutablePath '指向帶捷徑的應用程式的檔案的路徑
                ''設定命令列的參數
                .Arguments = String.Join(" ", args)
                ''設定該快捷方式的說明
                .Description = My.Application.Info.Description
                ''設定快捷方式的快捷鍵
                .Hotkey = Keys.Control Or Keys.Alt Or Keys.A
                ''設定初始的視窗狀態
                .WindowStyle = WshWindowStyle.WshMaximizedFocus
                ''設定工作目錄
                .WorkingDirectory = .SpecialFolder(SpecialFolder.Personal)
                ''最後，呼叫儲存變更
                .Save()
                ' Dispose follows Save because it releases the shortcut and shell objects, after
                ' which no property can be read or written.
                .Dispose()
            End With
        End Sub

#End Region


    End Class
End Namespace

''' <summary>
''' Edits the game path: Load shows the stored value, and OK saves the text to the shared field, the
''' INI file and the main window's Label4.
''' </summary>
Public Class Dialog1
    Private Sub Dialog1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = frmGuide.path_Game
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        frmGuide.path_Game = TextBox1.Text
        ' Writing it here lets the next start show the same path.
        WriteINI("GameSetting", "GamePath", frmGuide.path_Game, frmGuide.INIFile)
        mainFrm.Label4.Text = frmGuide.path_Game
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class

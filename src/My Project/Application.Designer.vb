Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Unturned___ServerLauncher.mainFrm
        End Sub
    End Class
End Namespace

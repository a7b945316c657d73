<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would and answers the modal dialogs they open.
''' </summary>
Module Ui
    Public Function Ctl(Of T As Control)(owner As Control, name As String) As T
        Return CType(owner.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises Click the way a mouse click on the control does.</summary>
    Public Sub RaiseClick(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A shown main window whose settings file is the given one.</summary>
    Public Function Opened(Optional iniFile As String = "") As mainFrm
        frmGuide.INIFile = iniFile
        frmGuide.path_Game = ""
        Dim f As New mainFrm
        f.Show()
        Return f
    End Function

    ''' <summary>Selects the row and clicks it, then returns the arguments Label2 shows.</summary>
    Public Function ClickRow(f As mainFrm, row As ListViewItem) As String
        row.Selected = True
        RaiseClick(Ctl(Of ListView)(f, "ListView1"))
        Return Ctl(Of Label)(f, "Label2").Text
    End Function

    ''' <summary>
    ''' Runs act and answers every modal dialog it opens: a message box is read and closed, a
    ''' file dialog is given fileName, or cancelled when that is Nothing. Returns the messages.
    ''' </summary>
    Public Function Answering(act As Action, Optional fileName As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim seen As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(d) d.Visible And Not seen.Contains(d)).ToList()
                    seen.Add(dialog)
                    Dim text = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        messages.Add(text.GetValue(dialog))
                        dialog.Close()
                    ElseIf fileName Is Nothing Then
                        CType(dialog.CancelButton, Button).PerformClick()
                    Else
                        dialog.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                        CType(dialog.AcceptButton, Button).PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function
End Module

Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsAppCreator.FormDialog
        End Sub
    End Class
End Namespace

Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.My_Dialog.FormDialog
        End Sub
    End Class
End Namespace

' Closing the about window re-enables FormDialog and gives it focus.
Namespace WindowsAppCreator
Public Class FormAbout
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
        FormDialog.Enabled = True
        FormDialog.Focus()
    End Sub
End Class
End Namespace

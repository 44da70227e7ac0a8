' Previews a dialog described in dialog.ini, keeping FormDialog disabled while the preview is open
' and re-enabling it on close. Load reads the file strictly in order: icon path, title, background
' image path, width, height, then eight lines for each of three buttons. Those lines are
' visibility, name, image path, left, top, width, height, function and parameter. Button clicks
' only display the stored function and parameter.
Namespace WindowsAppCreator
Public Class FormPreview
    Private btn1function As String
    Private btn1Parameter As String
    Private btn2function As String
    Private btn2Parameter As String
    Private btn3function As String
    Private btn3Parameter As String
    Private Sub FormPreview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FormDialog.Enabled = True
        FormDialog.Focus()
        ' Image.FromFile keeps each file open until its image is disposed. After a failed Load some
        ' images are not set.
        Me.BackgroundImage?.Dispose()
        btn1.Image?.Dispose()
        btn2.Image?.Dispose()
        btn3.Image?.Dispose()
    End Sub

    Private Sub FormPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormDialog.Enabled = False
        Me.BackgroundImageLayout = ImageLayout.Stretch
        ' File number 10 stays open across every LineInput call and is closed in Finally whether
        ' or not reading succeeds.
        FileOpen(10, "dialog.ini", OpenMode.Input)
        Try
            Me.Icon = New Icon(LineInput(10))
            Me.Text = LineInput(10)
            Me.BackgroundImage = Image.FromFile(LineInput(10))
            ' LineInput returns text that is converted implicitly, so a line "300" becomes width
            ' 300. A non-numeric line throws and is handled by the Catch below.
            Me.Width = LineInput(10)
            Me.Height = LineInput(10)
            ' A line reading "True" or "False" becomes the Boolean Visible value.
            btn1.Visible = LineInput(10)
            btn1.Name = LineInput(10)
            btn1.Image = Image.FromFile(LineInput(10))
            btn1.Left = LineInput(10)
            btn1.Top = LineInput(10)
            btn1.Width = LineInput(10)
            btn1.Height = LineInput(10)
            ' The function and parameter are only kept for the click handlers.
            btn1function = LineInput(10)
            btn1Parameter = LineInput(10)
            btn2.Visible = LineInput(10)
            btn2.Name = LineInput(10)
            btn2.Image = Image.FromFile(LineInput(10))
            btn2.Left = LineInput(10)
            btn2.Top = LineInput(10)
            btn2.Width = LineInput(10)
            btn2.Height = LineInput(10)
            btn2function = LineInput(10)
            btn2Parameter = LineInput(10)
            btn3.Visible = LineInput(10)
            btn3.Name = LineInput(10)
            btn3.Image = Image.FromFile(LineInput(10))
            btn3.Left = LineInput(10)
            btn3.Top = LineInput(10)
            btn3.Width = LineInput(10)
            btn3.Height = LineInput(10)
            btn3function = LineInput(10)
            btn3Parameter = LineInput(10)
        Catch ex As Exception
            ' A file that dialog.ini names may be gone since it was chosen. Closing unlocks the
            ' editor.
            MsgBox("Sorry, the preview could not be shown." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Preview Error!")
            Me.Close()
        Finally
            FileClose(10)
        End Try
    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        ' For function "Open" and parameter "notes.txt" this shows "Open: notes.txt".
        MsgBox(btn1function & ": " & btn1Parameter)
    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        MsgBox(btn2function & ": " & btn2Parameter)
    End Sub

    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        MsgBox(btn3function & ": " & btn3Parameter)
    End Sub
End Class
End Namespace

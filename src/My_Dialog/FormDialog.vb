' Builds a three-button dialog from dialog.ini, read line by line when the form loads. Loading
' sets the window's icon, title, background and size, then each button's image, placement, action
' keyword and parameter, keeping the last two in form fields. Each click handler later matches its
' keyword to close the form or pass the parameter to Process.Start.
Imports System.Drawing
Imports System.Diagnostics
Namespace My_Dialog
Public Class FormDialog
    ''' <summary>
    ''' These stay Nothing if loading fails before reaching them, so that button's click then does
    ''' nothing.
    ''' </summary>
    Dim btn1function, btn1Parameter, btn2function, btn2Parameter, btn3function, btn3Parameter As String

    Private Sub FormDialog_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub FormDialog_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.BackgroundImageLayout = ImageLayout.Stretch

        ' The file is opened outside Try, so a missing file throws before anything needs closing.
        FileOpen(10, "dialog.ini", OpenMode.Input)
        Try
            ' The order is fixed: five form lines, then nine per button, 32 in all; one missing
            ' line shifts every later value.
            Me.Icon = New System.Drawing.Icon(LineInput(10))
            Me.Text = LineInput(10)
            Me.BackgroundImage = Image.FromFile(LineInput(10))
            ' This relies on implicit string conversion; text that won't convert throws and skips
            ' the remaining settings.
            Me.Width = LineInput(10)
            Me.Height = LineInput(10)
            btn1.Visible = LineInput(10)
            ' Renaming doesn't rewire the Handles clauses, which bind to the btn1 field.
            btn1.Name = LineInput(10)
            btn1.Text = Nothing
            btn1.Image = Image.FromFile(LineInput(10))
            btn1.Left = LineInput(10)
            btn1.Top = LineInput(10)
            btn1.Width = LineInput(10)
            btn1.Height = LineInput(10)
            btn1function = LineInput(10)
            btn1Parameter = LineInput(10)

            btn2.Visible = LineInput(10)
            btn2.Name = LineInput(10)
            btn2.Text = Nothing
            btn2.Image = Image.FromFile(LineInput(10))
            btn2.Left = LineInput(10)
            btn2.Top = LineInput(10)
            btn2.Width = LineInput(10)
            btn2.Height = LineInput(10)
            btn2function = LineInput(10)
            btn2Parameter = LineInput(10)


            btn3.Visible = LineInput(10)
            btn3.Name = LineInput(10)
            btn3.Text = Nothing
            btn3.Image = Image.FromFile(LineInput(10))
            btn3.Left = LineInput(10)
            btn3.Top = LineInput(10)
            btn3.Width = LineInput(10)
            btn3.Height = LineInput(10)
            btn3function = LineInput(10)
            btn3Parameter = LineInput(10)

        Finally
            FileClose(10)
        End Try


    End Sub

    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        ' Any keyword other than these three makes the click do nothing.
        Select Case btn1function
            Case "Close dialog"
                Me.Close()
            Case "Open document"
                ' Open document and Run program act alike, both handing the parameter to
                ' Process.Start.
                Process.Start(btn1Parameter)
            Case "Run program"
                Process.Start(btn1Parameter)

        End Select

    End Sub

    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        Select Case btn2function
            Case "Close dialog"
                Me.Close()
            Case "Open document"
                Process.Start(btn2Parameter)
            Case "Run program"
                Process.Start(btn2Parameter)

        End Select
    End Sub

    ''' <summary>
    ''' This is the same dispatch as the other buttons, using the third button's fields.
    ''' </summary>
    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        Select Case btn3function
            Case "Close dialog"
                Me.Close()
            Case "Open document"
                Process.Start(btn3Parameter)
            Case "Run program"
                Process.Start(btn3Parameter)

        End Select
    End Sub
End Class
End Namespace

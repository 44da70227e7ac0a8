''' <summary>
''' Checks that Preview writes dialog.ini and opens the preview form, and that bad settings stop
''' Preview and Build before anything is written. Build fills the build folder and copies it to a
''' folder on HOME's Desktop named after the title. The built program is then started from that
''' folder through RunDialog, so it reads the dialog.ini there. Ini gives the expected file: five
''' dialog lines (icon, title, image, width, height), then nine lines for each of the three buttons
''' (visible, name, image, left, top, width, height, function, parameter).
''' </summary>
Public Class PreviewBuildTests
    ''' <summary>
    ''' dir prefixes each image path: Preview writes full paths into the source folder, while Build
    ''' writes bare names. button1 is button 1's parameter.
    ''' </summary>
    Private Shared Function Ini(dir As String, button1 As String) As String()
        Return {dir & "new-dialog.ico", "New Dialog", dir & "new-dialog.png", "640", "480",
            "True", "btn1", dir & "btn1.png", "12", "375", "100", "40", "Open document", button1,
            "True", "btn2", dir & "btn2.png", "406", "375", "100", "40", "Run program", "help.pdf",
            "True", "btn3", dir & "btn3.png", "512", "375", "100", "40", "Close dialog", "None"}
    End Function

    <Fact>
    Public Sub PreviewWritesIniAndOpensTheDialog()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      editor.btnPreview.PerformClick()
                      Assert.Equal(Ini(Application.StartupPath & "/source/", "https://www.google.com"), File.ReadAllLines("dialog.ini"))
                      Dim preview = Application.OpenForms.OfType(Of WindowsAppCreator.FormPreview)().Single()
                      Assert.Equal("New Dialog", preview.Text)
                      Assert.Equal(New Size(640, 480), preview.Size)
                      Assert.NotNull(preview.BackgroundImage)
                      Assert.Equal(New Rectangle(512, 375, 100, 40), preview.btn3.Bounds)
                      ' The preview blocks the editor until it closes, and inside it a button only
                      ' reports what it would do.
                      Assert.False(editor.Enabled)
                      preview.btn1.PerformClick()
                      Assert.EndsWith(": Open document: https://www.google.com", Shown.Last())
                      preview.Close()
                      Assert.True(editor.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ConfigurationErrorStopsPreviewAndBuild()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      ' Open document with NONE, and later with an empty parameter, is refused for
                      ' button 1 at Preview and at Build.
                      editor.txtBtn1Parameter.Text = "NONE"
                      LoseFocus(editor.txtBtn1Parameter)
                      editor.mnuFilePreview.PerformClick()
                      editor.txtBtn1Parameter.Text = ""
                      LoseFocus(editor.txtBtn1Parameter)
                      editor.mnuFileBuild.PerformClick()
                      Assert.Equal(2, Shown.Count)
                      Assert.All(Shown, Sub(s) Assert.StartsWith("Configuration Error!: Button 1 ", s))
                      ' Neither refusal writes a dialog.ini or opens a preview.
                      Assert.False(File.Exists("dialog.ini"))
                      Assert.False(File.Exists(Application.StartupPath & "/build/dialog.ini"))
                      Assert.Empty(Application.OpenForms.OfType(Of WindowsAppCreator.FormPreview)())
                      ' Hiding button 1 lifts its check, so Preview goes ahead.
                      editor.btnBtn1.Checked = False
                      editor.btnBtn1.PerformClick()
                      editor.btnPreview.PerformClick()
                      Assert.True(File.Exists("dialog.ini"))
                      Application.OpenForms.OfType(Of WindowsAppCreator.FormPreview)().Single().Close()
                      Dim desktop = Environment.GetEnvironmentVariable("HOME") & "/Desktop/"
                      ' Build refuses an empty title, and afterwards the desktop holds only this
                      ' file, so nothing was made or removed.
                      File.WriteAllText(desktop & "keep.txt", "")
                      editor.txtDialogTitleText.Text = ""
                      LoseFocus(editor.txtDialogTitleText)
                      editor.btnBuild.PerformClick()
                      Assert.StartsWith("Configuration Error!: The dialog title names its folder", Shown.Last())
                      Assert.Equal({desktop & "keep.txt"}, Directory.GetFiles(desktop))
                  End Sub)
    End Sub

    <Fact>
    Public Sub BuildCopiesTheDialogToTheDesktop()
        If Spawned() Then Return
        ' A folder named after the starting title already exists, with old.txt in it.
        Dim desktop = Environment.GetEnvironmentVariable("HOME") & "/Desktop/New Dialog"
        Directory.CreateDirectory(desktop)
        File.WriteAllText(desktop & "/old.txt", "")
        Dim build = Application.StartupPath & "/build/"
        Dim names = Function(dir As String) Directory.GetFiles(dir).Select(AddressOf Path.GetFileName).OrderBy(Function(f) f, StringComparer.Ordinal)
        RunEditor(Sub(editor)
                      ' Cancel at Verify Creation stops the build before the build folder gets a
                      ' dialog.ini.
                      Answers.Enqueue(Sub(m) m.DialogResult = DialogResult.Cancel)
                      editor.btnBuild.PerformClick()
                      Assert.False(File.Exists(build & "dialog.ini"))
                      editor.btnBtn2.Checked = False ' what CheckOnClick does on Windows; Mono skips it on an item with a submenu
                      editor.btnBtn2.PerformClick()
                      ' OK and then No at Directory Exists leave the existing folder as it was, so
                      ' old.txt stays.
                      Answers.Enqueue(Sub(m) m.DialogResult = DialogResult.OK)
                      Answers.Enqueue(Sub(m) m.DialogResult = DialogResult.No)
                      editor.mnuFileBuild.PerformClick()
                      Assert.Equal({"old.txt"}, names(desktop))
                      ' With no queued answers, both boxes get their first button. The existing
                      ' folder is replaced, so old.txt is gone and only the built files remain.
                      editor.mnuFileBuild.PerformClick()
                      Dim expected = Ini("", "https://www.google.com")
                      ' Index 14 is button 2's visible line, now False.
                      expected(14) = "False"
                      Assert.Equal(expected, File.ReadAllLines(build & "dialog.ini"))
                      Dim files = {"New Dialog.exe", "btn1.png", "btn2.png", "btn3.png", "dialog.ini", "new-dialog.ico", "new-dialog.png"}
                      Assert.Equal(files, names(build))
                      Assert.Equal(files, names(desktop))
                      ' The program is source/dialog.exe copied byte for byte under the title's
                      ' name.
                      Assert.Equal(File.ReadAllBytes(Application.StartupPath & "/source/dialog.exe"), File.ReadAllBytes(desktop & "/New Dialog.exe"))
                      Assert.Equal({"Verify Creation", "Verify Creation", "Directory Exists", "Verify Creation", "Directory Exists", "App"}, Shown.Select(Function(s) s.Split(":"c)(0)))
                      Assert.StartsWith("App: Your Dialog was built successfully!", Shown.Last())
                      ' After a successful build, closing asks nothing, so Shown stays at six.
                      editor.Close()
                      Assert.Equal(6, Shown.Count)
                  End Sub)
        ' The built program runs from the desktop folder and keeps button 2 hidden.
        Directory.SetCurrentDirectory(desktop)
        RunDialog(Sub(dialog) Assert.False(dialog.btn2.Visible))
    End Sub

    <Fact>
    Public Sub BuiltDialogClosesAndStartsPrograms()
        If Spawned() Then Return
        Dim home = Environment.GetEnvironmentVariable("HOME") & "/"
        For Each script In {"run", "open"}
            ' Each script only touches a .ran file in HOME, so its run leaves a mark.
            File.WriteAllText(home & script, "#!/bin/sh" & vbLf & "touch " & home & script & ".ran" & vbLf)
            Process.Start("chmod", "+x " & home & script).WaitForExit()
        Next
        RunEditor(Sub(editor)
                      editor.mnuBtn1FunctionFunction.SelectedItem = "Run program"
                      editor.txtBtn1Parameter.Text = home & "run"
                      LoseFocus(editor.txtBtn1Parameter)
                      editor.mnuBtn2FunctionFunction.SelectedItem = "Close dialog"
                      editor.mnuBtn3FunctionFunction.SelectedItem = "Open document"
                      editor.txtBtn3Parameter.Text = home & "open"
                      LoseFocus(editor.txtBtn3Parameter)
                      ' Every box during this build is answered by its first button.
                      editor.btnBuild.PerformClick()
                  End Sub)
        Directory.SetCurrentDirectory(home & "Desktop/New Dialog")
        RunDialog(Sub(dialog)
                      dialog.btn1.PerformClick()
                      dialog.btn3.PerformClick()
                      ' Started programs run on their own, so the message loop is pumped until
                      ' both marks appear.
                      WaitFor(Function() File.Exists(home & "run.ran") AndAlso File.Exists(home & "open.ran"))
                      dialog.btn2.PerformClick()
                      Assert.True(dialog.IsDisposed)
                  End Sub)
    End Sub
End Class

''' <summary>
''' Drives the editor form through its menu items and buttons and checks what it shows, stores and
''' writes. Every test but the help-file check first calls Spawned. In the test runner, Spawned
''' reruns the same test in a child process and returns True, so RunEditor and the body run only in
''' the child. Modal windows are answered from Answers in order, or else by their first button, and
''' each one's caption and text is added to Shown. Preview writes dialog.ini to the working folder,
''' so tests read that file to see what the editor keeps.
''' </summary>
Public Class EditTests
    <Fact>
    Public Sub HelpFileStandsBesideTheEditor()
        ' Without Spawned this runs in the test runner and reads help.pdf from beside the test
        ' assembly. The PDF is read as text, so each heading is found only if the file stores it
        ' as plain characters.
        Dim help = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "help.pdf"))
        Assert.StartsWith("%PDF-", help)
        For Each item In {"Dialog properties", "Button properties", "Show or hide grid", "Snap to grid", "Preview Dialog", "Build Dialog", "File:", "View:", "Options:", "Help:"}
            Assert.Contains(item, help)
        Next
    End Sub

    <Fact>
    Public Sub AboutOpensCentredAndDisablesTheEditorUntilClosed()
        ' Spawned returns True in the runner once the child has passed this same test; in the
        ' child it returns False and the test goes on.
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      editor.mnuHelpAbout.PerformClick()
                      ' PerformClick has returned while About is still listed in OpenForms, so
                      ' About is not held in a modal loop; the Enabled check below shows the
                      ' editor is blocked another way.
                      Dim about = Application.OpenForms.OfType(Of WindowsAppCreator.FormAbout)().Single()
                      ' About must be centred on the editor, with CInt rounding halves to even.
                      ' For example, Left 100, Width 640 and an About Width of 301 give 100 + 320
                      ' − 150.5 = 269.5, which becomes 270.
                      Assert.Equal(CInt(editor.Left + editor.Width / 2 - about.Width / 2), about.Left)
                      Assert.Equal(CInt(editor.Top + editor.Height / 2 - about.Height / 2), about.Top)
                      Assert.False(editor.Enabled)
                      about.btnClose.PerformClick()
                      ' Closing through btnClose must both dispose About and give the editor back.
                      Assert.True(about.IsDisposed)
                      Assert.True(editor.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub DialogPropertiesSetIconImageAndTitle()
        If Spawned() Then Return
        ' Not in the working folder, where the chooser opens: Mono's chooser deadlocks when Open is
        ' clicked while it still makes thumbnails of the images it lists.
        Dim dir = Directory.CreateDirectory("chosen").FullName & "/"
        File.Copy(Application.StartupPath & "/source/new-dialog.ico", dir & "other.ico")
        ' The image is 3 × 2 so that the Size check below proves this file became the background.
        Using image As New Bitmap(3, 2)
            image.Save(dir & "other.png", Imaging.ImageFormat.Png)
        End Using
        RunEditor(Sub(editor)
                      Dim before = editor.Icon
                      ' The chooser is a modal form, and the Host timer hands it to this answer,
                      ' which types the path and presses Open.
                      Answers.Enqueue(Sub(chooser) Choose(editor, chooser, dir & "other.ico"))
                      editor.btnDialogIcon.PerformClick()
                      ' Only identity is checked, so any new Icon object passes.
                      Assert.NotSame(before, editor.Icon)
                      Answers.Enqueue(Sub(chooser) Choose(editor, chooser, dir & "other.png"))
                      editor.btnDialogImage.PerformClick()
                      Assert.Equal(New Size(3, 2), editor.BackgroundImage.Size)
                      editor.btnDialog.PerformClick()
                      Assert.Equal("New Dialog", editor.txtDialogTitleText.Text)
                      editor.txtDialogTitleText.Text = "Other"
                      ' A title typed into the box reaches the form only when the box loses focus.
                      LoseFocus(editor.txtDialogTitleText)
                      Assert.Equal("Other", editor.Text)
                      editor.btnPreview.PerformClick()
                      ' The first three lines of dialog.ini are the icon path, the title and the
                      ' image path, in that order.
                      Assert.Equal({dir & "other.ico", "Other", dir & "other.png"}, File.ReadAllLines("dialog.ini").Take(3))
                      Application.OpenForms.OfType(Of WindowsAppCreator.FormPreview)().Single().Close()
                      ' With the image moved away, preview and build each fail with an error box,
                      ' and the editor must be enabled again after the failed preview.
                      File.Move(dir & "other.png", dir & "moved.png")
                      editor.btnPreview.PerformClick()
                      Assert.StartsWith("Preview Error!: Sorry, the preview could not be shown.", Shown.Last())
                      Assert.True(editor.Enabled)
                      editor.btnBuild.PerformClick()
                      Assert.StartsWith("Build Error!: Sorry, the dialog could not be built.", Shown.Last())
                      File.Move(dir & "moved.png", dir & "other.png")
                      editor.btnPreview.PerformClick()
                      ' The Visible filter stops a preview form that is still listed in OpenForms
                      ' but not shown from breaking Single.
                      Dim preview = Application.OpenForms.OfType(Of WindowsAppCreator.FormPreview)().Single(Function(p) p.Visible)
                      Assert.Equal("Other", preview.Text)
                      preview.Close()
                      ' Closing an editor that has only previewed asks Verify Exit, and with no
                      ' queued answer that box gets its first button.
                      editor.Close()
                      Assert.StartsWith("Verify Exit: You have not built this dialog.", Shown.Last())
                  End Sub)
    End Sub

    ''' <summary>
    ''' Types the path into the chooser and clicks its Open button through FileDialog's private
    ''' fields. These names belong to the FileDialog of the runtime the child is started on, mono.
    ''' Where a name is absent, GetField returns Nothing and GetValue throws.
    ''' </summary>
    Private Shared Sub Choose(editor As WindowsAppCreator.FormDialog, chooser As Form, file As String)
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(editor.OpenFileDialog)
        field("fileNameComboBox").Text = file
        field("openSaveButton").PerformClick()
    End Sub

    <Fact>
    Public Sub ButtonPropertiesHideShowAndKeepFunctionAndParameter()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      editor.btnBtn2.Checked = False ' what CheckOnClick does on Windows; Mono skips it on an item with a submenu
                      editor.btnBtn2.PerformClick()
                      ' Unticking button 2 hides it and greys its image, function and parameter
                      ' items, and ticking it again restores all four.
                      Assert.False(editor.btn2.Visible OrElse editor.mnuBtn2Image.Enabled OrElse editor.mnuBtn2Function.Enabled OrElse editor.mnuBtn2Parameter.Enabled)
                      editor.btnBtn2.Checked = True
                      editor.btnBtn2.PerformClick()
                      Assert.True(editor.btn2.Visible AndAlso editor.mnuBtn2Image.Enabled AndAlso editor.mnuBtn2Function.Enabled AndAlso editor.mnuBtn2Parameter.Enabled)
                      ' Button 3 gets Open document with an empty parameter, committed by
                      ' LostFocus. More text is then typed but never committed.
                      editor.mnuBtn3FunctionFunction.SelectedItem = "Open document"
                      editor.txtBtn3Parameter.Text = ""
                      LoseFocus(editor.txtBtn3Parameter)
                      editor.txtBtn3Parameter.Text = "typed, not left"
                      ' btnButtons reloads the boxes from the stored values. The uncommitted text
                      ' is gone, the empty parameter comes back as None, and buttons 1 and 2 keep
                      ' their starting settings.
                      editor.btnButtons.PerformClick()
                      Assert.Equal({"Open document", "https://www.google.com", "Run program", "help.pdf", "Open document", "None"},
                                   {editor.mnuBtn1FunctionFunction.Text, editor.txtBtn1Parameter.Text, editor.mnuBtn2FunctionFunction.Text,
                                    editor.txtBtn2Parameter.Text, editor.mnuBtn3FunctionFunction.Text, editor.txtBtn3Parameter.Text})
                  End Sub)
    End Sub

    <Fact>
    Public Sub SnapRoundsHalvesToEvenOnTheChosenGridSize()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      ' The expected values fit a starting grid of 10. Here 15 and 25 are 1.5 and
                      ' 2.5 cells, and rounding to even sends both to 2, so both become 20.
                      editor.btn1.Left = 15
                      editor.btn2.Left = 25
                      editor.btnSnapGrid.PerformClick()
                      ' Top 375 is 37.5 cells, which rounds to 38, giving 380; btn3's left of 512
                      ' is 51.2 cells, giving 510.
                      Assert.Equal({20, 380, 20, 510, 380}, {editor.btn1.Left, editor.btn1.Top, editor.btn2.Left, editor.btn3.Left, editor.btn3.Top})
                      editor.mnuGridLarge.PerformClick()
                      Assert.False(editor.mnuGridSmall.Checked OrElse editor.mnuGridMedium.Checked)
                      ' The values below fit a large grid of 30: 20/30 rounds to 1 and 380/30 ≈
                      ' 12.67 rounds to 13, giving 30 and 390.
                      editor.btnSnapGrid.PerformClick()
                      ' 44/30 ≈ 1.47 rounds down to 1, so btn2 goes to 30.
                      editor.btn2.Left = 44
                      editor.btnSnapGrid.PerformClick()
                      Assert.Equal({30, 390, 30}, {editor.btn1.Left, editor.btn1.Top, editor.btn2.Left})
                      editor.btnPreview.PerformClick()
                      Assert.Equal({"30", "390"}, File.ReadAllLines("dialog.ini").Skip(8).Take(2))
                  End Sub)
    End Sub

    <Fact>
    Public Sub CanvasDrawsTheGridShowsButtonsAndTakesTheWindowSize()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      editor.btnShowGrid.PerformClick()
                      editor.mnuGridMedium.PerformClick()
                      ' Choosing one grid size unticks the other two.
                      Assert.False(editor.mnuGridSmall.Checked OrElse editor.mnuGridLarge.Checked)
                      Using canvas As New Bitmap(50, 50), g = Graphics.FromImage(canvas)
                          g.Clear(Color.White)
                          ' OnPaint is called directly onto a 50 × 50 bitmap; point (20, 20) must
                          ' lie on a grid mark and point (10, 10) must not.
                          Raise(editor, "OnPaint", New PaintEventArgs(g, New Rectangle(0, 0, 50, 50)))
                          Assert.NotEqual(Color.White.ToArgb(), canvas.GetPixel(20, 20).ToArgb())
                          Assert.Equal(Color.White.ToArgb(), canvas.GetPixel(10, 10).ToArgb())
                      End Using
                      Raise(editor.btn1, "OnMouseHover", EventArgs.Empty)
                      ' Hovering a button puts its name, location and size in the status strip.
                      Assert.Equal("Name: btn btn1   |   Location: 12 ,375   |   Size: 100 x 40", editor.lblStatus.Text)
                      editor.Size = New Size(500, 400)
                      Raise(editor, "OnResizeEnd", EventArgs.Empty)
                      Assert.Contains("Size: 500 x 400", editor.lblStatus.Text)
                      editor.btnPreview.PerformClick()
                      Assert.Equal({"500", "400"}, File.ReadAllLines("dialog.ini").Skip(3).Take(2))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ViewHidesAndShowsToolbarAndStatusStrip()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      editor.mnuViewFullView.PerformClick()
                      ' Full view hides both strips and gives its message only once; Shown.Single
                      ' shows that no box appears on leaving full view.
                      Assert.EndsWith(": Press F12 to return to normal view.", Shown.Single())
                      Assert.False(editor.MainToolStrip.Visible OrElse editor.StatusStrip.Visible)
                      ' Turning the status strip off during full view keeps it hidden on return,
                      ' while the toolbar comes back.
                      editor.mnuViewStatusStrip.PerformClick()
                      editor.mnuViewFullView.PerformClick()
                      Assert.True(editor.MainToolStrip.Visible)
                      Assert.False(editor.StatusStrip.Visible)
                      editor.mnuViewStatusStrip.PerformClick()
                      Assert.True(editor.StatusStrip.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksBeforeABuild()
        If Spawned() Then Return
        RunEditor(Sub(editor)
                      ' On Windows a key typed in a menu's text box reaches the form's shortcuts; Ctrl+X must cut there.
                      Dim keys = GetType(Control).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                      ' &H100 is WM_KEYDOWN. ProcessCmdKey must return False for Ctrl+X so the key
                      ' goes on to the text box and cuts.
                      Assert.False(keys.Invoke(editor, {Message.Create(editor.Handle, &H100, IntPtr.Zero, IntPtr.Zero), Windows.Forms.Keys.Control Or Windows.Forms.Keys.X}))
                      ' Answering No keeps the editor open. The second exit has no queued answer,
                      ' so its first button is pressed and the editor closes.
                      Answers.Enqueue(Sub(m) m.DialogResult = DialogResult.No)
                      editor.mnuFileExit.PerformClick()
                      Assert.True(editor.Visible)
                      editor.mnuFileExit.PerformClick()
                      Assert.True(editor.IsDisposed)
                      Assert.Equal(2, Shown.Count)
                      Assert.All(Shown, Sub(s) Assert.StartsWith("Verify Exit: You have not built this dialog.", s))
                  End Sub)
    End Sub
End Class

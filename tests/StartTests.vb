''' <summary>
''' Checks the editor's starting title, size and status text, and that starting the editor empties
''' the build folder. It then checks that the built dialog program takes its title, size and buttons
''' from a hand-written dialog.ini in the working folder.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub EditorStartsWithItsDefaultsAndEmptiesBuild()
        If Spawned() Then Return
        ' A leftover file in build must be gone once the editor is up.
        File.WriteAllText(Application.StartupPath & "/build/left.txt", "old")
        RunEditor(Sub(editor)
                      Assert.Equal("New Dialog", editor.Text)
                      Assert.Equal(New Size(640, 480), editor.Size)
                      Assert.Equal("Name: Dialog   |   Title: New Dialog   |   Size: 640 x 480   |   Image: new-dialog.png", editor.lblStatus.Text)
                      Assert.False(File.Exists(Application.StartupPath & "/build/left.txt"))
                  End Sub)
    End Sub
End Class

Public Class DialogProgramTests
    <Fact>
    Public Sub DialogShowsWhatItsIniDescribes()
        If Spawned() Then Return
        ' The dialog program runs from the working folder, so the source files named in its
        ' dialog.ini are copied there.
        For Each f In Directory.GetFiles(Application.StartupPath & "/source")
            File.Copy(f, Path.GetFileName(f))
        Next
        ' Button 2's False line hides it; button 3's left, top, width and height are 200, 150, 60
        ' and 50.
        File.WriteAllText("dialog.ini", String.Join(vbCrLf,
            "new-dialog.ico", "Hello", "new-dialog.png", "400", "300",
            "True", "btn1", "btn1.png", "10", "20", "80", "30", "Close dialog", "None",
            "False", "btn2", "btn2.png", "100", "20", "80", "30", "Run program", "x",
            "True", "btn3", "btn3.png", "200", "150", "60", "50", "Close dialog", "None"))
        RunDialog(Sub(dialog)
                      Assert.Equal("Hello", dialog.Text)
                      Assert.Equal(New Size(400, 300), dialog.Size)
                      Assert.True(dialog.btn1.Visible)
                      Assert.False(dialog.btn2.Visible)
                      Assert.Equal(New Rectangle(200, 150, 60, 50), dialog.btn3.Bounds)
                  End Sub)
    End Sub
End Class

' Edits the layout of a generated dialog: a titled window with an icon, a stretched background
' image and three image buttons, each with a function name and a parameter. The settings live in
' the form's fields. File pickers, focus-loss handlers, combo boxes and mouse drags on the buttons
' write to those fields, and the status label echoes them. Preview and Build both require every
' visible button whose function isn't "Close dialog" to have a parameter, then write the same 32
' settings lines as dialog.ini. Build then fills the build folder with a renamed dialog.exe plus
' the chosen icon and images, and copies that folder to a desktop folder named by the title.
Namespace WindowsAppCreator
Public Class FormDialog
    ''' <summary>
    ''' Offset from the button's origin to the mouse, taken when a drag starts, so a moved button
    ''' keeps the point under the cursor that was grabbed.
    ''' </summary>
    Dim hDiff As Integer
    Dim vDiff As Integer
    ''' <summary>
    ''' The last button that was dragged or resized; it is set at the end of each drag.
    ''' </summary>
    Dim lastSender As Control
    ''' <summary>
    ''' showGrid only affects painting; snapGrid also makes every finished drag realign the buttons.
    ''' </summary>
    Dim showGrid As Boolean
    Dim snapGrid As Boolean
    Dim gridSize As Integer = 10
    Dim fullView As Boolean
    ''' <summary>
    ''' Set once a build gets past its copy step; while it is False, closing the form asks for
    ''' confirmation.
    ''' </summary>
    Dim buildFlag As Boolean
    ''' <summary>
    ''' Default assets are looked up beside the running executable; Windows accepts both the "/" and
    ''' "\" separators used in these paths.
    ''' </summary>
    Dim sourceDir As String = Application.StartupPath & "/source"
    Dim buildDir As String = Application.StartupPath & "\build"
    ''' <summary>
    ''' Shared holder for message-box answers, reused by closing, build confirmation and overwrite
    ''' prompts.
    ''' </summary>
    Dim sure As MsgBoxResult
    ''' <summary>
    ''' Dialog settings start at these defaults and are written to dialog.ini in this order: icon,
    ''' title, image, width, height.
    ''' </summary>
    Dim dlgIcon As String = sourceDir & "/new-dialog.ico"
    Dim dlgTitle As String = "New Dialog"
    Dim dlgImage As String = sourceDir & "/new-dialog.png"
    Dim dlgWidth As Integer = 640
    Dim dlgHeight As Integer = 480
    ''' <summary>
    ''' Each button has nine settings, written to dialog.ini in this order: show, name, image, left,
    ''' top, width, height, function, parameter.
    ''' </summary>
    Dim btn1Show As Boolean = True
    Dim btn1Name As String = "btn1"
    Dim btn1Image As String = sourceDir & "/btn1.png"
    Dim btn1Left As Integer = 12
    Dim btn1Top As Integer = 375
    Dim btn1width As Integer = 100
    Dim btn1height As Integer = 40
    ''' <summary>
    ''' Function strings must match a combo-box item exactly, because btnButtons_Click selects by
    ''' exact text and the validation compares against the literal "Close dialog".
    ''' </summary>
    Dim btn1function As String = "Open document"
    Dim btn1Parameter As String = "https://www.google.com"
    Dim btn2Show As Boolean = True
    Dim btn2Name As String = "btn2"
    Dim btn2Image As String = sourceDir & "/btn2.png"
    Dim btn2Left As Integer = 406
    Dim btn2Top As Integer = 375
    Dim btn2width As Integer = 100
    Dim btn2height As Integer = 40
    Dim btn2function As String = "Run program"
    Dim btn2Parameter As String = "help.pdf"
    Dim btn3Show As Boolean = True
    Dim btn3Name As String = "btn3"
    Dim btn3Image As String = sourceDir & "/btn3.png"
    Dim btn3Left As Integer = 512
    Dim btn3Top As Integer = 375
    Dim btn3width As Integer = 100
    Dim btn3height As Integer = 40
    Dim btn3function As String = "Close dialog"
    Dim btn3Parameter As String = "None"

    ''' <summary>
    ''' Fires repeatedly while the edge is dragged. It reports the live size, but dlgWidth and
    ''' dlgHeight change only in ResizeEnd.
    ''' </summary>
    Private Sub FormDialog_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Application.DoEvents()

        ' Maximising or minimising is undone at once, so the edited size is always the real window
        ' size.
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
        lblStatus.Text = "Title: " & dlgTitle & "              Size: " & Me.Width & " x " & Me.Height & "              Image: " & System.IO.Path.GetFileName(dlgImage)
    End Sub

    ''' <summary>
    ''' Commits the final size once the user stops dragging the edge; this is what Preview and Build
    ''' write out.
    ''' </summary>
    Private Sub FormDialog_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        dlgWidth = Me.Width
        dlgHeight = Me.Height
    End Sub

    ''' <summary>
    ''' Only an unbuilt session prompts; answering No cancels the close and keeps all settings.
    ''' </summary>
    Private Sub FormDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not buildFlag Then
            sure = MsgBox("You have not built this dialog. All settings will be lost." & vbNewLine & "Are you sure you want to exit?", MsgBoxStyle.YesNo, "Verify Exit")
            If sure = MsgBoxResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub FormDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Double buffer the form to reduce flicker
        Me.DoubleBuffered = True

        EmptyBuildDir()

        ' The images are read from the default asset files. A missing or unreadable file throws
        ' here and aborts Load.
        Me.Icon = New Drawing.Icon(dlgIcon)
        Me.Text = dlgTitle
        Me.BackgroundImage = Drawing.Image.FromFile(dlgImage)
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.Size = New Size(dlgWidth, dlgHeight)
        ' Only the horizontal position comes from the fields; the vertical position stays as set
        ' in the form's design.
        btn1.Location = New System.Drawing.Point(btn1Left, btn1.Top)
        btn1.Size = New System.Drawing.Size(btn1width, btn1height)
        btn1.Image = Drawing.Image.FromFile(btn1Image)
        btn2.Location = New System.Drawing.Point(btn2Left, btn2.Top)
        btn2.Size = New System.Drawing.Size(btn2width, btn2height)
        btn2.Image = Drawing.Image.FromFile(btn2Image)
        btn3.Location = New System.Drawing.Point(btn3Left, btn3.Top)
        btn3.Size = New System.Drawing.Size(btn3width, btn3height)
        btn3.Image = Drawing.Image.FromFile(btn3Image)

        lblStatus.Text = "Name: Dialog   |   Title: " & dlgTitle & "   |   Size: " & dlgWidth & " x " & dlgHeight & "   |   Image: " & System.IO.Path.GetFileName(dlgImage)
    End Sub

    ''' <summary>
    ''' Directory.GetFiles throws if the folder is missing, and a locked file makes Delete throw;
    ''' neither caller catches either exception.
    ''' </summary>
    Private Sub EmptyBuildDir()
        Dim f As String
        ' Load and Build need the build folder to exist. Only its top-level files are removed;
        ' subfolders stay.
        For Each f In IO.Directory.GetFiles(buildDir, "*.*", IO.SearchOption.TopDirectoryOnly)
            IO.File.Delete(f)
        Next
    End Sub

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
        End If
    End Sub

    ''' <summary>
    ''' Hovering over the form's background restores the dialog summary after button details have
    ''' been shown.
    ''' </summary>
    Private Sub Me_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

        lblStatus.Text = "Name: Dialog   |   Title: " & dlgTitle & "   |   Size: " & dlgWidth & " x " & dlgHeight & "   |   Image: " & System.IO.Path.GetFileName(dlgImage)

    End Sub

    ''' <summary>
    ''' The grid is drawn only inside the area being repainted, in cells of gridSize pixels (10, 20
    ''' or 30).
    ''' </summary>
    Private Sub Me_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        If showGrid Then
            ControlPaint.DrawGrid(e.Graphics, e.ClipRectangle, New Size(gridSize, gridSize), Color.White)
        End If

    End Sub

    ''' <summary>
    ''' The picker is reset each time because it is shared with the background and button image
    ''' pickers.
    ''' </summary>
    Private Sub btnDialogIcon_Click(sender As Object, e As EventArgs) Handles btnDialogIcon.Click
        With OpenFileDialog
            .Title = "Select dialog icon..."
            .Filter = "Icon files|*.ico"
            .FileName = Nothing
        End With

        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            dlgIcon = OpenFileDialog.FileName
            ' The icon file is read immediately, so an invalid .ico throws here after dlgIcon has
            ' already changed.
            Me.Icon = New Drawing.Icon(dlgIcon)
        End If
    End Sub

    ''' <summary>
    ''' The title is committed only when the text box loses focus, so typing alone changes neither
    ''' the caption nor dlgTitle.
    ''' </summary>
    Private Sub txtDialogTitleText_LostFocus(sender As Object, e As EventArgs) Handles txtDialogTitleText.LostFocus
        dlgTitle = txtDialogTitleText.Text
        Me.Text = dlgTitle
    End Sub

    Private Sub btnDialogImage_Click(sender As Object, e As EventArgs) Handles btnDialogImage.Click
        With OpenFileDialog
            .Title = "Select dialog background image..."
            .Filter = "Image files|*.bmp;*.gif;*.jpg;*.png"
            .FileName = Nothing
        End With

        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            dlgImage = OpenFileDialog.FileName
            ' Image.FromFile keeps its file open until the image is disposed, so the old image is
            ' disposed once the new one is in place.
            Dim oldImage As Drawing.Image = Me.BackgroundImage
            Me.BackgroundImage = Drawing.Image.FromFile(dlgImage)
            oldImage.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Loads the current settings into the button editors. Setting SelectedIndex raises
    ''' SelectedIndexChanged, which writes the same function string back into its field.
    ''' </summary>
    Private Sub btnButtons_Click(sender As Object, e As EventArgs) Handles btnButtons.Click
        mnuBtn1FunctionFunction.SelectedIndex = mnuBtn1FunctionFunction.FindStringExact(btn1function)
        txtBtn1Parameter.Text = btn1Parameter

        mnuBtn2FunctionFunction.SelectedIndex = mnuBtn2FunctionFunction.FindStringExact(btn2function)
        txtBtn2Parameter.Text = btn2Parameter

        mnuBtn3FunctionFunction.SelectedIndex = mnuBtn3FunctionFunction.FindStringExact(btn3function)
        txtBtn3Parameter.Text = btn3Parameter
    End Sub

    ''' <summary>
    ''' Visibility and the related menu items follow the checkbox together. Preview and Build test
    ''' btn1.Visible, so hiding a button also exempts it from parameter validation.
    ''' </summary>
    Private Sub btnBtn1_Click(sender As Object, e As EventArgs) Handles btnBtn1.Click
        btn1Show = btnBtn1.Checked

        btn1.Visible = btn1Show
        mnuBtn1Image.Enabled = btn1Show
        mnuBtn1Function.Enabled = btn1Show
        mnuBtn1Parameter.Enabled = btn1Show
    End Sub

    Private Sub btnBtn2_Click(sender As Object, e As EventArgs) Handles btnBtn2.Click
        btn2Show = btnBtn2.Checked

        btn2.Visible = btn2Show
        mnuBtn2Image.Enabled = btn2Show
        mnuBtn2Function.Enabled = btn2Show
        mnuBtn2Parameter.Enabled = btn2Show
    End Sub

    Private Sub btnBtn3_Click(sender As Object, e As EventArgs) Handles btnBtn3.Click
        btn3Show = btnBtn3.Checked

        btn3.Visible = btn3Show
        mnuBtn3Image.Enabled = btn3Show
        mnuBtn3Function.Enabled = btn3Show
        mnuBtn3Parameter.Enabled = btn3Show
    End Sub

    ''' <summary>
    ''' Stores the selected item's text, which becomes the function line for this button in
    ''' dialog.ini.
    ''' </summary>
    Private Sub mnuBtn1FunctionFunction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mnuBtn1FunctionFunction.SelectedIndexChanged
        btn1function = mnuBtn1FunctionFunction.SelectedItem.ToString()
    End Sub

    Private Sub mnuBtn2FunctionFunction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mnuBtn2FunctionFunction.SelectedIndexChanged
        btn2function = mnuBtn2FunctionFunction.SelectedItem.ToString()
    End Sub

    Private Sub mnuBtn3FunctionFunction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mnuBtn3FunctionFunction.SelectedIndexChanged
        btn3function = mnuBtn3FunctionFunction.SelectedItem.ToString()
    End Sub

    ''' <summary>
    ''' An empty box is stored as "None"; in VB a String compared to Nothing is also True for "".
    ''' Validation treats "None" in any case as no parameter.
    ''' </summary>
    Private Sub txtBtn1Parameter_LostFocus(sender As Object, e As EventArgs) Handles txtBtn1Parameter.LostFocus
        btn1Parameter = txtBtn1Parameter.Text
        If btn1Parameter = Nothing Then
            btn1Parameter = "None"
        End If
    End Sub

    Private Sub txtBtn2Parameter_LostFocus(sender As Object, e As EventArgs) Handles txtBtn2Parameter.LostFocus
        btn2Parameter = txtBtn2Parameter.Text
        If btn2Parameter = Nothing Then
            btn2Parameter = "None"
        End If
    End Sub

    Private Sub txtBtn3Parameter_LostFocus(sender As Object, e As EventArgs) Handles txtBtn3Parameter.LostFocus
        btn3Parameter = txtBtn3Parameter.Text
        If btn3Parameter = Nothing Then
            btn3Parameter = "None"
        End If
    End Sub

    ''' <summary>
    ''' Refresh forces a full repaint, so Me_Paint draws or omits the grid at once.
    ''' </summary>
    Private Sub btnShowGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowGrid.Click
        ' Toggle grid canvas from display
        showGrid = btnShowGrid.Checked
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Turning snapping on aligns the buttons once now; after that, each finished drag calls
    ''' Snap2Grid again.
    ''' </summary>
    Private Sub btnSnapGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSnapGrid.Click
        ' Snap controls to grid
        snapGrid = btnSnapGrid.Checked
        If snapGrid Then
            Snap2Grid()
        End If
    End Sub

    ''' <summary>
    ''' Moves every control tagged "btn" to the nearest grid point, then copies all three buttons'
    ''' positions into the fields written to dialog.ini.
    ''' </summary>
    Private Sub Snap2Grid()
        Dim ctrl As Control
        Dim ctrlX, ctrlY As Integer
        For Each ctrl In Me.Controls
            If ctrl.Tag = "btn" Then
                ' "/" is floating-point division, and storing the result in an Integer rounds half
                ' to even. With grid 10, Left 406 gives 40.6, so 41 and 410; Top 375 gives 37.5,
                ' so 38 and 380.
                ctrlX = ctrl.Left / (gridSize)
                ctrlY = ctrl.Top / (gridSize)
                ctrl.Left = ctrlX * gridSize
                ctrl.Top = ctrlY * gridSize
            End If
        Next
        ' Width and height are not touched, so only the position fields need refreshing.
        btn1Left = btn1.Left
        btn1Top = btn1.Top
        btn2Left = btn2.Left
        btn2Top = btn2.Top
        btn3Left = btn3.Left
        btn3Top = btn3.Top
    End Sub

    ''' <summary>
    ''' Preview and Build share this rule: a visible button with any function other than "Close
    ''' dialog" needs a parameter that is neither empty nor "none" in any case. The first failing
    ''' button stops the action with a message.
    ''' </summary>
    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click, mnuFilePreview.Click
        ' Validate inputs
        If btn1.Visible Then
            If btn1function <> "Close dialog" Then
                If LCase(btn1Parameter) = "none" Or btn1Parameter = Nothing Then
                    MsgBox("Button 1 is set to Show and has a function of '" & btn1function & "', but has no parameter. You can hide Button 1 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If
        If btn2.Visible Then
            If btn2function <> "Close dialog" Then
                If LCase(btn2Parameter) = "none" Or btn2Parameter = Nothing Then
                    MsgBox("Button 2 is set to Show and has a function of '" & btn2function & "', but has no parameter. You can hide Button 2 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If
        If btn3.Visible Then
            If btn3function <> "Close dialog" Then
                If LCase(btn3Parameter) = "none" Or btn3Parameter = Nothing Then
                    MsgBox("Button 3 is set to Show and has a function of '" & btn3function & "', but has no parameter. You can hide Button 3 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If

        ' Create .ini file
        FileOpen(10, "dialog.ini", OpenMode.Output)
        ' The reader depends on line order. There are 32 lines: 5 for the dialog, then 9 per
        ' button, each ended by CRLF except the last.
        Print(10, dlgIcon & vbCrLf)
        Print(10, dlgTitle & vbCrLf)
        Print(10, dlgImage & vbCrLf)
        Print(10, dlgWidth & vbCrLf)
        Print(10, dlgHeight & vbCrLf)
        Print(10, btn1Show & vbCrLf)
        Print(10, btn1Name & vbCrLf)
        Print(10, btn1Image & vbCrLf)
        Print(10, btn1Left & vbCrLf)
        Print(10, btn1Top & vbCrLf)
        Print(10, btn1width & vbCrLf)
        Print(10, btn1height & vbCrLf)
        Print(10, btn1function & vbCrLf)
        Print(10, btn1Parameter & vbCrLf)
        Print(10, btn2Show & vbCrLf)
        Print(10, btn2Name & vbCrLf)
        Print(10, btn2Image & vbCrLf)
        Print(10, btn2Left & vbCrLf)
        Print(10, btn2Top & vbCrLf)
        Print(10, btn2width & vbCrLf)
        Print(10, btn2height & vbCrLf)
        Print(10, btn2function & vbCrLf)
        Print(10, btn2Parameter & vbCrLf)
        Print(10, btn3Show & vbCrLf)
        Print(10, btn3Name & vbCrLf)
        Print(10, btn3Image & vbCrLf)
        Print(10, btn3Left & vbCrLf)
        Print(10, btn3Top & vbCrLf)
        Print(10, btn3width & vbCrLf)
        Print(10, btn3height & vbCrLf)
        Print(10, btn3function & vbCrLf)
        Print(10, btn3Parameter)
        FileClose(10)

        ' Show dialog test
        FormPreview.Show()
    End Sub

    ''' <summary>
    ''' Validation, confirmation, emptying the build folder, writing dialog.ini, copying files and
    ''' copying to the desktop run in that order; any message-box exit leaves the later steps
    ''' undone.
    ''' </summary>
    Private Sub btnBuild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileBuild.Click, btnBuild.Click
        ' Validate inputs
        If btn1.Visible Then
            If btn1function <> "Close dialog" Then
                If LCase(btn1Parameter) = "none" Or btn1Parameter = Nothing Then
                    MsgBox("Button 1 is set to Show and has a function of '" & btn1function & "', but has no parameter. You can hide Button 1 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If
        If btn2.Visible Then
            If btn2function <> "Close dialog" Then
                If LCase(btn2Parameter) = "none" Or btn2Parameter = Nothing Then
                    MsgBox("Button 2 is set to Show and has a function of '" & btn2function & "', but has no parameter. You can hide Button 2 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If
        If btn3.Visible Then
            If btn3function <> "Close dialog" Then
                If LCase(btn3Parameter) = "none" Or btn3Parameter = Nothing Then
                    MsgBox("Button 3 is set to Show and has a function of '" & btn3function & "', but has no parameter. You can hide Button 3 or assign a parameter to it's function." & vbNewLine & vbNewLine & "See the help file for more information.", MsgBoxStyle.OkOnly, "Configuration Error!")
                    Exit Sub
                End If
            End If
        End If
        ' The title names the desktop folder that Yes below deletes, so it must be a folder name:
        ' not empty, not only dots or spaces (Windows drops those) and not a path.
        If dlgTitle.Trim(" "c, "."c) = "" Or dlgTitle.IndexOfAny({"\"c, "/"c}) >= 0 Then
            MsgBox("The dialog title names its folder on your desktop, so it can't be empty or only dots, or hold \ or /.", MsgBoxStyle.OkOnly, "Configuration Error!")
            Exit Sub
        End If

        ' Cancel returns before buildFlag is set or any file is touched.
        sure = MsgBox("New Dialog is ready to create " & dlgTitle & " on your desktop." & vbNewLine & "Select Ok to continue, or Cancel to go back and make changes.", MsgBoxStyle.OkCancel, "Verify Creation")
        If sure = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' The flag is set before any file work; a copy that fails clears it again.
        buildFlag = True

        ' Empty the build folder as Load does, so it holds only this build's files.
        EmptyBuildDir()

        ' Create .ini file
        FileOpen(10, buildDir & "\dialog.ini", OpenMode.Output)
        Print(10, IO.Path.GetFileName(dlgIcon) & vbCrLf)
        Print(10, dlgTitle & vbCrLf)
        Print(10, IO.Path.GetFileName(dlgImage) & vbCrLf)
        Print(10, dlgWidth & vbCrLf)
        Print(10, dlgHeight & vbCrLf)
        Print(10, btn1Show & vbCrLf)
        Print(10, btn1Name & vbCrLf)
        Print(10, IO.Path.GetFileName(btn1Image) & vbCrLf)
        Print(10, btn1Left & vbCrLf)
        Print(10, btn1Top & vbCrLf)
        Print(10, btn1width & vbCrLf)
        Print(10, btn1height & vbCrLf)
        Print(10, btn1function & vbCrLf)
        Print(10, btn1Parameter & vbCrLf)
        Print(10, btn2Show & vbCrLf)
        Print(10, btn2Name & vbCrLf)
        Print(10, IO.Path.GetFileName(btn2Image) & vbCrLf)
        Print(10, btn2Left & vbCrLf)
        Print(10, btn2Top & vbCrLf)
        Print(10, btn2width & vbCrLf)
        Print(10, btn2height & vbCrLf)
        Print(10, btn2function & vbCrLf)
        Print(10, btn2Parameter & vbCrLf)
        Print(10, btn3Show & vbCrLf)
        Print(10, btn3Name & vbCrLf)
        Print(10, IO.Path.GetFileName(btn3Image) & vbCrLf)
        Print(10, btn3Left & vbCrLf)
        Print(10, btn3Top & vbCrLf)
        Print(10, btn3width & vbCrLf)
        Print(10, btn3height & vbCrLf)
        Print(10, btn3function & vbCrLf)
        Print(10, btn3Parameter)
        FileClose(10)

        ' Copy required files to the build dir
        Try
            ' The dialog program is copied under the title's name; the title check above keeps
            ' this a single file name inside the build folder.
            FileIO.FileSystem.CopyFile(sourceDir & "\dialog.exe", buildDir & "\" & dlgTitle & ".exe")
            ' CopyFile without overwrite throws if the target exists, so two chosen files with the
            ' same name collide here, as does a chosen file that is gone; the build then stops.
            FileIO.FileSystem.CopyFile(dlgIcon, buildDir & "\" & IO.Path.GetFileName(dlgIcon))
            FileIO.FileSystem.CopyFile(dlgImage, buildDir & "\" & IO.Path.GetFileName(dlgImage))
            ' Every button's image is copied, because the dialog program loads hidden buttons'
            ' images too.
            FileIO.FileSystem.CopyFile(btn1Image, buildDir & "\" & IO.Path.GetFileName(btn1Image))
            FileIO.FileSystem.CopyFile(btn2Image, buildDir & "\" & IO.Path.GetFileName(btn2Image))
            FileIO.FileSystem.CopyFile(btn3Image, buildDir & "\" & IO.Path.GetFileName(btn3Image))
        Catch ex As Exception
            buildFlag = False
            MsgBox("Sorry, the dialog could not be built." & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "Build Error!")
            Exit Sub
        End Try

        ' Copy the build dir to the desktop 
        If FileIO.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dlgTitle) Then
            ' Answering No keeps the old folder and stops the build.
            sure = MsgBox("A directory named " & dlgTitle & " already exists. Do you want to overwrite it?", MsgBoxStyle.YesNo, "Directory Exists")
            Try
                If sure = MsgBoxResult.Yes Then
                    FileIO.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dlgTitle, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Else
                    Exit Sub
                End If
            Catch
                MsgBox("Sorry, there was a problem overwriting the directory. Please delete the directory manually and try again.")
                Exit Sub
            End Try
        End If

        ' Copies the build folder, including any subfolders that EmptyBuildDir left in place.
        FileIO.FileSystem.CopyDirectory(buildDir, My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & dlgTitle)

        MsgBox("Your Dialog was built successfully!" & vbCrLf & "Don't forget to add any required files to the dialog directory.")
    End Sub

    ''' <summary>
    ''' Handles drag-to-move and corner-resize by polling: the handler loops, pumping messages,
    ''' until the left button is released, then stores the result in the matching button's fields.
    ''' </summary>
    Private Sub Control_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.MouseDown, btn2.MouseDown, btn3.MouseDown
        ' Both terms are screen coordinates minus client coordinates, so the form's own screen
        ' offset stays inside the difference and cancels when the location is set.
        hDiff = MousePosition.X - sender.left
        vDiff = MousePosition.Y - sender.top

        ' MouseButtons reports the live global button state, so the loop ends on release even
        ' though no MouseUp is handled.
        Do While (sender.mousebuttons = Windows.Forms.MouseButtons.Left)
            Application.DoEvents()

            ' Resize mode starts within 5 pixels of the bottom-right corner. With the form at
            ' (100,50), a 25-pixel toolbar and btn1 at (12,375) sized 100x40, that means X > 207
            ' and Y > 485.
            If ((MousePosition.X > Me.Left + sender.left + sender.width - 5) And (MousePosition.Y > Me.Top + MainToolStrip.Height + sender.top + sender.height - 5)) Then
                ' Once in resize mode the drag stays a resize until release, even if the cursor
                ' leaves the corner.
                Do While sender.mousebuttons = Windows.Forms.MouseButtons.Left
                    Application.DoEvents()
                    sender.cursor = Cursors.SizeNWSE
                    ' The size follows the cursor. With the example above and the mouse at X 250,
                    ' width becomes 250 - 100 - 12 = 138.
                    sender.width = MousePosition.X - Me.Left - sender.left
                    sender.height = MousePosition.Y - Me.Top - (sender.top + 26)
                    ' A floor of 20 pixels keeps the button large enough to grab again.
                    If sender.width < 20 Then sender.width = 20
                    If sender.height < 20 Then sender.height = 20
                    lblStatus.Text = "Name: " & sender.tag & " " & sender.name & "   |   " & "Location: " & sender.left & " ," & sender.top & "   |   " & "Size: " & sender.width & " x " & sender.height
                Loop
            Else
                sender.cursor = Cursors.Cross
                sender.Location = New Point(MousePosition.X - hDiff, MousePosition.Y - vDiff)

                ' Keeps the button in the client area. For a 640x480 form and a 100x40 button,
                ' left stays in 0..524 and top in 0..400; top is checked against its maximum
                ' first, so a too-small form ends with top 0.
                If sender.left < 0 Then sender.left = 0
                If sender.left > Me.Width - 16 - sender.width Then sender.left = Me.Width - 16 - sender.width
                If sender.top > Me.Height - 40 - sender.height Then sender.top = Me.Height - 40 - sender.height
                If sender.top < 0 Then sender.top = 0

                lblStatus.Text = "Name: " & sender.tag & " " & sender.name & "   |   " & "Location: " & sender.left & " ," & sender.top & "   |   " & "Size: " & sender.width & " x " & sender.height
            End If
        Loop
        ' Checked after the drag loop, so a right click on a "btn" control opens the button menu
        ' at the cursor.
        If MouseButtons = Windows.Forms.MouseButtons.Right Then
            Select Case sender.tag
                Case "btn"
                    mnuButton.Show(MousePosition.X, MousePosition.Y)
                Case "Label"
                    Exit Select
                Case "Image"
            End Select
        End If
        ' Snapping happens before the fields are stored, so the saved position is the aligned one.
        If snapGrid Then
            Snap2Grid()
        End If
        sender.refresh()
        sender.cursor = Cursors.Default
        ' Copying is chosen by control name; a dragged control not named btn1 to btn3 changes
        ' nothing here.
        Select Case sender.name
            Case Is = "btn1"
                btn1Left = sender.left
                btn1Top = sender.top
                btn1width = sender.width
                btn1height = sender.height
            Case Is = "btn2"
                btn2Left = sender.left
                btn2Top = sender.top
                btn2width = sender.width
                btn2height = sender.height
            Case Is = "btn3"
                btn3Left = sender.left
                btn3Top = sender.top
                btn3width = sender.width
                btn3height = sender.height
        End Select
        lblStatus.Text = "Name: " & sender.tag & " " & sender.name & "   |   " & "Location: " & sender.left & " ," & sender.top & "   |   " & "Size: " & sender.width & " x " & sender.height
        lastSender = sender
    End Sub

    ''' <summary>
    ''' Shows the hovered button's tag, name, position and size without changing any setting.
    ''' </summary>
    Private Sub Control_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.MouseHover, btn2.MouseHover, btn3.MouseHover
        lblStatus.Text = "Name: " & sender.tag & " " & sender.name & "   |   " & "Location: " & sender.left & " ," & sender.top & "   |   " & "Size: " & sender.width & " x " & sender.height
    End Sub

    Private Sub mnuFileExit_Click(sender As Object, e As EventArgs) Handles mnuFileExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Full view hides the strip on its own; on leaving full view, this menu's check decides
    ''' whether the strip comes back.
    ''' </summary>
    Private Sub mnuViewStatusStrip_Click(sender As Object, e As EventArgs) Handles mnuViewStatusStrip.Click
        StatusStrip.Visible = mnuViewStatusStrip.Checked
    End Sub

    ''' <summary>
    ''' Full view hides both the toolbar and the status strip, leaving only the dialog canvas.
    ''' </summary>
    Private Sub mnuViewFullView_Click(sender As Object, e As EventArgs) Handles mnuViewFullView.Click
        fullView = mnuViewFullView.Checked
        If fullView Then
            MsgBox("Press F12 to return to normal view.")
            MainToolStrip.Hide()
            StatusStrip.Hide()
        Else
            MainToolStrip.Show()
            If mnuViewStatusStrip.Checked Then
                StatusStrip.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three grid sizes act as a single choice: each handler clears the other two checks and
    ''' repaints with the new cell size.
    ''' </summary>
    Private Sub mnuGridSmall_Click(sender As Object, e As EventArgs) Handles mnuGridSmall.Click
        gridSize = 10
        mnuGridMedium.Checked = False
        mnuGridLarge.Checked = False
        Me.Refresh()
    End Sub

    Private Sub mnuGridMedium_Click(sender As Object, e As EventArgs) Handles mnuGridMedium.Click
        gridSize = 20
        mnuGridSmall.Checked = False
        mnuGridLarge.Checked = False
        Me.Refresh()
    End Sub

    Private Sub mnuGridLarge_Click(sender As Object, e As EventArgs) Handles mnuGridLarge.Click
        gridSize = 30
        mnuGridSmall.Checked = False
        mnuGridMedium.Checked = False
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the title editor from the caption, which always holds the last committed dlgTitle.
    ''' </summary>
    Private Sub btnDialog_Click(sender As Object, e As EventArgs) Handles btnDialog.Click
        txtDialogTitleText.Text = Me.Text
    End Sub

    Private Sub mnuHelpAbout_Click(sender As Object, e As EventArgs) Handles mnuHelpAbout.Click
        ' Centres the About form on this one. With Left 100, Width 640 and an About width of 300,
        ' its left is 100 + 320 - 150 = 270.
        FormAbout.Location = New Point(Me.Left + (Me.Width / 2) - (FormAbout.Width / 2), Me.Top + (Me.Height / 2) - (FormAbout.Height / 2))
        FormAbout.Show()
        FormAbout.TopMost = True
        ' This form stays disabled after the About form is shown.
        Me.Enabled = False
    End Sub

    Private Sub mnuHelpContents_Click(sender As Object, e As EventArgs) Handles mnuHelpContents.Click
        ' The relative name resolves against the current directory and opens with the program
        ' associated with .pdf files.
        Process.Start("help.pdf")

    End Sub

    ''' <summary>
    ''' The three button-image handlers differ only in which button and field they use; each
    ''' disposes the old image after the new one is assigned, which releases the old file.
    ''' </summary>
    Private Sub mnuBtn1Image_Click(sender As Object, e As EventArgs) Handles mnuBtn1Image.Click
        With OpenFileDialog
            .Title = "Select new button image..."
            .Filter = "Image files|*.bmp;*.gif;*.jpg;*.png"
            .FileName = Nothing
        End With

        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            btn1Image = OpenFileDialog.FileName
            Dim oldImage As Drawing.Image = btn1.Image
            btn1.Image = Drawing.Image.FromFile(btn1Image)
            oldImage.Dispose()
        End If
    End Sub

    Private Sub mnuBtn2Image_Click(sender As Object, e As EventArgs) Handles mnuBtn2Image.Click
        With OpenFileDialog
            .Title = "Select new button image..."
            .Filter = "Image files|*.bmp;*.gif;*.jpg;*.png"
            .FileName = Nothing
        End With

        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            btn2Image = OpenFileDialog.FileName
            Dim oldImage As Drawing.Image = btn2.Image
            btn2.Image = Drawing.Image.FromFile(btn2Image)
            oldImage.Dispose()
        End If
    End Sub

    Private Sub mnuBtn3Image_Click(sender As Object, e As EventArgs) Handles mnuBtn3Image.Click
        With OpenFileDialog
            .Title = "Select new button image..."
            .Filter = "Image files|*.bmp;*.gif;*.jpg;*.png"
            .FileName = Nothing
        End With

        If OpenFileDialog.ShowDialog = DialogResult.OK Then
            btn3Image = OpenFileDialog.FileName
            Dim oldImage As Drawing.Image = btn3.Image
            btn3.Image = Drawing.Image.FromFile(btn3Image)
            oldImage.Dispose()
        End If
    End Sub
End Class
End Namespace

Namespace WindowsAppCreator
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormDialog))
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuFilePreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBuild = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuViewFullView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewStatusStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuOptionsGridSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridSmall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridMedium = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGridLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuHelpContents = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDialog = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnDialogIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDialogTitle = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDialogTitleText = New System.Windows.Forms.ToolStripTextBox()
        Me.btnDialogImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnButtons = New System.Windows.Forms.ToolStripDropDownButton()
        Me.btnBtn1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn1Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn1Function = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn1FunctionFunction = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuBtn1Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBtn1Parameter = New System.Windows.Forms.ToolStripTextBox()
        Me.btnBtn2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn2Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn2Function = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn2FunctionFunction = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuBtn2Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBtn2Parameter = New System.Windows.Forms.ToolStripTextBox()
        Me.btnBtn3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn3Image = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn3Function = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBtn3FunctionFunction = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuBtn3Parameter = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBtn3Parameter = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnShowGrid = New System.Windows.Forms.ToolStripButton()
        Me.btnSnapGrid = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnPreview = New System.Windows.Forms.ToolStripButton()
        Me.btnBuild = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.mnuButton = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuButtonHeader = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuButtonText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuButtonTextText = New System.Windows.Forms.ToolStripTextBox()
        Me.mnuButtonFunction = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuButtonFunctionList = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuButtonDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.MainToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.mnuButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainToolStrip
        '
        Me.MainToolStrip.BackColor = System.Drawing.Color.White
        Me.MainToolStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MainToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuOptions, Me.mnuHelp, Me.ToolStripSeparator3, Me.btnDialog, Me.btnButtons, Me.ToolStripSeparator1, Me.btnShowGrid, Me.btnSnapGrid, Me.ToolStripSeparator2, Me.btnPreview, Me.btnBuild})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "MainToolStrip"
        Me.MainToolStrip.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.MainToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MainToolStrip.Size = New System.Drawing.Size(624, 27)
        Me.MainToolStrip.TabIndex = 12
        Me.MainToolStrip.Text = "Dialog tool strip"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilePreview, Me.mnuFileBuild, Me.ToolStripSeparator4, Me.mnuFileExit})
        Me.mnuFile.ForeColor = System.Drawing.Color.Black
        Me.mnuFile.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(38, 24)
        Me.mnuFile.Text = "File"
        '
        'mnuFilePreview
        '
        Me.mnuFilePreview.BackColor = System.Drawing.Color.White
        Me.mnuFilePreview.ForeColor = System.Drawing.Color.Black
        Me.mnuFilePreview.Name = "mnuFilePreview"
        Me.mnuFilePreview.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuFilePreview.Size = New System.Drawing.Size(134, 22)
        Me.mnuFilePreview.Text = "Preview"
        '
        'mnuFileBuild
        '
        Me.mnuFileBuild.BackColor = System.Drawing.Color.White
        Me.mnuFileBuild.ForeColor = System.Drawing.Color.Black
        Me.mnuFileBuild.Name = "mnuFileBuild"
        Me.mnuFileBuild.Size = New System.Drawing.Size(134, 22)
        Me.mnuFileBuild.Text = "Build"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.White
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(131, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.BackColor = System.Drawing.Color.White
        Me.mnuFileExit.ForeColor = System.Drawing.Color.Black
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuFileExit.Size = New System.Drawing.Size(134, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewFullView, Me.mnuViewStatusStrip})
        Me.mnuView.ForeColor = System.Drawing.Color.Black
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(45, 24)
        Me.mnuView.Text = "View"
        '
        'mnuViewFullView
        '
        Me.mnuViewFullView.BackColor = System.Drawing.Color.White
        Me.mnuViewFullView.CheckOnClick = True
        Me.mnuViewFullView.ForeColor = System.Drawing.Color.Black
        Me.mnuViewFullView.Name = "mnuViewFullView"
        Me.mnuViewFullView.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuViewFullView.Size = New System.Drawing.Size(157, 22)
        Me.mnuViewFullView.Text = "Full view"
        Me.mnuViewFullView.ToolTipText = "Toggles full view"
        '
        'mnuViewStatusStrip
        '
        Me.mnuViewStatusStrip.BackColor = System.Drawing.Color.White
        Me.mnuViewStatusStrip.Checked = True
        Me.mnuViewStatusStrip.CheckOnClick = True
        Me.mnuViewStatusStrip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuViewStatusStrip.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuViewStatusStrip.ForeColor = System.Drawing.Color.Black
        Me.mnuViewStatusStrip.Name = "mnuViewStatusStrip"
        Me.mnuViewStatusStrip.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuViewStatusStrip.Size = New System.Drawing.Size(157, 22)
        Me.mnuViewStatusStrip.Text = "Status strip"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionsGridSize})
        Me.mnuOptions.ForeColor = System.Drawing.Color.Black
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(62, 24)
        Me.mnuOptions.Text = "Options"
        '
        'mnuOptionsGridSize
        '
        Me.mnuOptionsGridSize.BackColor = System.Drawing.Color.White
        Me.mnuOptionsGridSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGridSmall, Me.mnuGridMedium, Me.mnuGridLarge})
        Me.mnuOptionsGridSize.ForeColor = System.Drawing.Color.Black
        Me.mnuOptionsGridSize.Name = "mnuOptionsGridSize"
        Me.mnuOptionsGridSize.Size = New System.Drawing.Size(118, 22)
        Me.mnuOptionsGridSize.Text = "Grid size"
        '
        'mnuGridSmall
        '
        Me.mnuGridSmall.Checked = True
        Me.mnuGridSmall.CheckOnClick = True
        Me.mnuGridSmall.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuGridSmall.Name = "mnuGridSmall"
        Me.mnuGridSmall.Size = New System.Drawing.Size(119, 22)
        Me.mnuGridSmall.Text = "Small"
        '
        'mnuGridMedium
        '
        Me.mnuGridMedium.CheckOnClick = True
        Me.mnuGridMedium.Name = "mnuGridMedium"
        Me.mnuGridMedium.Size = New System.Drawing.Size(119, 22)
        Me.mnuGridMedium.Text = "Medium"
        '
        'mnuGridLarge
        '
        Me.mnuGridLarge.CheckOnClick = True
        Me.mnuGridLarge.Name = "mnuGridLarge"
        Me.mnuGridLarge.Size = New System.Drawing.Size(119, 22)
        Me.mnuGridLarge.Text = "Large"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpContents, Me.ToolStripSeparator6, Me.mnuHelpAbout})
        Me.mnuHelp.ForeColor = System.Drawing.Color.Black
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(45, 24)
        Me.mnuHelp.Text = "Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.BackColor = System.Drawing.Color.White
        Me.mnuHelpContents.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuHelpContents.ForeColor = System.Drawing.Color.Black
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuHelpContents.Size = New System.Drawing.Size(168, 22)
        Me.mnuHelpContents.Text = "Contents"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.BackColor = System.Drawing.Color.White
        Me.ToolStripSeparator6.ForeColor = System.Drawing.Color.Gainsboro
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(165, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.BackColor = System.Drawing.Color.White
        Me.mnuHelpAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuHelpAbout.ForeColor = System.Drawing.Color.Black
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(168, 22)
        Me.mnuHelpAbout.Text = "About ..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'btnDialog
        '
        Me.btnDialog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDialog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDialogIcon, Me.btnDialogTitle, Me.btnDialogImage})
        Me.btnDialog.Image = CType(resources.GetObject("btnDialog.Image"), System.Drawing.Image)
        Me.btnDialog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDialog.Name = "btnDialog"
        Me.btnDialog.Size = New System.Drawing.Size(33, 24)
        Me.btnDialog.Text = "Dialog properties"
        Me.btnDialog.ToolTipText = "Buttons"
        '
        'btnDialogIcon
        '
        Me.btnDialogIcon.BackColor = System.Drawing.Color.White
        Me.btnDialogIcon.Name = "btnDialogIcon"
        Me.btnDialogIcon.Size = New System.Drawing.Size(107, 22)
        Me.btnDialogIcon.Text = "Icon"
        '
        'btnDialogTitle
        '
        Me.btnDialogTitle.BackColor = System.Drawing.Color.White
        Me.btnDialogTitle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtDialogTitleText})
        Me.btnDialogTitle.ForeColor = System.Drawing.Color.Black
        Me.btnDialogTitle.Name = "btnDialogTitle"
        Me.btnDialogTitle.Size = New System.Drawing.Size(107, 22)
        Me.btnDialogTitle.Text = "Title"
        '
        'txtDialogTitleText
        '
        Me.txtDialogTitleText.BackColor = System.Drawing.Color.White
        Me.txtDialogTitleText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDialogTitleText.ForeColor = System.Drawing.Color.Black
        Me.txtDialogTitleText.MaxLength = 60
        Me.txtDialogTitleText.Name = "txtDialogTitleText"
        Me.txtDialogTitleText.Size = New System.Drawing.Size(120, 23)
        Me.txtDialogTitleText.ToolTipText = "Enter new dialog title"
        '
        'btnDialogImage
        '
        Me.btnDialogImage.BackColor = System.Drawing.Color.White
        Me.btnDialogImage.Name = "btnDialogImage"
        Me.btnDialogImage.Size = New System.Drawing.Size(107, 22)
        Me.btnDialogImage.Text = "Image"
        '
        'btnButtons
        '
        Me.btnButtons.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnButtons.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnBtn1, Me.btnBtn2, Me.btnBtn3})
        Me.btnButtons.Image = CType(resources.GetObject("btnButtons.Image"), System.Drawing.Image)
        Me.btnButtons.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnButtons.Name = "btnButtons"
        Me.btnButtons.Size = New System.Drawing.Size(33, 24)
        Me.btnButtons.Text = "Button properties"
        Me.btnButtons.ToolTipText = "Buttons"
        '
        'btnBtn1
        '
        Me.btnBtn1.BackColor = System.Drawing.Color.White
        Me.btnBtn1.Checked = True
        Me.btnBtn1.CheckOnClick = True
        Me.btnBtn1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnBtn1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn1Image, Me.mnuBtn1Function, Me.mnuBtn1Parameter})
        Me.btnBtn1.ForeColor = System.Drawing.Color.Black
        Me.btnBtn1.Name = "btnBtn1"
        Me.btnBtn1.Size = New System.Drawing.Size(119, 22)
        Me.btnBtn1.Text = "Button 1"
        Me.btnBtn1.ToolTipText = "Show or hide button"
        '
        'mnuBtn1Image
        '
        Me.mnuBtn1Image.BackColor = System.Drawing.Color.White
        Me.mnuBtn1Image.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn1Image.Name = "mnuBtn1Image"
        Me.mnuBtn1Image.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn1Image.Text = "Image"
        '
        'mnuBtn1Function
        '
        Me.mnuBtn1Function.BackColor = System.Drawing.Color.White
        Me.mnuBtn1Function.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn1FunctionFunction})
        Me.mnuBtn1Function.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn1Function.Name = "mnuBtn1Function"
        Me.mnuBtn1Function.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn1Function.Text = "Function"
        '
        'mnuBtn1FunctionFunction
        '
        Me.mnuBtn1FunctionFunction.BackColor = System.Drawing.Color.White
        Me.mnuBtn1FunctionFunction.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn1FunctionFunction.Items.AddRange(New Object() {"Close dialog", "Open document", "Run program"})
        Me.mnuBtn1FunctionFunction.Name = "mnuBtn1FunctionFunction"
        Me.mnuBtn1FunctionFunction.Size = New System.Drawing.Size(121, 23)
        Me.mnuBtn1FunctionFunction.ToolTipText = "Button function"
        '
        'mnuBtn1Parameter
        '
        Me.mnuBtn1Parameter.BackColor = System.Drawing.Color.White
        Me.mnuBtn1Parameter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtBtn1Parameter})
        Me.mnuBtn1Parameter.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn1Parameter.Name = "mnuBtn1Parameter"
        Me.mnuBtn1Parameter.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn1Parameter.Text = "Parameter"
        '
        'txtBtn1Parameter
        '
        Me.txtBtn1Parameter.BackColor = System.Drawing.Color.White
        Me.txtBtn1Parameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBtn1Parameter.ForeColor = System.Drawing.Color.Black
        Me.txtBtn1Parameter.Name = "txtBtn1Parameter"
        Me.txtBtn1Parameter.Size = New System.Drawing.Size(100, 23)
        Me.txtBtn1Parameter.ToolTipText = "Button parameter"
        '
        'btnBtn2
        '
        Me.btnBtn2.BackColor = System.Drawing.Color.White
        Me.btnBtn2.Checked = True
        Me.btnBtn2.CheckOnClick = True
        Me.btnBtn2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnBtn2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn2Image, Me.mnuBtn2Function, Me.mnuBtn2Parameter})
        Me.btnBtn2.Name = "btnBtn2"
        Me.btnBtn2.Size = New System.Drawing.Size(119, 22)
        Me.btnBtn2.Text = "Button 2"
        Me.btnBtn2.ToolTipText = "Show or hide button"
        '
        'mnuBtn2Image
        '
        Me.mnuBtn2Image.BackColor = System.Drawing.Color.White
        Me.mnuBtn2Image.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn2Image.Name = "mnuBtn2Image"
        Me.mnuBtn2Image.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn2Image.Text = "Image"
        '
        'mnuBtn2Function
        '
        Me.mnuBtn2Function.BackColor = System.Drawing.Color.White
        Me.mnuBtn2Function.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn2FunctionFunction})
        Me.mnuBtn2Function.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn2Function.Name = "mnuBtn2Function"
        Me.mnuBtn2Function.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn2Function.Text = "Function"
        '
        'mnuBtn2FunctionFunction
        '
        Me.mnuBtn2FunctionFunction.AutoCompleteCustomSource.AddRange(New String() {"Close dialog", "Open document", "Run program"})
        Me.mnuBtn2FunctionFunction.BackColor = System.Drawing.Color.White
        Me.mnuBtn2FunctionFunction.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn2FunctionFunction.Items.AddRange(New Object() {"Close dialog", "Open document", "Run program"})
        Me.mnuBtn2FunctionFunction.Name = "mnuBtn2FunctionFunction"
        Me.mnuBtn2FunctionFunction.Size = New System.Drawing.Size(121, 23)
        Me.mnuBtn2FunctionFunction.ToolTipText = "Button function"
        '
        'mnuBtn2Parameter
        '
        Me.mnuBtn2Parameter.BackColor = System.Drawing.Color.White
        Me.mnuBtn2Parameter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtBtn2Parameter})
        Me.mnuBtn2Parameter.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn2Parameter.Name = "mnuBtn2Parameter"
        Me.mnuBtn2Parameter.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn2Parameter.Text = "Parameter"
        '
        'txtBtn2Parameter
        '
        Me.txtBtn2Parameter.BackColor = System.Drawing.Color.White
        Me.txtBtn2Parameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBtn2Parameter.ForeColor = System.Drawing.Color.Black
        Me.txtBtn2Parameter.Name = "txtBtn2Parameter"
        Me.txtBtn2Parameter.Size = New System.Drawing.Size(100, 23)
        Me.txtBtn2Parameter.ToolTipText = "Button function value"
        '
        'btnBtn3
        '
        Me.btnBtn3.BackColor = System.Drawing.Color.White
        Me.btnBtn3.Checked = True
        Me.btnBtn3.CheckOnClick = True
        Me.btnBtn3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.btnBtn3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn3Image, Me.mnuBtn3Function, Me.mnuBtn3Parameter})
        Me.btnBtn3.Name = "btnBtn3"
        Me.btnBtn3.Size = New System.Drawing.Size(119, 22)
        Me.btnBtn3.Text = "Button 3"
        Me.btnBtn3.ToolTipText = "Show or hide button"
        '
        'mnuBtn3Image
        '
        Me.mnuBtn3Image.BackColor = System.Drawing.Color.White
        Me.mnuBtn3Image.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn3Image.Name = "mnuBtn3Image"
        Me.mnuBtn3Image.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn3Image.Text = "Image"
        '
        'mnuBtn3Function
        '
        Me.mnuBtn3Function.BackColor = System.Drawing.Color.White
        Me.mnuBtn3Function.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBtn3FunctionFunction})
        Me.mnuBtn3Function.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn3Function.Name = "mnuBtn3Function"
        Me.mnuBtn3Function.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn3Function.Text = "Function"
        '
        'mnuBtn3FunctionFunction
        '
        Me.mnuBtn3FunctionFunction.AutoCompleteCustomSource.AddRange(New String() {"Close dialog", "Open document", "Run program"})
        Me.mnuBtn3FunctionFunction.BackColor = System.Drawing.Color.White
        Me.mnuBtn3FunctionFunction.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn3FunctionFunction.Items.AddRange(New Object() {"Close dialog", "Open document", "Run program"})
        Me.mnuBtn3FunctionFunction.Name = "mnuBtn3FunctionFunction"
        Me.mnuBtn3FunctionFunction.Size = New System.Drawing.Size(121, 23)
        Me.mnuBtn3FunctionFunction.ToolTipText = "Button function"
        '
        'mnuBtn3Parameter
        '
        Me.mnuBtn3Parameter.BackColor = System.Drawing.Color.White
        Me.mnuBtn3Parameter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtBtn3Parameter})
        Me.mnuBtn3Parameter.ForeColor = System.Drawing.Color.Black
        Me.mnuBtn3Parameter.Name = "mnuBtn3Parameter"
        Me.mnuBtn3Parameter.Size = New System.Drawing.Size(128, 22)
        Me.mnuBtn3Parameter.Text = "Parameter"
        '
        'txtBtn3Parameter
        '
        Me.txtBtn3Parameter.BackColor = System.Drawing.Color.White
        Me.txtBtn3Parameter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBtn3Parameter.ForeColor = System.Drawing.Color.Black
        Me.txtBtn3Parameter.Name = "txtBtn3Parameter"
        Me.txtBtn3Parameter.Size = New System.Drawing.Size(100, 23)
        Me.txtBtn3Parameter.ToolTipText = "Button parametere"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Padding = New System.Windows.Forms.Padding(4, 0, 0, 4)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'btnShowGrid
        '
        Me.btnShowGrid.CheckOnClick = True
        Me.btnShowGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnShowGrid.Image = CType(resources.GetObject("btnShowGrid.Image"), System.Drawing.Image)
        Me.btnShowGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnShowGrid.Name = "btnShowGrid"
        Me.btnShowGrid.Size = New System.Drawing.Size(24, 24)
        Me.btnShowGrid.Text = "Show or hide grid"
        '
        'btnSnapGrid
        '
        Me.btnSnapGrid.CheckOnClick = True
        Me.btnSnapGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSnapGrid.Image = CType(resources.GetObject("btnSnapGrid.Image"), System.Drawing.Image)
        Me.btnSnapGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSnapGrid.Name = "btnSnapGrid"
        Me.btnSnapGrid.Size = New System.Drawing.Size(24, 24)
        Me.btnSnapGrid.Text = "Snap to grid"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'btnPreview
        '
        Me.btnPreview.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(24, 24)
        Me.btnPreview.Text = "Preview Dialog"
        '
        'btnBuild
        '
        Me.btnBuild.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBuild.Image = CType(resources.GetObject("btnBuild.Image"), System.Drawing.Image)
        Me.btnBuild.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBuild.Name = "btnBuild"
        Me.btnBuild.Size = New System.Drawing.Size(24, 24)
        Me.btnBuild.Text = "Build Dialog"
        '
        'StatusStrip
        '
        Me.StatusStrip.BackColor = System.Drawing.Color.White
        Me.StatusStrip.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 419)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip.Size = New System.Drawing.Size(624, 22)
        Me.StatusStrip.TabIndex = 13
        '
        'lblStatus
        '
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(0, 17)
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'mnuButton
        '
        Me.mnuButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.mnuButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuButtonHeader, Me.mnuButtonText, Me.mnuButtonFunction, Me.mnuButtonDelete})
        Me.mnuButton.Name = "mnuButton"
        Me.mnuButton.Size = New System.Drawing.Size(167, 92)
        '
        'mnuButtonHeader
        '
        Me.mnuButtonHeader.BackColor = System.Drawing.Color.Gainsboro
        Me.mnuButtonHeader.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuButtonHeader.ForeColor = System.Drawing.Color.Black
        Me.mnuButtonHeader.Image = CType(resources.GetObject("mnuButtonHeader.Image"), System.Drawing.Image)
        Me.mnuButtonHeader.Name = "mnuButtonHeader"
        Me.mnuButtonHeader.Size = New System.Drawing.Size(166, 22)
        Me.mnuButtonHeader.Text = "Button Properties"
        '
        'mnuButtonText
        '
        Me.mnuButtonText.BackColor = System.Drawing.Color.White
        Me.mnuButtonText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuButtonTextText})
        Me.mnuButtonText.ForeColor = System.Drawing.Color.Black
        Me.mnuButtonText.Name = "mnuButtonText"
        Me.mnuButtonText.Size = New System.Drawing.Size(166, 22)
        Me.mnuButtonText.Text = "Text"
        Me.mnuButtonText.ToolTipText = "Select a new icon"
        '
        'mnuButtonTextText
        '
        Me.mnuButtonTextText.BackColor = System.Drawing.Color.White
        Me.mnuButtonTextText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mnuButtonTextText.ForeColor = System.Drawing.Color.Black
        Me.mnuButtonTextText.Name = "mnuButtonTextText"
        Me.mnuButtonTextText.Size = New System.Drawing.Size(100, 23)
        '
        'mnuButtonFunction
        '
        Me.mnuButtonFunction.BackColor = System.Drawing.Color.White
        Me.mnuButtonFunction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuButtonFunctionList})
        Me.mnuButtonFunction.Name = "mnuButtonFunction"
        Me.mnuButtonFunction.Size = New System.Drawing.Size(166, 22)
        Me.mnuButtonFunction.Text = "Function"
        '
        'mnuButtonFunctionList
        '
        Me.mnuButtonFunctionList.BackColor = System.Drawing.Color.White
        Me.mnuButtonFunctionList.ForeColor = System.Drawing.Color.Black
        Me.mnuButtonFunctionList.Items.AddRange(New Object() {"Close dialog", "Run program", "Open webpage"})
        Me.mnuButtonFunctionList.Name = "mnuButtonFunctionList"
        Me.mnuButtonFunctionList.Size = New System.Drawing.Size(121, 23)
        '
        'mnuButtonDelete
        '
        Me.mnuButtonDelete.BackColor = System.Drawing.Color.White
        Me.mnuButtonDelete.ForeColor = System.Drawing.Color.Black
        Me.mnuButtonDelete.Name = "mnuButtonDelete"
        Me.mnuButtonDelete.Size = New System.Drawing.Size(166, 22)
        Me.mnuButtonDelete.Text = "Delete"
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(512, 376)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(100, 40)
        Me.btn3.TabIndex = 16
        Me.btn3.TabStop = False
        Me.btn3.Tag = "btn"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(406, 375)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(100, 40)
        Me.btn2.TabIndex = 15
        Me.btn2.TabStop = False
        Me.btn2.Tag = "btn"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(12, 375)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(100, 40)
        Me.btn1.TabIndex = 14
        Me.btn1.TabStop = False
        Me.btn1.Tag = "btn"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'FormDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.MainToolStrip)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 100)
        Me.Name = "FormDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BoB Dialog Creator"
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.mnuButton.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mnuHelpContents As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnShowGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSnapGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuViewFullView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBuild As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuViewStatusStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuButton As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuButtonHeader As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuButtonText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuButtonTextText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mnuButtonFunction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuButtonFunctionList As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuButtonDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnButtons As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnBtn1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBtn2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBtn3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents mnuBtn1Function As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn1FunctionFunction As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuBtn1Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBtn1Parameter As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mnuBtn2Image As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn2Function As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn2FunctionFunction As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuBtn2Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBtn2Parameter As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents mnuBtn3Image As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn3Function As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn3FunctionFunction As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuBtn3Parameter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBtn3Parameter As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnDialog As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents btnDialogIcon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDialogTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtDialogTitleText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnDialogImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilePreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileBuild As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptionsGridSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridSmall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridMedium As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGridLarge As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBtn1Image As ToolStripMenuItem
End Class
End Namespace

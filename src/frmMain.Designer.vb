<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtSourceVideoPath = New System.Windows.Forms.TextBox()
        Me.txtDestinationVideoPath = New System.Windows.Forms.TextBox()
        Me.lblDestinationPath = New System.Windows.Forms.Label()
        Me.lblSourcePath = New System.Windows.Forms.Label()
        Me.lblAdvancedEncodingInfo = New System.Windows.Forms.Label()
        Me.tsTop = New System.Windows.Forms.ToolStrip()
        Me.tsBtnStartEncode = New System.Windows.Forms.ToolStripButton()
        Me.tsBtnCancelEncode = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsBtnOpenEncodeVideo = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsMnuOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsdBtnOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsMnuAutoNameDestinationFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuOverwriteOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuAllowEscapeKeyToClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuShowTrayIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuWhenEncodeIsFinished = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuDisplayMessageWhenFinished = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuPlaySoundWhenFinished = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuShowAdvancedEncodingInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuClearAdvancedEncodeInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuThreadsToUse = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCmbThreads = New System.Windows.Forms.ToolStripComboBox()
        Me.tsMnuShowAdvancedVideoOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsDdBtnHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsMnuProgramFileSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuHelpMessage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsMnuAboutProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSelectDestination = New System.Windows.Forms.Button()
        Me.btnSelectSource = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblEncodeProgress = New System.Windows.Forms.Label()
        Me.lblEncodeTimeRemaining = New System.Windows.Forms.Label()
        Me.cmbSelectExtension = New System.Windows.Forms.ComboBox()
        Me.cMnuNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsCmnuShowProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsCmnuHideProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuMinimize = New System.Windows.Forms.ToolStripMenuItem()
        Me.cMnuMinimizeToTrayIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsMnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.nIconTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cMnuDropDown = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cMnuSelectFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cMnuSelectFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtFFMpegOutput = New System.Windows.Forms.TextBox()
        Me.lblEncodeElapsedTime = New System.Windows.Forms.Label()
        Me.tssLblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssLblInternalPosition = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsPBEncode = New System.Windows.Forms.ToolStripProgressBar()
        Me.tssLblInternalLength = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssBottom = New System.Windows.Forms.StatusStrip()
        Me.tsTop.SuspendLayout()
        Me.cMnuNotify.SuspendLayout()
        Me.cMnuDropDown.SuspendLayout()
        Me.tssBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSourceVideoPath
        '
        Me.txtSourceVideoPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSourceVideoPath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtSourceVideoPath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.txtSourceVideoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSourceVideoPath.Location = New System.Drawing.Point(97, 47)
        Me.txtSourceVideoPath.Name = "txtSourceVideoPath"
        Me.txtSourceVideoPath.Size = New System.Drawing.Size(275, 19)
        Me.txtSourceVideoPath.TabIndex = 96
        '
        'txtDestinationVideoPath
        '
        Me.txtDestinationVideoPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDestinationVideoPath.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtDestinationVideoPath.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.txtDestinationVideoPath.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDestinationVideoPath.Location = New System.Drawing.Point(97, 101)
        Me.txtDestinationVideoPath.Name = "txtDestinationVideoPath"
        Me.txtDestinationVideoPath.Size = New System.Drawing.Size(275, 19)
        Me.txtDestinationVideoPath.TabIndex = 97
        '
        'lblDestinationPath
        '
        Me.lblDestinationPath.AutoSize = True
        Me.lblDestinationPath.BackColor = System.Drawing.Color.Transparent
        Me.lblDestinationPath.Location = New System.Drawing.Point(97, 87)
        Me.lblDestinationPath.Name = "lblDestinationPath"
        Me.lblDestinationPath.Size = New System.Drawing.Size(239, 14)
        Me.lblDestinationPath.TabIndex = 104
        Me.lblDestinationPath.Text = "Destination Path and Filename without Extension"
        Me.tTip.SetToolTip(Me.lblDestinationPath, "The path to put the newly encoded file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Don't Type in the extension below." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Select from " & _
                "the dropdown box to the right.")
        '
        'lblSourcePath
        '
        Me.lblSourcePath.AutoSize = True
        Me.lblSourcePath.Location = New System.Drawing.Point(94, 33)
        Me.lblSourcePath.Name = "lblSourcePath"
        Me.lblSourcePath.Size = New System.Drawing.Size(109, 14)
        Me.lblSourcePath.TabIndex = 103
        Me.lblSourcePath.Text = "Path to Source Media"
        Me.tTip.SetToolTip(Me.lblSourcePath, "The path to find the source file")
        '
        'lblAdvancedEncodingInfo
        '
        Me.lblAdvancedEncodingInfo.AutoSize = True
        Me.lblAdvancedEncodingInfo.Location = New System.Drawing.Point(1, 140)
        Me.lblAdvancedEncodingInfo.Name = "lblAdvancedEncodingInfo"
        Me.lblAdvancedEncodingInfo.Size = New System.Drawing.Size(160, 14)
        Me.lblAdvancedEncodingInfo.TabIndex = 102
        Me.lblAdvancedEncodingInfo.Text = "Advanced Encoding Information"
        '
        'tsTop
        '
        Me.tsTop.AutoSize = False
        Me.tsTop.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tsTop.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.tsTop.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsBtnStartEncode, Me.tsBtnCancelEncode, Me.ToolStripSeparator1, Me.tsBtnOpenEncodeVideo, Me.tsdBtnOptions, Me.tsDdBtnHelp})
        Me.tsTop.Location = New System.Drawing.Point(0, 0)
        Me.tsTop.Name = "tsTop"
        Me.tsTop.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.tsTop.Size = New System.Drawing.Size(504, 25)
        Me.tsTop.TabIndex = 93
        Me.tsTop.Text = "ToolStrip1"
        '
        'tsBtnStartEncode
        '
        Me.tsBtnStartEncode.Image = CType(resources.GetObject("tsBtnStartEncode.Image"), System.Drawing.Image)
        Me.tsBtnStartEncode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnStartEncode.Name = "tsBtnStartEncode"
        Me.tsBtnStartEncode.Size = New System.Drawing.Size(56, 22)
        Me.tsBtnStartEncode.Text = "Start"
        Me.tsBtnStartEncode.ToolTipText = "Click here to start the encoding process."
        '
        'tsBtnCancelEncode
        '
        Me.tsBtnCancelEncode.Enabled = False
        Me.tsBtnCancelEncode.Image = CType(resources.GetObject("tsBtnCancelEncode.Image"), System.Drawing.Image)
        Me.tsBtnCancelEncode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnCancelEncode.Name = "tsBtnCancelEncode"
        Me.tsBtnCancelEncode.Size = New System.Drawing.Size(68, 22)
        Me.tsBtnCancelEncode.Text = "Cancel"
        Me.tsBtnCancelEncode.ToolTipText = "If a encoding job is in progress then click here to cancel it."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsBtnOpenEncodeVideo
        '
        Me.tsBtnOpenEncodeVideo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMnuOpenFile, Me.tsMnuOpenFolder})
        Me.tsBtnOpenEncodeVideo.Image = CType(resources.GetObject("tsBtnOpenEncodeVideo.Image"), System.Drawing.Image)
        Me.tsBtnOpenEncodeVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsBtnOpenEncodeVideo.Name = "tsBtnOpenEncodeVideo"
        Me.tsBtnOpenEncodeVideo.Size = New System.Drawing.Size(108, 22)
        Me.tsBtnOpenEncodeVideo.Text = "Open Video"
        Me.tsBtnOpenEncodeVideo.ToolTipText = "This will open the encoded file with the default program for that format."
        '
        'tsMnuOpenFile
        '
        Me.tsMnuOpenFile.Image = CType(resources.GetObject("tsMnuOpenFile.Image"), System.Drawing.Image)
        Me.tsMnuOpenFile.Name = "tsMnuOpenFile"
        Me.tsMnuOpenFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsMnuOpenFile.Size = New System.Drawing.Size(225, 22)
        Me.tsMnuOpenFile.Text = "Open File"
        Me.tsMnuOpenFile.ToolTipText = "This will open the encoded file with the default program for that format."
        '
        'tsMnuOpenFolder
        '
        Me.tsMnuOpenFolder.Image = CType(resources.GetObject("tsMnuOpenFolder.Image"), System.Drawing.Image)
        Me.tsMnuOpenFolder.Name = "tsMnuOpenFolder"
        Me.tsMnuOpenFolder.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsMnuOpenFolder.Size = New System.Drawing.Size(225, 22)
        Me.tsMnuOpenFolder.Text = "Open Folder"
        Me.tsMnuOpenFolder.ToolTipText = "This will open the folder that contains the encoded file and highlight the file"
        '
        'tsdBtnOptions
        '
        Me.tsdBtnOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMnuAutoNameDestinationFile, Me.tsMnuOverwriteOutput, Me.tsMnuAllowEscapeKeyToClose, Me.tsMnuShowTrayIcon, Me.ToolStripSeparator2, Me.tsMnuWhenEncodeIsFinished, Me.ToolStripMenuItem4, Me.tsMnuShowAdvancedEncodingInfo, Me.tsMnuClearAdvancedEncodeInfo, Me.ToolStripMenuItem2, Me.tsMnuThreadsToUse, Me.tsMnuShowAdvancedVideoOptions})
        Me.tsdBtnOptions.Image = CType(resources.GetObject("tsdBtnOptions.Image"), System.Drawing.Image)
        Me.tsdBtnOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdBtnOptions.Name = "tsdBtnOptions"
        Me.tsdBtnOptions.Size = New System.Drawing.Size(82, 22)
        Me.tsdBtnOptions.Text = "Options"
        '
        'tsMnuAutoNameDestinationFile
        '
        Me.tsMnuAutoNameDestinationFile.Checked = True
        Me.tsMnuAutoNameDestinationFile.CheckOnClick = True
        Me.tsMnuAutoNameDestinationFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsMnuAutoNameDestinationFile.Name = "tsMnuAutoNameDestinationFile"
        Me.tsMnuAutoNameDestinationFile.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuAutoNameDestinationFile.Text = "Auto-Name Destination File"
        Me.tsMnuAutoNameDestinationFile.ToolTipText = resources.GetString("tsMnuAutoNameDestinationFile.ToolTipText")
        '
        'tsMnuOverwriteOutput
        '
        Me.tsMnuOverwriteOutput.Checked = True
        Me.tsMnuOverwriteOutput.CheckOnClick = True
        Me.tsMnuOverwriteOutput.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsMnuOverwriteOutput.Name = "tsMnuOverwriteOutput"
        Me.tsMnuOverwriteOutput.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuOverwriteOutput.Text = "Auto-Overwrite Existing Files"
        Me.tsMnuOverwriteOutput.ToolTipText = "If checked then the program will NOT prompt you to Overwrite if a file already exi" & _
            "sts."
        '
        'tsMnuAllowEscapeKeyToClose
        '
        Me.tsMnuAllowEscapeKeyToClose.CheckOnClick = True
        Me.tsMnuAllowEscapeKeyToClose.Name = "tsMnuAllowEscapeKeyToClose"
        Me.tsMnuAllowEscapeKeyToClose.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuAllowEscapeKeyToClose.Text = "Allow ESC key to Close Program"
        Me.tsMnuAllowEscapeKeyToClose.ToolTipText = "If this is checked," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " then pressing the keyboards ESCAPE key will close the program."
        '
        'tsMnuShowTrayIcon
        '
        Me.tsMnuShowTrayIcon.Checked = True
        Me.tsMnuShowTrayIcon.CheckOnClick = True
        Me.tsMnuShowTrayIcon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsMnuShowTrayIcon.Name = "tsMnuShowTrayIcon"
        Me.tsMnuShowTrayIcon.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuShowTrayIcon.Text = "Show System Tray Icon"
        Me.tsMnuShowTrayIcon.ToolTipText = "If checked then the applications icon will be visible in the system tray icon ar" & _
            "ea." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can also right click the icon for more program options."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(265, 6)
        '
        'tsMnuWhenEncodeIsFinished
        '
        Me.tsMnuWhenEncodeIsFinished.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMnuDisplayMessageWhenFinished, Me.tsMnuPlaySoundWhenFinished})
        Me.tsMnuWhenEncodeIsFinished.Name = "tsMnuWhenEncodeIsFinished"
        Me.tsMnuWhenEncodeIsFinished.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuWhenEncodeIsFinished.Text = "When Encode is Finished"
        '
        'tsMnuDisplayMessageWhenFinished
        '
        Me.tsMnuDisplayMessageWhenFinished.CheckOnClick = True
        Me.tsMnuDisplayMessageWhenFinished.Name = "tsMnuDisplayMessageWhenFinished"
        Me.tsMnuDisplayMessageWhenFinished.Size = New System.Drawing.Size(176, 22)
        Me.tsMnuDisplayMessageWhenFinished.Text = "Display Message"
        Me.tsMnuDisplayMessageWhenFinished.ToolTipText = "When a encoding job is done, then a message will pop up"
        '
        'tsMnuPlaySoundWhenFinished
        '
        Me.tsMnuPlaySoundWhenFinished.Checked = True
        Me.tsMnuPlaySoundWhenFinished.CheckOnClick = True
        Me.tsMnuPlaySoundWhenFinished.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsMnuPlaySoundWhenFinished.Name = "tsMnuPlaySoundWhenFinished"
        Me.tsMnuPlaySoundWhenFinished.Size = New System.Drawing.Size(176, 22)
        Me.tsMnuPlaySoundWhenFinished.Text = "Play Sound"
        Me.tsMnuPlaySoundWhenFinished.ToolTipText = "When a encode has finished, a beep will sound through your speakers"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(265, 6)
        '
        'tsMnuShowAdvancedEncodingInfo
        '
        Me.tsMnuShowAdvancedEncodingInfo.CheckOnClick = True
        Me.tsMnuShowAdvancedEncodingInfo.Name = "tsMnuShowAdvancedEncodingInfo"
        Me.tsMnuShowAdvancedEncodingInfo.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuShowAdvancedEncodingInfo.Text = "Show Advanced Encoding Info"
        Me.tsMnuShowAdvancedEncodingInfo.ToolTipText = "If checked the program will expand to show more encoding data"
        '
        'tsMnuClearAdvancedEncodeInfo
        '
        Me.tsMnuClearAdvancedEncodeInfo.Name = "tsMnuClearAdvancedEncodeInfo"
        Me.tsMnuClearAdvancedEncodeInfo.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuClearAdvancedEncodeInfo.Text = "Clear Advanced Encode Info"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(265, 6)
        '
        'tsMnuThreadsToUse
        '
        Me.tsMnuThreadsToUse.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCmbThreads})
        Me.tsMnuThreadsToUse.Name = "tsMnuThreadsToUse"
        Me.tsMnuThreadsToUse.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuThreadsToUse.Text = "Performance Threads to Use"
        '
        'tsCmbThreads
        '
        Me.tsCmbThreads.Items.AddRange(New Object() {"Auto Select", "1 - Thread", "2 - Threads", "3 - Threads", "4 - Threads", "5 - Threads", "6 - Threads", "7 - Threads", "8 - Threads"})
        Me.tsCmbThreads.Name = "tsCmbThreads"
        Me.tsCmbThreads.Size = New System.Drawing.Size(90, 25)
        Me.tsCmbThreads.ToolTipText = "Select the number of threads for the encoder to use." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Some formats will onl" & _
            "y use 1 or 2 threads." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Default is to allow the program to " & _
            "decide based on your cpu"
        '
        'tsMnuShowAdvancedVideoOptions
        '
        Me.tsMnuShowAdvancedVideoOptions.Name = "tsMnuShowAdvancedVideoOptions"
        Me.tsMnuShowAdvancedVideoOptions.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsMnuShowAdvancedVideoOptions.Size = New System.Drawing.Size(268, 22)
        Me.tsMnuShowAdvancedVideoOptions.Text = "Advanced Video Options"
        Me.tsMnuShowAdvancedVideoOptions.ToolTipText = "Click this to open a window with more settings"
        '
        'tsDdBtnHelp
        '
        Me.tsDdBtnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsDdBtnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsMnuProgramFileSize, Me.ToolStripMenuItem3, Me.tsMnuHelpMessage, Me.tsMnuAboutProgram})
        Me.tsDdBtnHelp.Image = CType(resources.GetObject("tsDdBtnHelp.Image"), System.Drawing.Image)
        Me.tsDdBtnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsDdBtnHelp.Name = "tsDdBtnHelp"
        Me.tsDdBtnHelp.Size = New System.Drawing.Size(29, 22)
        Me.tsDdBtnHelp.Text = "ToolStripDropDownButton1"
        Me.tsDdBtnHelp.ToolTipText = "Click to see the help menu"
        '
        'tsMnuProgramFileSize
        '
        Me.tsMnuProgramFileSize.Name = "tsMnuProgramFileSize"
        Me.tsMnuProgramFileSize.Size = New System.Drawing.Size(180, 22)
        Me.tsMnuProgramFileSize.Text = "Program File Size"
        Me.tsMnuProgramFileSize.ToolTipText = "Click here to see the true size of the entire program"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 6)
        '
        'tsMnuHelpMessage
        '
        Me.tsMnuHelpMessage.Image = CType(resources.GetObject("tsMnuHelpMessage.Image"), System.Drawing.Image)
        Me.tsMnuHelpMessage.Name = "tsMnuHelpMessage"
        Me.tsMnuHelpMessage.Size = New System.Drawing.Size(180, 22)
        Me.tsMnuHelpMessage.Text = "Help Message"
        Me.tsMnuHelpMessage.ToolTipText = "Click to see the basic help message about using the program"
        '
        'tsMnuAboutProgram
        '
        Me.tsMnuAboutProgram.Image = CType(resources.GetObject("tsMnuAboutProgram.Image"), System.Drawing.Image)
        Me.tsMnuAboutProgram.Name = "tsMnuAboutProgram"
        Me.tsMnuAboutProgram.Size = New System.Drawing.Size(180, 22)
        Me.tsMnuAboutProgram.Text = "About Program"
        Me.tsMnuAboutProgram.ToolTipText = "Click to see more info about the program version"
        '
        'btnSelectDestination
        '
        Me.btnSelectDestination.Location = New System.Drawing.Point(4, 87)
        Me.btnSelectDestination.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSelectDestination.Name = "btnSelectDestination"
        Me.btnSelectDestination.Size = New System.Drawing.Size(87, 41)
        Me.btnSelectDestination.TabIndex = 95
        Me.btnSelectDestination.Text = "Select Destination"
        Me.tTip.SetToolTip(Me.btnSelectDestination, "Click here to set the location to save the newly encoded file")
        Me.btnSelectDestination.UseVisualStyleBackColor = False
        '
        'btnSelectSource
        '
        Me.btnSelectSource.Location = New System.Drawing.Point(4, 33)
        Me.btnSelectSource.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnSelectSource.Name = "btnSelectSource"
        Me.btnSelectSource.Size = New System.Drawing.Size(87, 40)
        Me.btnSelectSource.TabIndex = 94
        Me.btnSelectSource.Text = "Select File..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  Source"
        Me.tTip.SetToolTip(Me.btnSelectSource, "Click here to select the source file to re-encode.")
        Me.btnSelectSource.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(527, 37)
        Me.btnExit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(0, 0)
        Me.btnExit.TabIndex = 84
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'tTip
        '
        Me.tTip.AutoPopDelay = 10000
        Me.tTip.InitialDelay = 500
        Me.tTip.ReshowDelay = 100
        '
        'lblEncodeProgress
        '
        Me.lblEncodeProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEncodeProgress.AutoEllipsis = True
        Me.lblEncodeProgress.BackColor = System.Drawing.Color.Transparent
        Me.lblEncodeProgress.Location = New System.Drawing.Point(374, 75)
        Me.lblEncodeProgress.Name = "lblEncodeProgress"
        Me.lblEncodeProgress.Size = New System.Drawing.Size(141, 15)
        Me.lblEncodeProgress.TabIndex = 89
        Me.lblEncodeProgress.Text = "Progress: n/a %"
        Me.tTip.SetToolTip(Me.lblEncodeProgress, "The progress for the current encoding job")
        '
        'lblEncodeTimeRemaining
        '
        Me.lblEncodeTimeRemaining.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEncodeTimeRemaining.BackColor = System.Drawing.Color.Transparent
        Me.lblEncodeTimeRemaining.Location = New System.Drawing.Point(374, 49)
        Me.lblEncodeTimeRemaining.Name = "lblEncodeTimeRemaining"
        Me.lblEncodeTimeRemaining.Size = New System.Drawing.Size(143, 14)
        Me.lblEncodeTimeRemaining.TabIndex = 91
        Me.lblEncodeTimeRemaining.Text = "Time Left: n/a"
        Me.tTip.SetToolTip(Me.lblEncodeTimeRemaining, "The time left before the encoding job will be finished")
        '
        'cmbSelectExtension
        '
        Me.cmbSelectExtension.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSelectExtension.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectExtension.DropDownWidth = 100
        Me.cmbSelectExtension.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSelectExtension.Items.AddRange(New Object() {".avi", ".avi - hq", ".flv", ".flv - hq", ".mov", ".mov - hq", ".mp3", ".mp3 - hq", ".mp4", ".mp4 - h.264_hq", ".mpg - vcd", ".mpg - svcd", ".mpg - dvd_hq", ".wav", ".wav - hq", ".wmv", ".wmv - hq", "________________", ".gif - uncompressed"})
        Me.cmbSelectExtension.Location = New System.Drawing.Point(377, 99)
        Me.cmbSelectExtension.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSelectExtension.Name = "cmbSelectExtension"
        Me.cmbSelectExtension.Size = New System.Drawing.Size(123, 22)
        Me.cmbSelectExtension.TabIndex = 85
        Me.tTip.SetToolTip(Me.cmbSelectExtension, "Select the format you want based on the extension." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Eg.- .wmv will en" & _
            "code to the Windows Media Video format," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  using the source video's quality. But .wmv - hq, will use higher " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  q" & _
            "uality settings.")
        '
        'cMnuNotify
        '
        Me.cMnuNotify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCmnuShowProgram, Me.tsCmnuHideProgram, Me.ToolStripMenuItem1, Me.tsMnuMinimize, Me.cMnuMinimizeToTrayIcon, Me.ToolStripSeparator5, Me.tsMnuExit})
        Me.cMnuNotify.Name = "cMnu"
        Me.cMnuNotify.Size = New System.Drawing.Size(205, 126)
        '
        'tsCmnuShowProgram
        '
        Me.tsCmnuShowProgram.Name = "tsCmnuShowProgram"
        Me.tsCmnuShowProgram.Size = New System.Drawing.Size(204, 22)
        Me.tsCmnuShowProgram.Text = "Show"
        '
        'tsCmnuHideProgram
        '
        Me.tsCmnuHideProgram.Name = "tsCmnuHideProgram"
        Me.tsCmnuHideProgram.Size = New System.Drawing.Size(204, 22)
        Me.tsCmnuHideProgram.Text = "Hide"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(201, 6)
        '
        'tsMnuMinimize
        '
        Me.tsMnuMinimize.Name = "tsMnuMinimize"
        Me.tsMnuMinimize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsMnuMinimize.Size = New System.Drawing.Size(204, 22)
        Me.tsMnuMinimize.Text = "Minimize"
        '
        'cMnuMinimizeToTrayIcon
        '
        Me.cMnuMinimizeToTrayIcon.Name = "cMnuMinimizeToTrayIcon"
        Me.cMnuMinimizeToTrayIcon.Size = New System.Drawing.Size(204, 22)
        Me.cMnuMinimizeToTrayIcon.Text = "Minimize To Tray Icon"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(201, 6)
        '
        'tsMnuExit
        '
        Me.tsMnuExit.AutoToolTip = True
        Me.tsMnuExit.Name = "tsMnuExit"
        Me.tsMnuExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsMnuExit.Size = New System.Drawing.Size(204, 22)
        Me.tsMnuExit.Text = "Exit"
        '
        'nIconTray
        '
        Me.nIconTray.ContextMenuStrip = Me.cMnuNotify
        Me.nIconTray.Icon = CType(resources.GetObject("nIconTray.Icon"), System.Drawing.Icon)
        Me.nIconTray.Text = "csEasy Encoder eXPress Edition"
        Me.nIconTray.Visible = True
        '
        'cMnuDropDown
        '
        Me.cMnuDropDown.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cMnuSelectFolder, Me.cMnuSelectFile})
        Me.cMnuDropDown.Name = "cMnuNotify"
        Me.cMnuDropDown.Size = New System.Drawing.Size(161, 48)
        '
        'cMnuSelectFolder
        '
        Me.cMnuSelectFolder.Name = "cMnuSelectFolder"
        Me.cMnuSelectFolder.Size = New System.Drawing.Size(160, 22)
        Me.cMnuSelectFolder.Text = "Select Folder..."
        Me.cMnuSelectFolder.ToolTipText = "Select where to put the encoded file using the filename in the box"
        '
        'cMnuSelectFile
        '
        Me.cMnuSelectFile.Name = "cMnuSelectFile"
        Me.cMnuSelectFile.Size = New System.Drawing.Size(160, 22)
        Me.cMnuSelectFile.Text = "Select File..."
        Me.cMnuSelectFile.ToolTipText = "Select where to put the encoded file using the filename in the box"
        '
        'txtFFMpegOutput
        '
        Me.txtFFMpegOutput.Font = New System.Drawing.Font("Comic Sans MS", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFFMpegOutput.Location = New System.Drawing.Point(0, 156)
        Me.txtFFMpegOutput.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtFFMpegOutput.Multiline = True
        Me.txtFFMpegOutput.Name = "txtFFMpegOutput"
        Me.txtFFMpegOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFFMpegOutput.Size = New System.Drawing.Size(504, 132)
        Me.txtFFMpegOutput.TabIndex = 98
        Me.txtFFMpegOutput.WordWrap = False
        '
        'lblEncodeElapsedTime
        '
        Me.lblEncodeElapsedTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEncodeElapsedTime.BackColor = System.Drawing.Color.Transparent
        Me.lblEncodeElapsedTime.Location = New System.Drawing.Point(374, 33)
        Me.lblEncodeElapsedTime.Name = "lblEncodeElapsedTime"
        Me.lblEncodeElapsedTime.Size = New System.Drawing.Size(143, 14)
        Me.lblEncodeElapsedTime.TabIndex = 90
        Me.lblEncodeElapsedTime.Text = "Time: n/a"
        '
        'tssLblStatus
        '
        Me.tssLblStatus.AutoSize = False
        Me.tssLblStatus.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssLblStatus.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tssLblStatus.Name = "tssLblStatus"
        Me.tssLblStatus.Size = New System.Drawing.Size(164, 20)
        Me.tssLblStatus.Text = "Status: idle"
        Me.tssLblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLblStatus.ToolTipText = "Will show various info related to the encoding process"
        '
        'tssLblInternalPosition
        '
        Me.tssLblInternalPosition.AutoSize = False
        Me.tssLblInternalPosition.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssLblInternalPosition.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tssLblInternalPosition.Name = "tssLblInternalPosition"
        Me.tssLblInternalPosition.Size = New System.Drawing.Size(111, 20)
        Me.tssLblInternalPosition.Text = "Position: n/a"
        Me.tssLblInternalPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLblInternalPosition.ToolTipText = "The encoding progress based on the files playback position"
        '
        'tsPBEncode
        '
        Me.tsPBEncode.AutoSize = False
        Me.tsPBEncode.Name = "tsPBEncode"
        Me.tsPBEncode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tsPBEncode.Size = New System.Drawing.Size(105, 19)
        Me.tsPBEncode.ToolTipText = "The progress for the current encode operation"
        '
        'tssLblInternalLength
        '
        Me.tssLblInternalLength.AutoSize = False
        Me.tssLblInternalLength.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tssLblInternalLength.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
        Me.tssLblInternalLength.Name = "tssLblInternalLength"
        Me.tssLblInternalLength.Size = New System.Drawing.Size(111, 20)
        Me.tssLblInternalLength.Text = "Length: n/a"
        Me.tssLblInternalLength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tssLblInternalLength.ToolTipText = "The playback length of the file"
        '
        'tssBottom
        '
        Me.tssBottom.AutoSize = False
        Me.tssBottom.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tssBottom.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.tssBottom.GripMargin = New System.Windows.Forms.Padding(0)
        Me.tssBottom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.tssBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssLblStatus, Me.tssLblInternalPosition, Me.tsPBEncode, Me.tssLblInternalLength})
        Me.tssBottom.Location = New System.Drawing.Point(0, 137)
        Me.tssBottom.Name = "tssBottom"
        Me.tssBottom.Padding = New System.Windows.Forms.Padding(2, 0, 15, 0)
        Me.tssBottom.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tssBottom.ShowItemToolTips = True
        Me.tssBottom.Size = New System.Drawing.Size(504, 25)
        Me.tssBottom.SizingGrip = False
        Me.tssBottom.TabIndex = 105
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(504, 162)
        Me.Controls.Add(Me.lblSourcePath)
        Me.Controls.Add(Me.txtSourceVideoPath)
        Me.Controls.Add(Me.tssBottom)
        Me.Controls.Add(Me.txtDestinationVideoPath)
        Me.Controls.Add(Me.lblAdvancedEncodingInfo)
        Me.Controls.Add(Me.lblDestinationPath)
        Me.Controls.Add(Me.lblEncodeElapsedTime)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cmbSelectExtension)
        Me.Controls.Add(Me.tsTop)
        Me.Controls.Add(Me.btnSelectSource)
        Me.Controls.Add(Me.lblEncodeProgress)
        Me.Controls.Add(Me.btnSelectDestination)
        Me.Controls.Add(Me.lblEncodeTimeRemaining)
        Me.Controls.Add(Me.txtFFMpegOutput)
        Me.Font = New System.Drawing.Font("Arial", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(510, 340)
        Me.MinimumSize = New System.Drawing.Size(510, 189)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  csEasy Encoder 2011 eXPress"
        Me.tsTop.ResumeLayout(False)
        Me.tsTop.PerformLayout()
        Me.cMnuNotify.ResumeLayout(False)
        Me.cMnuDropDown.ResumeLayout(False)
        Me.tssBottom.ResumeLayout(False)
        Me.tssBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTop As System.Windows.Forms.ToolStrip
    Friend WithEvents tsBtnStartEncode As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsBtnCancelEncode As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsBtnOpenEncodeVideo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents tsMnuOpenFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsdBtnOptions As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsMnuAutoNameDestinationFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMnuThreadsToUse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCmbThreads As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents btnSelectDestination As System.Windows.Forms.Button
    Friend WithEvents txtDestinationVideoPath As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectSource As System.Windows.Forms.Button
    Friend WithEvents txtSourceVideoPath As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tTip As System.Windows.Forms.ToolTip
    Friend WithEvents cMnuNotify As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsMnuOverwriteOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAdvancedEncodingInfo As System.Windows.Forms.Label
    Friend WithEvents tsMnuShowAdvancedEncodingInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nIconTray As System.Windows.Forms.NotifyIcon
    Friend WithEvents tsMnuAllowEscapeKeyToClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuShowTrayIcon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMnuDropDown As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsMnuMinimize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cMnuMinimizeToTrayIcon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cMnuSelectFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cMnuSelectFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuWhenEncodeIsFinished As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuDisplayMessageWhenFinished As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuPlaySoundWhenFinished As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsDdBtnHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsMnuAboutProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuHelpMessage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDestinationPath As System.Windows.Forms.Label
    Friend WithEvents lblSourcePath As System.Windows.Forms.Label
    Friend WithEvents tsMnuProgramFileSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsMnuClearAdvancedEncodeInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMnuShowAdvancedVideoOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtFFMpegOutput As System.Windows.Forms.TextBox
    Friend WithEvents lblEncodeElapsedTime As System.Windows.Forms.Label
    Friend WithEvents lblEncodeProgress As System.Windows.Forms.Label
    Friend WithEvents lblEncodeTimeRemaining As System.Windows.Forms.Label
    Friend WithEvents cmbSelectExtension As System.Windows.Forms.ComboBox
    Friend WithEvents tssBottom As System.Windows.Forms.StatusStrip
    Friend WithEvents tssLblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssLblInternalPosition As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsPBEncode As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents tssLblInternalLength As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsCmnuShowProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsCmnuHideProgram As System.Windows.Forms.ToolStripMenuItem

End Class

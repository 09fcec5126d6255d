Imports System.IO

''' <summary>
''' These tests drive the menu items of the main form and the forms those items open, reading the
''' results from controls, settings, public fields and the files written.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub AdvancedVideoOptionsReachTheEncodeAndComeBack()
        Dim folder = NewFolder()
        Try
            Dim main = StartMain(source:=Clip(1))
            ' The menu item opens the default instance of frmAdvancedVideoOptions.
            main.tsMnuShowAdvancedVideoOptions.PerformClick()
            Dim options = Global.csEasyEncoder2011.My.MyProject.Forms.frmAdvancedVideoOptions
            options.cmbMaximumBFrames.Text = "2"
            options.cmbReferenceFrames.Text = "3"
            options.cmbVideoResolution.SelectedItem = "vga - 640x480"
            options.cmbVideoAspectRatio.SelectedItem = "4:3 - (1.33)"
            options.chkDeInterlace.Checked = True
            options.btnSaveSettings.PerformClick()
            ' Saving turns each choice into an ffmpeg argument with a leading space in a public
            ' field of the main form. For example, "vga - 640x480" becomes " -s 640x480".
            Assert.Equal({" -bf 2", " -refs 3", " -s 640x480", " -aspect 4:3", " -vf yadif"},
                         {main.numberOfBFrames, main.numberOfReferenceFrames, main.videoResolution, main.videoAspectRatio, main.deinterlaceVideo})
            Encode(main, ".avi", Path.Combine(folder, "options"))
            Assert.True(File.Exists(Path.Combine(folder, "options.avi")))

            main.tsMnuShowAdvancedVideoOptions.PerformClick()
            ' My.Forms builds a new default instance if the last one was disposed. The saved
            ' B-frame and reference values must show again in it.
            options = Global.csEasyEncoder2011.My.MyProject.Forms.frmAdvancedVideoOptions
            Assert.Equal("2", options.cmbMaximumBFrames.Text)
            Assert.Equal("3", options.cmbReferenceFrames.Text)
            options.cmbVideoResolution.SelectedItem = "-<< Custom Resolution (User Defined) >"
            ' Half-filled custom values such as "x600" and "16:" leave the resolution and aspect
            ' fields empty.
            options.txtCustomVideoResolution.Text = "x600"
            options.cmbVideoAspectRatio.SelectedItem = "<< Custom Aspect Ratio (User Defined) >"
            options.txtCustomVideoAspectRatio.Text = "16:"
            options.btnSaveSettings.PerformClick()
            Assert.Equal("", main.videoResolution)
            Assert.Equal("", main.videoAspectRatio)

            ' Escape leaves the options without applying them.
            main.tsMnuShowAdvancedVideoOptions.PerformClick()
            options = Global.csEasyEncoder2011.My.MyProject.Forms.frmAdvancedVideoOptions
            options.cmbMaximumBFrames.Text = "5"
            ' As the message loop hands on a key: the dialog keys first, then the control.
            Dim escape = Message.Create(options.cmbMaximumBFrames.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero)
            ' &H100 is WM_KEYDOWN. The key goes through PreProcessMessage first, so the form's
            ' dialog-key handling sees Escape, and it reaches WndProc only when that leaves it
            ' unhandled.
            If Not options.cmbMaximumBFrames.PreProcessMessage(escape) Then CallProtected(options.cmbMaximumBFrames, "WndProc", escape)
            ' Escape must close the options form within five seconds, and the unsaved B-frame
            ' value of 5 is discarded.
            Assert.True(PumpUntil(Function() options.IsDisposed, 5))
            Assert.Equal(" -bf 2", main.numberOfBFrames)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OpenFolderShowsTheEncodedFile()
        Dim folder = NewFolder()
        ' Put ahead of the explorer stand-in on PATH, it records what Open Folder asks for.
        Dim recorder = Path.Combine(folder, "explorer")
        ' The script writes whatever arguments it receives into recorder.args, so the test can
        ' read what Open Folder passed.
        File.WriteAllText(recorder, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & recorder & ".args""" & vbLf)
        Process.Start("chmod", "+x " & recorder).WaitForExit()
        Dim searchPath = Environment.GetEnvironmentVariable("PATH")
        ' Putting the test folder first on PATH makes process lookup find the explorer script
        ' before any other; the old PATH is restored in Finally.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Try
            Dim main = StartMain(source:=Clip(1))
            Answer("OK")
            main.tsMnuOpenFolder.PerformClick()
            ' Before any encode there is no output file, so Open Folder only shows this message.
            Assert.Equal("  File Doesn't Exist...", LastCaption)

            Encode(main, ".avi", Path.Combine(folder, "result"))
            main.tsMnuOpenFolder.PerformClick()
            ' The script runs in its own process, so the test waits up to ten seconds for its
            ' output file to fill.
            Assert.True(PumpUntil(Function() File.Exists(recorder & ".args") AndAlso New FileInfo(recorder & ".args").Length > 0, 10))
            ' The argument is "/select," followed by the full path of the encoded file, with its
            ' .avi extension added.
            Assert.Equal("/select," & Path.Combine(folder, "result.avi"), File.ReadAllText(recorder & ".args").Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", searchPath)
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsMenuResizesClearsTheLogAndTogglesTheTrayIcon()
        Try
            Dim main = StartMain()
            ' Each click switches the form between its maximum and minimum heights and saves the
            ' choice in showAdvancedInfo.
            main.tsMnuShowAdvancedEncodingInfo.PerformClick()
            Assert.Equal(main.MaximumSize.Height, main.Height)
            Assert.True(Settings.showAdvancedInfo)
            main.tsMnuShowAdvancedEncodingInfo.PerformClick()
            Assert.Equal(main.MinimumSize.Height, main.Height)
            Assert.False(Settings.showAdvancedInfo)

            main.txtFFMpegOutput.Text = "ffmpeg output"
            main.tsMnuClearAdvancedEncodeInfo.PerformClick()
            Assert.Equal("", main.txtFFMpegOutput.Text)

            ' The tray icon is cleared on the first click and then set back to the form's own Icon
            ' object on the second.
            main.tsMnuShowTrayIcon.PerformClick()
            Assert.Null(main.nIconTray.Icon)
            main.tsMnuShowTrayIcon.PerformClick()
            Assert.Same(main.Icon, main.nIconTray.Icon)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenuShowsSizeHelpAndAbout()
        Try
            Dim main = StartMain()
            ' All files under the startup folder are summed, including subfolders. Dividing by
            ' 1048576 gives MB, and Math.Round rounds halves to even, so 2.5 MB shows as "2".
            Dim bytes = New DirectoryInfo(Application.StartupPath).GetFiles("*.*", SearchOption.AllDirectories).Sum(Function(file) file.Length)
            Answer("OK")
            main.tsMnuProgramFileSize.PerformClick()
            Assert.EndsWith("Program Filesize is: " & FormatNumber(Math.Round(bytes / 1048576), 0) & " MB", LastMessage)

            Answer("OK")
            main.tsMnuHelpMessage.PerformClick()
            Assert.Equal("  Help Message...", LastCaption)
            ' The help message also drops down the format list, which is closed again so later
            ' steps see it shut.
            Assert.True(main.cmbSelectExtension.DroppedDown)
            main.cmbSelectExtension.DroppedDown = False

            main.tsMnuAboutProgram.PerformClick()
            Dim about = Global.csEasyEncoder2011.My.MyProject.Forms.frmAbout
            Assert.Equal("About csEasy Encoder 2011 eXPress", about.Text)
            Assert.Equal({"csEasy Encoder 2011 eXPress Edition", "Version 1.0.0.0", "Copyright © 2011", "csEasy Encoder"},
                         {about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCopyright.Text, about.LabelCompanyName.Text})
            Assert.StartsWith("Re-encodes audio and video files with ffmpeg", about.TextBoxDescription.Text)
            Answer("OK")
            ' The first link is clicked through the protected OnLinkClicked, and the message it
            ' shows ends with the startup path.
            CallProtected(about.llInstalledLocation, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.llInstalledLocation.Links(0)))
            Assert.EndsWith(Application.StartupPath, LastMessage)
        Finally
            CloseAll()
        End Try
    End Sub
End Class

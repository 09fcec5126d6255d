Imports System.IO

''' <summary>
''' Each test drives frmMain's default instance through a real ffmpeg encode. The tests run one at a
''' time, and every one ends in CloseAll, so queued answers and open forms don't carry into the next
''' test.
''' </summary>
Public Class EncodeTests

    <Fact>
    Public Sub EveryFormatBecomesItsFile()
        Dim folder = NewFolder()
        Try
            ' StartMain saves the one-second clip as the last source path, so the form opens with
            ' it already in the source box.
            Dim main = StartMain(source:=Clip(1))
            For Each format As String In main.cmbSelectExtension.Items
                ' The format list also holds entries that don't start with a dot; these are not
                ' encoded.
                If Not format.StartsWith(".") Then Continue For
                ' Gif formats open a dialog with an OK button. The answer is queued before the
                ' encode so that its timer clicks the button while Encode pumps messages.
                If format.StartsWith(".gif") Then Answer("OK")
                ' Spaces are dropped and dots become underscores, so each format gets its own
                ' dot-free base name: ".mp4 - h.264_hq" becomes "_mp4-h_264_hq".
                Dim destination = Path.Combine(folder, format.Replace(" ", "").Replace(".", "_"))
                Encode(main, format, destination)
                Assert.Equal("Status: Finished!/Ended!", main.tssLblStatus.Text)
                ' The written file is the base name plus the item's first four characters, for
                ' example "_mp4-h_264_hq.mp4". The format is passed as the message so that a
                ' failure names it.
                Assert.True(New FileInfo(destination & format.Substring(0, 4)).Length > 0, format)
            Next
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub FinishedEncodeShowsLengthProgressAndLog()
        Dim folder = NewFolder()
        Try
            Dim main = StartMain()
            ' The source is typed after the start here instead of coming from the saved setting.
            main.txtSourceVideoPath.Text = Clip(3)
            ' This setting is changed after StartMain, so Start finds no ffmpeg. Its Yes question
            ' and its file dialog are answered by the two queued timers, and each timer clicks the
            ' first dialog showing its button.
            Settings.ffMPegLocation = "/missing/ffmpeg.exe"
            Answer("Yes")
            Answer("Open", "/usr/bin/ffmpeg")
            Encode(main, ".avi", Path.Combine(folder, "clip"))

            ' The path picked in the Open dialog is saved as the new ffmpeg location.
            Assert.Equal("/usr/bin/ffmpeg", Settings.ffMPegLocation)
            Assert.Equal("Status: Finished!/Ended!", main.tssLblStatus.Text)
            ' A three-second clip ends with length and position both at 00:00:03 and progress at
            ' 100%.
            Assert.Equal("Length: 00:00:03", main.tssLblInternalLength.Text)
            Assert.Equal("Position: 00:00:03", main.tssLblInternalPosition.Text)
            Assert.Equal("Progress: 100%", main.lblEncodeProgress.Text)
            Assert.True(main.tsBtnStartEncode.Enabled)
            Assert.False(main.tsBtnCancelEncode.Enabled)
            ' ffmpeg's log ends up in the output box, including its Duration line for the input.
            Assert.Contains("Duration: 00:00:03", main.txtFFMpegOutput.Text)
            Assert.True(File.Exists(Path.Combine(folder, "clip.avi")))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub CancelStopsARunningEncode()
        Try
            ' StartLongEncode returns once Cancel is enabled, so the 120-second DVD encode is
            ' still running when Cancel is clicked.
            Dim main = StartLongEncode()
            main.tsBtnCancelEncode.PerformClick()
            Assert.True(PumpUntil(Function() main.tssLblStatus.Text = "Status: Encoding Canceled!"))
            ' The status already ends in "!", so this waits only for the worker thread to end.
            WaitForEncode(main)
            Assert.True(main.tsBtnStartEncode.Enabled)
            Assert.False(main.tsBtnCancelEncode.Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Each of these ends the click with nothing started and Start usable again.</summary>
    <Fact>
    Public Sub StartRefusesWhatItCannotEncode()
        Dim folder = NewFolder()
        Try
            Dim main = StartMain(source:=Clip(1), destination:=Path.Combine(folder, "out"))
            ' Pump(200) gives Answer's 100 ms timer time to click. The checks then confirm that
            ' the dialog shown had this caption, no encode thread exists, the running flag is
            ' False and Start is enabled.
            Dim nothingStarted = Sub(caption As String)
                                     Pump(200)
                                     Assert.Equal(caption, LastCaption)
                                     Assert.Null(Field(main, "encodeThread"))
                                     Assert.False(CBool(Field(main, "encodingStillRunning")))
                                     Assert.True(main.tsBtnStartEncode.Enabled)
                                 End Sub

            Answer("OK")
            main.txtDestinationVideoPath.Text = "/missing/folder/out"
            main.tsBtnStartEncode.PerformClick()
            ' A destination folder that doesn't exist is refused with an OK message.
            nothingStarted("  Can't Find the Directory Path")

            main.txtDestinationVideoPath.Text = Path.Combine(folder, "out")
            main.cmbSelectExtension.SelectedItem = "________________"
            main.tsBtnStartEncode.PerformClick()
            ' No answer is queued for this click, so the caption checked is still the one from the
            ' first click. The idle status is what shows that the underscore item was refused.
            nothingStarted("  Can't Find the Directory Path")
            Assert.Equal("Status: idle", main.tssLblStatus.Text)

            ' A missing preset file for the h.264_hq format brings up a question, which is
            ' answered No.
            Settings.x264PresetLocation = "/missing/libx264-hq.ffpreset"
            main.cmbSelectExtension.SelectedItem = ".mp4 - h.264_hq"
            Answer("No")
            main.tsBtnStartEncode.PerformClick()
            nothingStarted("  .264 Preset File not Found!")
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>With Auto-Overwrite off, Start asks only when the chosen format's file is there.</summary>
    <Fact>
    Public Sub OverwriteQuestionLooksAtTheChosenFormatsFile()
        Dim destination = Path.Combine(NewFolder(), "old")
        File.WriteAllText(destination & ".avi", "old")
        File.WriteAllText(destination & ".mov", "old")
        Try
            Dim main = StartMain(source:=Clip(1), destination:=destination)
            ' Auto-Overwrite is turned off so that Start has to decide whether to ask.
            main.tsMnuOverwriteOutput.Checked = False
            ' Clicked only once a question shows: not for .mp3, then for .mov.
            Answer("No")
            LastCaption = Nothing
            main.cmbSelectExtension.SelectedItem = ".mp3"
            main.tsBtnStartEncode.PerformClick()
            Assert.Null(LastCaption)
            ' The mp3 encode must end before the next Start.
            WaitForEncode(main)
            Assert.True(File.Exists(destination & ".mp3"))

            main.cmbSelectExtension.SelectedItem = ".mov"
            main.tsBtnStartEncode.PerformClick()
            ' The question's caption is the full path of the existing file. Answering No leaves
            ' its "old" content untouched.
            Assert.Equal(destination & ".mov", LastCaption)
            Assert.Equal("old", File.ReadAllText(destination & ".mov"))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ThreadItemReachesTheCommandExceptForFlvAndWmv()
        Dim folder = NewFolder()
        Try
            Dim main = StartMain(source:=Clip(1))
            ' Index 3 of the thread list puts "-threads 3 " at the head of the command for .avi,
            ' while .flv and .wmv always get "-threads 1 ".
            main.tsCmbThreads.SelectedIndex = 3
            For Each format As String In {".avi", ".flv", ".wmv"}
                Encode(main, format, Path.Combine(folder, format.Substring(1)))
                Assert.StartsWith(If(format = ".avi", "-threads 3 ", "-threads 1 "), CStr(Field(main, "encodeCommandToExecute")))
                Assert.Equal("Status: Finished!/Ended!", main.tssLblStatus.Text)
            Next
        Finally
            CloseAll()
        End Try
    End Sub
End Class

Imports System.Threading 'Gives support to new thread, picture can be moved without freezing.
Imports System.IO 'Gives support to file reading/writing

Public Class frmMain

    ''' <summary>
    ''' Full path of the input file, quoted into the -i argument of every command.
    ''' </summary>
    Dim encodeSourceFilename As String

    ''' <summary>
    ''' Output path. It is held without an extension in the text box, and the format's extension is
    ''' appended here before ffmpeg runs and before the open-file and open-folder menus use it.
    ''' </summary>
    Dim encodeDestinationFilename As String

    ''' <summary>
    ''' Value passed to ffmpeg's -threads option. Index 0 of the threads box maps to the processor
    ''' count, and any other index n maps to n threads.
    ''' </summary>
    Dim encodeThreadCount As Integer = Environment.ProcessorCount

    ''' <summary>
    ''' Worker thread that runs startTheEncoding_Main, so the form keeps handling messages while
    ''' ffmpeg reads and writes.
    ''' </summary>
    Dim encodeThread As Thread

    ''' <summary>
    ''' Argument string for ffmpeg. It is left as Nothing when no format branch matches or the user
    ''' backs out, and that is how the pre-encoding step tells whether to start the worker.
    ''' </summary>
    Dim encodeCommandToExecute As String

    Dim encodeCommandPresetPath As String

    Dim encodeFFMPEGPath As String

    ''' <summary>
    ''' Seconds of output encoded so far, read from ffmpeg's "time=" text and kept no larger than
    ''' encodeDuration.
    ''' </summary>
    Dim encodeProgressValue As Int32

    Dim encodePosition As Int32

    ''' <summary>
    ''' Length of the source in whole seconds, taken from ffmpeg's "Duration:" line and used as the
    ''' progress bar Maximum.
    ''' </summary>
    Dim encodeDuration As Int32

    ''' <summary>
    ''' The ffmpeg process of the current or last encode. The cancel button kills it, and the next
    ''' encode disposes it before making a new one.
    ''' </summary>
    Dim ffmpegProcess As Process

    Dim encodeStream As StreamReader

    Dim encodeStreamText As String

    ''' <summary>
    ''' Decides which message encodeExitEvent shows. Start clears it, Cancel and a failed read set
    ''' it, and ffmpeg's "Lsize" line clears it again.
    ''' </summary>
    Dim encodingWasCanceled As Boolean

    ''' <summary>
    ''' True from the moment Start is accepted until the job ends, is canceled or is abandoned.
    ''' While it is True, closing the form asks for confirmation.
    ''' </summary>
    Dim encodingStillRunning As Boolean


    Dim startTime As Long
    ''' <summary>
    ''' timeLeft holds the remaining-time estimate shown in lblEncodeTimeRemaining.
    ''' </summary>
    Dim elapsedTime, timeLeft As TimeSpan

    ''' <summary>
    ''' Wall-clock seconds spent per second of encoded output, the rate that timeLeft is based on.
    ''' </summary>
    Dim timeLeftAverage As Double

    ''' <summary>
    ''' Executable started for each encode. Load fills it from settings or a path next to the
    ''' program, and Start can replace it through a file dialog.
    ''' </summary>
    Dim ffmpegPath As String

    ''' <summary>
    ''' Preset file for the x264 mp4 formats. In the mp4 branch it is replaced with the quoted
    ''' settings path before it goes into -fpre.
    ''' </summary>
    Dim x264MP4presetPath As String

    ''' <summary>
    ''' The press point on the top strip and the offset the mouse has moved from it, used to drag
    ''' the window.
    ''' </summary>
    Dim moveStartX, moveStartY, moveEndX, moveEndY As Integer
    Dim showAdvancedEncodingData As Boolean
    ''' <summary>
    ''' These option strings are concatenated directly after the quoted source path with no
    ''' separator added, so a non-empty value needs its own leading space. Left empty, they add
    ''' nothing to the command.
    ''' </summary>
    Public videoResolution As String = ""
    Public videoAspectRatio As String = ""
    Public deinterlaceVideo As String = ""
    Public numberOfBFrames As String = ""
    Public numberOfReferenceFrames As String = ""
    Public twoPassEncoding As Boolean

    ''' <summary>
    ''' Runs from Process.Exited on the form's thread, through the process's SynchronizingObject.
    ''' Both outcomes end here.
    ''' </summary>
    Sub encodeExitEvent(ByVal sender As Object, ByVal e As EventArgs)

        'Check to if the encode has been canceled. Give message....
        If encodingWasCanceled Then
            ' The cancel path reaches this branch after Kill makes the process exit.
            tssLblStatus.Text = "Status: Encoding Canceled!"
            If tsMnuPlaySoundWhenFinished.Checked Then
                Beep()
            End If
            ' Blocks the form's thread for half a second between the beep and the message box.
            System.Threading.Thread.Sleep(500)
            If tsMnuDisplayMessageWhenFinished.Checked Then
                MessageBox.Show("The encoding operation was canceled!", "  Canceled Encode", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            tssLblStatus.Text = "Status: Finished!/Ended!"

            If tsMnuPlaySoundWhenFinished.Checked Then
                Beep()
            End If
            System.Threading.Thread.Sleep(500)
            If tsMnuDisplayMessageWhenFinished.Checked Then
                MessageBox.Show("The encoding operation has Finished!/Ended!", "  Finished Encoding", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        ' The job is over either way, so Start comes back and Cancel goes away until the next
        ' "Duration:" line.
        encodingStillRunning = False
        tsBtnStartEncode.Enabled = True
        tsBtnCancelEncode.Enabled = False
    End Sub

    ''' <summary>
    ''' Runs on the form's thread from the Start click. It picks the thread count and destination,
    ''' builds the ffmpeg argument string for the selected format, and then starts the worker thread
    ''' or puts the buttons back when no command was made.
    ''' </summary>
    Sub startTheEncoding_PreEncodingTasks()
        tssLblStatus.Text = "Status: Processing Request..."
        encodeSourceFilename = txtSourceVideoPath.Text

        'Selects the threads to use...
        If tsCmbThreads.SelectedIndex <= 0 Then
            encodeThreadCount = Environment.ProcessorCount
        Else
            encodeThreadCount = tsCmbThreads.SelectedIndex
        End If

        ' Cleared first so the check after the format chain only sees a command built on this
        ' call.
        encodeCommandToExecute = Nothing


        ' Each branch appends its own extension to the extension-less text box path. For example
        ' source C:\v\a.mov, destination C:\v\a_Encoded and 4 threads on ".avi" give: -threads 4
        ' -i "C:\v\a.mov" -y "C:\v\a_Encoded.avi". The "-y" before the output lets ffmpeg
        ' overwrite a file that is already there.
        With cmbSelectExtension

            'Encoding Formats and the commands to execute...
            '.avi, .flv, Mov, .mp3, .mp4, .mpg, .wav, .wmv
            If .SelectedItem.ToString = ".avi" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".avi"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -y " & """" & encodeDestinationFilename & """"


            ElseIf .SelectedItem.ToString = ".avi - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".avi"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -ab 192k -ar 44100 -b 2500k -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".flv" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".flv"
                ' The flv entries always pass "-threads 1", whatever was chosen in the threads
                ' box, and they do not use the advanced video options.
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & " -ar 44100 -y " & """" & encodeDestinationFilename & """"
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & " -ar 44100 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".flv - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".flv"
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & " -b 2500k -ab 192000 -ar 44100 -y " & """" & encodeDestinationFilename & """"
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & " -b 2500k -ab 192000 -ar 44100 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mov" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mov"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -y " & """" & encodeDestinationFilename & """"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mov - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mov"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -b 2500k -ab 192k -ar 44100 -y " & """" & encodeDestinationFilename & """"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -b 2500k -ab 192k -ar 44100 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mp3" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mp3"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -ab 128k -ar 44100 -y " & """" & encodeDestinationFilename & """"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -ab 128k -ar 44100 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mp3 - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mp3"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -ab 224k -ar 48000 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mp4" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mp4"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -b 2000k -ar 44100 -ab 160k -y " & """" & encodeDestinationFilename & """"

            ' Matches every entry that starts with ".mp4 - h", so they all share one x264 command.
            ElseIf .SelectedItem.ToString.StartsWith(".mp4 - h") Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mp4"

                ' The x264 formats need the preset file. If it is missing the user can point to
                ' it, and the chosen path goes into settings, which the command below then reads.
                If My.Computer.FileSystem.FileExists(My.Settings.x264PresetLocation) = False Then
                    DialogResult = MessageBox.Show("I cannot find the required x.264 file at: " & My.Settings.x264PresetLocation & " which is required to encode in this format.", "  .264 Preset File not Found!", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                    If DialogResult = Windows.Forms.DialogResult.Yes Then
                        tsBtnOpenEncodeVideo.Enabled = True
                        Dim x264PresetOFD As New OpenFileDialog

                        With x264PresetOFD
                            .Title = "Tell me where I can find the libx264-hq.ffpreset file at."
                            .Filter = "LIBx264-hq.ffpreset File (*.ffpreset)|libx264-hq.ffpreset|All Files (*.*)|*.*"
                            'Make sure user clicked OK.
                            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                                x264MP4presetPath = x264PresetOFD.FileName
                                My.Settings.x264PresetLocation = x264PresetOFD.FileName
                            Else
                                'User canceled from opening from the file dialog, exiting here...
                                tsBtnCancelEncode.Enabled = False
                                tsBtnStartEncode.Enabled = True
                                encodingStillRunning = False
                                Exit Sub
                            End If
                        End With

                    Else
                        'User canceled from NOT opening the file dialog, exiting here...
                        tsBtnCancelEncode.Enabled = False
                        tsBtnStartEncode.Enabled = True
                        encodingStillRunning = False
                        Exit Sub

                    End If


                End If

                ' Rebuilt from settings and wrapped in quotes, so a path with spaces stays a
                ' single -fpre argument.
                x264MP4presetPath = Chr(34) & My.Settings.x264PresetLocation & Chr(34)

                ' This command leaves out numberOfBFrames and numberOfReferenceFrames and includes
                ' only resolution, aspect and deinterlace.
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & deinterlaceVideo & " -vcodec libx264 -fpre " & x264MP4presetPath & " -b 4500k -ab 256k -ar 48000 -y " & """" & encodeDestinationFilename & """"

            ' The three mpg entries hand the encoding settings to ffmpeg's NTSC "-target" presets
            ' and differ only in the target name.
            ElseIf .SelectedItem.ToString = ".mpg - vcd" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mpg"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -target ntsc-vcd -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mpg - svcd" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mpg"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -target ntsc-svcd -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".mpg - dvd_hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".mpg"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfBFrames & numberOfReferenceFrames & deinterlaceVideo & " -target ntsc-dvd -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".wav" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".wav"
                ' Uncompressed 16-bit PCM audio. The hq entry uses 24-bit samples at 48000 Hz.
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -acodec pcm_s16le " & " -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".wav - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".wav"
                encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -acodec pcm_s24le -ar 48000 -ab 192000 -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".wmv" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".wmv"
                ' The wmv entries also pass a single thread and leave out the B-frame option.
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfReferenceFrames & deinterlaceVideo & " -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".wmv - hq" Then
                encodeDestinationFilename = txtDestinationVideoPath.Text & ".wmv"
                encodeCommandToExecute = "-threads 1 -i " & """" & encodeSourceFilename & """" & videoResolution & videoAspectRatio & numberOfReferenceFrames & deinterlaceVideo & " -ab 192k -ar 44100 -b 2500k -y " & """" & encodeDestinationFilename & """"

            ElseIf .SelectedItem.ToString = ".gif - uncompressed" Then
                ' Only OK builds a command. Cancel leaves it Nothing, and the Else below then
                ' resets the buttons.
                If MessageBox.Show("This will convert the video to an UnCompressed .GIF file.Depending on the size of the source video the animated .gif could be Huge! Even in Giga-Bytes sizes." & vbNewLine & vbNewLine & "So do you want to continue on? This feature hasn't been throughly tested yet either. Run at your own risk!", "  Confirm the Encode!", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    encodeDestinationFilename = txtDestinationVideoPath.Text & ".gif"
                    encodeCommandToExecute = "-threads " & encodeThreadCount.ToString & " -i " & """" & encodeSourceFilename & """" & " -pix_fmt rgb24 -y " & """" & encodeDestinationFilename & """"
                End If

            End If

        End With

        ' For strings, VB treats Nothing and "" as equal, so an empty command also takes the idle
        ' path.
        If encodeCommandToExecute <> Nothing Then
            ' From here on the worker owns the process, and the form is updated only through
            ' Invoke and the Exited event.
            encodeThread = New Thread(AddressOf startTheEncoding_Main)
            encodeThread.Start()
        Else
            tssLblStatus.Text = "Status: idle"
            tsBtnStartEncode.Enabled = True
            encodingStillRunning = False
        End If

    End Sub

    ''' <summary>
    ''' Worker-thread body. It starts ffmpeg with the prepared arguments, reads its standard error
    ''' until the stream ends, and forwards each line to the form's thread, where "Duration:" sets
    ''' up the progress bar, "time=" moves it, and "Lsize" marks a finished encode.
    ''' </summary>
    Sub startTheEncoding_Main()
        'Here we create a new ffmpeg.exe process, and execute the command as provided by the user.
        '-y to overwrite exist output file automaticly.


        Try

            ' Releases the last encode's process and its streams before the next one.
            If ffmpegProcess IsNot Nothing Then ffmpegProcess.Dispose()
            ' A new Process for each encode, so its handler, start info and streams belong only to
            ' this job.
            ffmpegProcess = New Process

            'Add an event for when the process is closed (either is ended before it's done, or when finished.
            AddHandler ffmpegProcess.Exited, AddressOf encodeExitEvent
            ' With the form as synchronizing object, Exited is raised on the form's thread, so
            ' encodeExitEvent may touch controls directly.
            ffmpegProcess.SynchronizingObject = Me

            ffmpegProcess.StartInfo.FileName = ffmpegPath
            ffmpegProcess.StartInfo.Arguments = encodeCommandToExecute
            ' Exited is raised only when EnableRaisingEvents is True.
            ffmpegProcess.EnableRaisingEvents = True
            ffmpegProcess.StartInfo.CreateNoWindow = True
            ' ffmpeg writes its banner, the "Duration:" line and the running "time=" status to
            ' standard error, which this loop parses. Redirection needs UseShellExecute False.
            ffmpegProcess.StartInfo.RedirectStandardError = True
            ffmpegProcess.StartInfo.RedirectStandardInput = True
            ffmpegProcess.StartInfo.UseShellExecute = False
            '-y to overwrite exist output file automaticly, as handled before user commands it.

            Dim tmpStart As Integer = Environment.TickCount
            Application.DoEvents()
            ffmpegProcess.Start()

            Me.Invoke(Sub() tssLblStatus.Text = "Status: Encoding...")
            'handle the ffmpeg.exe process (errors come inside ffmpeg.standarderror ,not...
            Dim st As StreamReader = ffmpegProcess.StandardError()
            ' ReadLine blocks this worker thread until ffmpeg writes a line, and the loop ends
            ' when the stream reports its end after the process closes it.
            Do
                Application.DoEvents()
                'Read the ffmpeg output
                Dim line As String = st.ReadLine()
                ' The controls belong to the form's thread, so each line is handled there.
                Me.Invoke(Sub()
                    txtFFMpegOutput.AppendText(line + vbNewLine)
                    'Write it into the text box.

                    'Check to see what ffmpeg output is...
                    If LTrim(line).StartsWith("Duration:") Then
                        ' Cancel becomes usable only once ffmpeg has reported the input length.
                        tsBtnCancelEncode.Enabled = True
                        ' The length text runs from index 12 to the first comma, which takes the
                        ' untrimmed line to have the two leading spaces ffmpeg indents it with.
                        ' For "  Duration: 00:01:05.50, start: 0.000000" this gives "00:01:05.50",
                        ' so 0 hours, 1 minute and 5 seconds, a 65-second TimeSpan. The hundredths
                        ' are dropped.
                        Dim lengthEnd As Integer = line.IndexOf(",")
                        Dim length As String
                        length = line.Substring(12, lengthEnd - 12)
                        Dim lengthHour, lengthMinute, lengthSecond As Integer
                        lengthHour = Val(length.Substring(0, 2))
                        lengthMinute = Val(length.Substring(3, 2))
                        lengthSecond = Val(length.Substring(6, 2))
                        Dim lengthTime As New TimeSpan(lengthHour, lengthMinute, lengthSecond)
                        tssLblInternalLength.Text = "Length: " & lengthTime.ToString

                        ' Whole seconds become the bar's range, so one bar step is one second of
                        ' source.
                        encodeDuration = CType(lengthTime.TotalSeconds, Int32)
                        tsPBEncode.Maximum = encodeDuration
                        tssLblInternalPosition.Text = "Position: ..."


                    ElseIf line.Contains("time=") Then

                        Dim timeIndex As Integer = line.IndexOf("time=")
                        Dim bitRateIndex As Integer = line.IndexOf("bitrate=", timeIndex)

                        ' The text between "time=" and "bitrate=" is either plain seconds, "time=12.50
                        ' bitrate=" giving 12.5, or the clock form "time=00:01:05.50 bitrate=" giving
                        ' 65.5. The Int32 conversion rounds half to even, giving 12 and 66. With no
                        ' later "bitrate=" the length goes negative, and the throw ends the read loop
                        ' through the Catch below.
                        Dim timeText As String = Trim(line.Substring(timeIndex + 5, bitRateIndex - timeIndex - 5))
                        encodeProgressValue = CType(If(timeText.Contains(":"), TimeSpan.Parse(timeText).TotalSeconds, Val(timeText)), Int32)

                        ' For example 65 of 130 seconds gives Int(0.5 * 100) = 50, shown as
                        ' "Progress: 50%". It is computed before the clamp below, so it can pass
                        ' 100.
                        lblEncodeProgress.Text = "Progress: " & CStr(Int(encodeProgressValue / encodeDuration * 100)) & "%"

                        'This makes sure that that encodeProgressValue doesn't go past the Max, can sometimes throw a error. Prevents that...
                        If (encodeProgressValue > encodeDuration) Then
                            encodeProgressValue = encodeDuration
                        End If

                        tsPBEncode.Value = encodeProgressValue


                        Dim encodePositionTimeSpan As TimeSpan = TimeSpan.FromSeconds(encodeProgressValue)

                        tssLblInternalPosition.Text = "Position: " & encodePositionTimeSpan.ToString

                        Application.DoEvents()
                    End If

                    'The timespan for elapsed time...
                    Dim timeEndTime As TimeSpan = TimeSpan.FromMilliseconds(Environment.TickCount - tmpStart)

                    'here if I divide time / step for a single step time and the multiply it with total steps I have left you will have 
                    'total time left in seconds.
                    If encodeDuration >= 1 AndAlso encodeProgressValue >= 1 Then

                        ' Seconds spent per encoded second, times the seconds still to go. For
                        ' example 20 s elapsed at value 40 of 120 gives 0.5 * 80 = 40 s left.
                        timeLeftAverage = timeEndTime.TotalSeconds / tsPBEncode.Value
                        timeLeft = TimeSpan.FromSeconds(timeLeftAverage * (tsPBEncode.Maximum - tsPBEncode.Value))

                        ' Hours come from Int(TotalHours), so a job longer than a day shows
                        ' 25:00:00 and not 01:00:00.
                        lblEncodeElapsedTime.Text = "Time: " & String.Format("{0:00}:{1:00}:{2:00}", Int(timeEndTime.TotalHours), timeEndTime.Minutes, timeEndTime.Seconds)
                        lblEncodeTimeRemaining.Text = "Time Left: " & String.Format("{0:00}:{1:00}:{2:00}", Int(timeLeft.TotalHours), timeLeft.Minutes, timeLeft.Seconds)

                    End If

                    ' A line holding "Lsize" marks the encode as finished, which clears any
                    ' earlier cancel flag so the Exited handler reports success.
                    If line.Contains("Lsize") Then
                        encodingWasCanceled = False
                    End If
                End Sub)

            Loop Until st.EndOfStream = True

        Catch ex As Exception
            ' A failed read counts as canceled. A finished encode keeps the reset from its Lsize
            ' line, whether the Exited handler runs before or after the Finally below.
            encodingWasCanceled = True
            ' Invoke keeps the message box on the form's thread.
            Me.Invoke(Sub() MessageBox.Show(ex.Message, "  Encoding_Main", MessageBoxButtons.OK))

        Finally
            ' Runs after a normal end and after a failure, so the buttons are always put back
            ' whichever way the read loop ends.
            Me.Invoke(Sub()
                tsBtnStartEncode.Enabled = True
                tsBtnCancelEncode.Enabled = False
            End Sub)

        End Try
    End Sub

    ''' <summary>
    ''' The confirmation and tray cleanup happen only when the escape-key option is checked. Either
    ''' way the exit goes through FormClosing, which still checks for a running encode.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExit.Click

        If tsMnuAllowEscapeKeyToClose.Checked Then
            'If escape key is pressed, close the application...
            If MessageBox.Show("You sure you want to exit?", "  Close Program?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                'For the tray icon to disapper and close program...
                nIconTray.Dispose()
                ' Application.Exit raises FormClosing on open forms, so the running-encode check
                ' and the settings save still happen.
                Application.Exit()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'This closes program quickly if user picks exit...
        If encodingStillRunning = True Then
            ' Anything but Yes keeps the form open. Button2, No, is the default, so pressing Enter
            ' does not close by accident.
            If MessageBox.Show("The program may still be performing an encoding job, You sure you want to exit?", "  May still be Encoding...", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
            End If
        End If

        'Save settings...
        My.Settings.lastPathSource = txtSourceVideoPath.Text
        My.Settings.Save()
        My.Settings.lastPathDestination = txtDestinationVideoPath.Text
        My.Settings.Save()
        My.Settings.lastFormSize = Me.Size

    End Sub

    ''' <summary>
    ''' Sets the ffmpeg and preset paths, picking up stored paths or falling back to the program
    ''' folder and storing that fallback. It selects the first format and all threads, then shows
    ''' first-run help or restores the last source and destination paths.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            'Check and Set the ffmpeg and x264 ffpreset locations in the program...
            'Explorer.ffmpeg will automaticly be there if using the xpress edition.

            If My.Computer.FileSystem.FileExists(My.Settings.ffMPegLocation) Then
                ffmpegPath = My.Settings.ffMPegLocation

            Else
                'File cannot be found, but we trying anyway if program is placed elsewhere...
                ffmpegPath = Application.StartupPath & "\ffmpeg.exe"
                My.Settings.ffMPegLocation = ffmpegPath
                My.Settings.Save()

            End If

            'We now set the x264 preset that is needed to get it to work.

            If My.Computer.FileSystem.FileExists(My.Settings.x264PresetLocation) Then
                x264MP4presetPath = My.Settings.x264PresetLocation

            Else

                x264MP4presetPath = Application.StartupPath & "\libx264-hq.ffpreset"
                My.Settings.x264PresetLocation = x264MP4presetPath
                My.Settings.Save()

            End If

            'Set what to display../
            cmbSelectExtension.SelectedIndex = 0
            tsCmbThreads.SelectedIndex = 0
            Cursor = Cursors.Default

            'If program is being used for the first time...
            'make sure we say where to start using it in a good way...

            If My.Settings.isProgramsFirstRun = True Then

                MessageBox.Show("This program was made to be very easy to use. The drop down box contains the extension to use for the encoding format." & vbNewLine & vbNewLine & _
                                "Eg: If you select |'" & ".avi'| - then the media will be encoded in the avi format while using the source media's quality settings." & vbNewLine & vbNewLine & _
                                "Eg 2: If you select |'" & ".avi - hq" & "'| - then the media will be encoded to the avi format while using higher quality settings for bitrate and so on." & vbNewLine & vbNewLine & _
                                "Eg 3: If you select |'" & ".mpg - dvd" & "'| - then the media will be encoded to the .mpg format while using the higher quality dvd settings and resolution." & vbNewLine & vbNewLine & _
                                 "If you don't have the codecs for the most popular media formats like MPEG4, Quicktime, ect.. I recommend you go to this website: " & "'" & "http://www.codecguide.com/download_kl.htm" & "' and download the Standard or Basic version.", "  First Run Help Message...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' On a first run the remembered paths are not restored. frmMain_Shown clears
                ' the flag once it has dropped the format list open.

            Else

                ' Trim turns blank or whitespace-only stored paths into "", which equals Nothing
                ' here, so they are not restored.
                If Trim(My.Settings.lastPathSource) <> Nothing Then
                    encodeSourceFilename = My.Settings.lastPathSource
                    txtSourceVideoPath.Text = encodeSourceFilename
                End If

                If Trim(My.Settings.lastPathDestination) <> Nothing Then
                    encodeDestinationFilename = My.Settings.lastPathDestination
                    txtDestinationVideoPath.Text = encodeDestinationFilename
                    'This long line is to rebuild the complete path based on the extension currently selected.
                    encodeDestinationFilename = My.Settings.lastPathDestination & cmbSelectExtension.SelectedItem.Substring(0, 4)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Loading Program...", MessageBoxButtons.OK)

        End Try

    End Sub

    ''' <summary>
    ''' Remembers where on the top strip the button went down, in the strip's own coordinates.
    ''' </summary>
    Private Sub tsTop_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsTop.MouseDown
        moveStartX = e.X
        moveStartY = e.Y
    End Sub

    ''' <summary>
    ''' The mouse's offset from the press point moves the form by the same amount. Pressing at
    ''' (10,5) and moving to (14,7) shifts the window 4 right and 2 down, which brings the press
    ''' point back under the cursor.
    ''' </summary>
    Private Sub tsTop_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsTop.MouseMove

        'Code to Receive x,y Coords:
        moveEndX = e.X - moveStartX
        moveEndY = e.Y - moveStartY

        If e.Button = MouseButtons.Left Then
            Me.Location = New Point(moveEndX + Me.Location.X, moveEndY + Me.Location.Y)
        End If
    End Sub

    ''' <summary>
    ''' Checks that the destination folder, ffmpeg.exe and an overwrite answer are all in order,
    ''' marks the job as running and disables Start, then builds and launches the command in
    ''' startTheEncoding_PreEncodingTasks.
    ''' </summary>
    Private Sub tsBtnStartEncode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsBtnStartEncode.Click
        'Enable cross thread calls...
        Try
            ' Turns off the check that would raise an exception when controls are touched from a
            ' thread other than the one that made them.
            CheckForIllegalCrossThreadCalls = False
            ' Reset for each job, so an earlier cancel does not make this job report canceled.
            encodingWasCanceled = False

            If (My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetDirectoryName(txtDestinationVideoPath.Text))) = False Then
                ' The box offers only OK, which is never Yes, so a missing folder always stops the
                ' start here.
                If MessageBox.Show("The destination files parent directory path - " & vbNewLine & vbNewLine & My.Computer.FileSystem.GetParentPath(txtDestinationVideoPath.Text) & vbNewLine & vbNewLine & "Doesn't appear to exist. Make sure the path is available...", "  Can't Find the Directory Path", MessageBoxButtons.OK, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Yes Then
                    'can't find the path...
                    Exit Sub

                End If
            End If

            ' Tests the stored setting, not ffmpegPath. After the user picks a file both are
            ' updated, so the next start passes this check.
            If (File.Exists(My.Settings.ffMPegLocation) = False) Then
                'Tell user we can't find the library...
                If MessageBox.Show("Where is the ffmpeg.exe library at? I'm not seeing it at: " & ffmpegPath & vbNewLine & vbNewLine & "Do you want to tell me where to find it?", "  Not Finding the Encoding Library, Critical Error!", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                    ' Give the user the ability to load the correct path to look for the library path if the ffmpeg.exe cannot be found.

                    tsBtnOpenEncodeVideo.Enabled = True
                    Dim ffmpegOFD As New OpenFileDialog

                    With ffmpegOFD
                        .Title = "Tell me where I can find the ffmpeg.exe library."
                        .Filter = "FFMPEG File (*.exe)|ffmpeg.exe|All Exe Files (*.exe)|*.exe"
                        'Make sure user clicked OK.
                        If .ShowDialog = Windows.Forms.DialogResult.OK Then
                            ffmpegPath = ffmpegOFD.FileName
                            My.Settings.ffMPegLocation = ffmpegOFD.FileName
                        Else
                            'User canceled from opening from the file dialog, exiting here...
                            Exit Sub
                        End If
                    End With


                Else
                    Exit Sub

                End If
            End If

            'If user overwrite selection in the options is false
            'then see if user wants to overwrite file if one already exist

            encodeDestinationFilename = txtDestinationVideoPath.Text & cmbSelectExtension.SelectedItem.Substring(0, 4)
            If (My.Computer.FileSystem.FileExists(encodeDestinationFilename)) = True Then
                ' When the overwrite option is checked the question is skipped, and ffmpeg's "-y"
                ' replaces the file.
                If tsMnuOverwriteOutput.Checked = False Then
                    DialogResult = MessageBox.Show("The output file already Exist at the specified path. Do you want to continue and overwirte the old file?" & vbNewLine & vbNewLine & "You can turn off the auto-overwrite prompt feature in the Options menu." & vbNewLine & vbNewLine & "Over-Write/Replace the old File?", encodeDestinationFilename, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                    If DialogResult = Windows.Forms.DialogResult.No Or DialogResult = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If

            ' Set before the worker starts so closing the form during the encode asks first.
            encodingStillRunning = True

            'Disable the button to avoid the users excessive clicks.	

            sender.enabled = False
            Application.DoEvents()

            'Run the main conversion script in a thread so it won't freeze the main form.

            startTheEncoding_PreEncodingTasks()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "  From Convert Button", MessageBoxButtons.OK)

        End Try

    End Sub

    ''' <summary>
    ''' Kills a running ffmpeg and marks the job as canceled. The process's exit then reaches
    ''' encodeExitEvent, which shows the canceled message.
    ''' </summary>
    Private Sub tsBtnCancelEncode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsBtnCancelEncode.Click

        Try

            If ffmpegProcess Is Nothing = False Then
                If ffmpegProcess.HasExited = False Then
                    ' Set before Kill so the Exited handler, which runs after this handler
                    ' returns, reads True.
                    encodingWasCanceled = True
                    ffmpegProcess.Kill()
                    tssLblStatus.Text = "Status: Operation Canceled!"

                End If

            End If
            ' The flags and buttons are reset even when no process is running.
            encodingStillRunning = False
            encodingWasCanceled = True
            tsBtnStartEncode.Enabled = True
            sender.enabled = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "  From Canceling...", MessageBoxButtons.OK)
            sender.enabled = False
            tsBtnStartEncode.Enabled = True
        End Try

    End Sub

    Private Sub tsBtnOpenEncodeVideo_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBtnOpenEncodeVideo.ButtonClick
        'Try opening the encoded file with the default program for that format.
        Try
            'Try opening the video file with the default player...
            If (My.Computer.FileSystem.FileExists(encodeDestinationFilename)) Then
                ' Starting a file path opens it with the program Windows associates with its
                ' extension.
                Process.Start(encodeDestinationFilename)

            ElseIf (My.Computer.FileSystem.FileExists(encodeDestinationFilename) = False) Then
                MessageBox.Show("The path to the encoded file does not seem to exist. Make sure the file is valid!", "  File Doesn't Exist", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Open File, Default Program might not be set...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Same behavior as the open button's main click, reached from the menu.
    ''' </summary>
    Private Sub tsMnuOpenFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuOpenFile.Click

        Try
            'Try opening the video file with the default player...
            If (My.Computer.FileSystem.FileExists(encodeDestinationFilename)) Then
                Process.Start(encodeDestinationFilename)
            ElseIf (My.Computer.FileSystem.FileExists(encodeDestinationFilename) = False) Then
                MessageBox.Show("The path to the encoded file does not seem to exist. Make sure the file is valid!", "  File Doesn't Exist", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Open File, Default Program might not be set...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub tsMnuOpenFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuOpenFolder.Click
        Try
            'Open the folder and highlight the encoded file...
            If (My.Computer.FileSystem.FileExists(encodeDestinationFilename)) Then
                ' Explorer's "/select," switch opens the folder with the file highlighted. The
                ' path is quoted so spaces survive.
                Process.Start("explorer", "/select,""" & encodeDestinationFilename & """")
            ElseIf (My.Computer.FileSystem.FileExists(encodeDestinationFilename) = False) Then
                MessageBox.Show("The path to the encoded file does not seem to exist. Make sure the file is valid!", "  File Doesn't Exist...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Opening Folder...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Same mapping as in the pre-encoding step, which recomputes the count anyway when an encode
    ''' starts.
    ''' </summary>
    Private Sub tsCmbThreads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsCmbThreads.Click

        With tsCmbThreads

            If .SelectedIndex = 0 Then
                encodeThreadCount = Environment.ProcessorCount
            Else
                encodeThreadCount = .SelectedIndex
            End If

        End With
    End Sub

    ''' <summary>
    ''' Prefills the dialog from the current source path. The dialog is shown in Finally, so it
    ''' still opens after a failure while prefilling.
    ''' </summary>
    Private Sub btnSelectSource_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectSource.Click

        Dim sourceVideoOFD As New OpenFileDialog

        Try

            With sourceVideoOFD
                .Title = "Select the Source Video to re-encode."
                .Filter = "Supported Video Files (*.avi,*.dv,*.flv,*.mov,*.mp3,*.m4a,*.m4v,*.mp4,*.mpeg*.mpg,*.vob,*.wav,*.wmv)|*.avi;*.dv;*.flv;*.mov;*.mp3;*.m4a;*.m4v;*.mp4;*.mpeg;*.mpg;*.vob;*.wav;*.wmv|All Files (*.*)|*.*"

                ' Only the file name part goes into FileName, and InitialDirectory is set below
                ' only when that folder exists.
                Dim tempFilePath As String = System.IO.Path.GetFileName(txtSourceVideoPath.Text)

                If tempFilePath <> Nothing Then
                    .FileName = tempFilePath
                End If

                If (txtSourceVideoPath.Text <> Nothing) AndAlso (My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetDirectoryName(txtSourceVideoPath.Text))) Then
                    .InitialDirectory = System.IO.Path.GetDirectoryName(txtSourceVideoPath.Text)
                End If
            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Media Selection Error", MessageBoxButtons.OK)

        Finally
            'Take selected source file and build a output path/file to write too.
            'Auto names the output file based on the selected video's name. End with '_Encoded' is added.
            'e.g.- Source file = "location/somename.avi", Output is "location/somename_Encoded.avi"
            If sourceVideoOFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                encodeSourceFilename = sourceVideoOFD.FileName
                txtSourceVideoPath.Text = encodeSourceFilename

                If tsMnuAutoNameDestinationFile.Checked Then
                    encodeDestinationFilename = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(encodeSourceFilename), System.IO.Path.GetFileNameWithoutExtension(encodeSourceFilename) & "_Encoded")
                    txtDestinationVideoPath.Text = encodeDestinationFilename
                End If
            End If
        End Try
    End Sub

    Private Sub txtDestinationVideoPath_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDestinationVideoPath.KeyPress

        ' Destination paths stay without an extension because each format appends its own.
        ' Swallowing "." keeps a typed extension from doubling it.
        If e.KeyChar = "." Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Goes through the Start button's own click path, with all its checks.
    ''' </summary>
    Private Sub btnAcceptButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        tsBtnStartEncode.PerformClick()
    End Sub


    Private Sub tsMnuShowAdvancedEncodingInfo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuShowAdvancedEncodingInfo.CheckedChanged

        ' The advanced output box is shown or hidden by setting the window height to the form's
        ' maximum or minimum height. The choice is stored in showAdvancedInfo.
        If tsMnuShowAdvancedEncodingInfo.Checked Then
            Me.Height = Me.MaximumSize.Height
        Else
            Me.Height = Me.MinimumSize.Height
        End If

        My.Settings.showAdvancedInfo = sender.checked
    End Sub

    Private Sub tsMnuShowAdvancedEncodingInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuShowAdvancedEncodingInfo.Click
    End Sub


    ''' <summary>
    ''' The menu text is changed to match the new state so the tray menu entry reads correctly.
    ''' </summary>
    Private Sub nIconTray_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nIconTray.MouseDoubleClick
        'Double click actions for the tray icon go here. Allow to minimize / restore the screen...

        If Not Visible Then
            'Show it...
            cMnuMinimizeToTrayIcon.Text = "Minimize To Tray Icon"
            Show()
            ' Showing the window and then moving it from Minimized to Normal leaves it shown and
            ' restored.
            WindowState = FormWindowState.Minimized
            WindowState = FormWindowState.Normal
        Else
            cMnuMinimizeToTrayIcon.Text = "Show Application Window"
            Hide()
        End If

    End Sub

    Private Sub tsMnuAllowEscapeKeyToClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuAllowEscapeKeyToClose.Click
    End Sub

    Private Sub tsMnuMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub tsMnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuExit.Click
        btnExit.PerformClick()
    End Sub

    Private Sub tsMnuHelpMessage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuHelpMessage.Click
        MessageBox.Show("This program was made to be very easy to use. A drop down box contains the extension to use for the encoding format." & vbNewLine & vbNewLine & _
                        "Eg: If you select |'" & ".avi'| - then the media will be encoded in the avi format while using the source media's quality settings." & vbNewLine & vbNewLine & _
                        "Eg 2: If you select |'" & ".avi - hq" & "'| - then the media will be encoded to the avi format while using higher quality settings for bitrate and so on." & vbNewLine & vbNewLine & _
                        "Eg 3: If you select |'" & ".mpg - dvd" & "'| - then the media will be encoded to the .mpg format while using the higher quality dvd settings and resolution." & vbNewLine & vbNewLine & _
                        "If you don't have the codecs for the popular media formats like MPEG4, Quicktime, ect.. I recommend you go to this website: " & "'" & "http://www.codecguide.com/download_kl.htm" & "' and download the Standard or Basic version.", "  Help Message...", MessageBoxButtons.OK, MessageBoxIcon.Information)
        cmbSelectExtension.DroppedDown = True
    End Sub

    ''' <summary>
    ''' The tray entry is switched off by clearing its icon and back on by giving it the form's
    ''' icon.
    ''' </summary>
    Private Sub tsMnuShowTrayIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsMnuShowTrayIcon.Click
        If sender.checked Then
            nIconTray.Icon = Me.Icon
        Else
            nIconTray.Icon = Nothing
        End If
    End Sub


    Private Sub cMnuMinimizeToTrayIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cMnuMinimizeToTrayIcon.Click


        ' The menu text doubles as the state: text starting with "Minimize" means the window is
        ' showing.
        If sender.text.startswith("Minimize") Then
            sender.text = "Show Application Window"

            ' Gives the tray an icon before hiding, so there is still a tray entry to bring the
            ' window back from.
            If nIconTray.Icon Is Nothing Then
                nIconTray.Icon = Me.Icon
                Hide()
            Else
                Hide()
            End If

        Else
            sender.text = "Minimize To Tray Icon"
            Me.Show()

        End If

    End Sub

    Private Sub cMnuDropDown_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cMnuDropDown.Opening

    End Sub

    Private Sub btnSelectDestination_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnSelectDestination.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Opens the destination menu with its top-left at the button's bottom-left corner.
            cMnuDropDown.Show(sender, New Point(0, sender.height), ToolStripDropDownDirection.BelowRight)

        End If
    End Sub

    ''' <summary>
    ''' Puts the current destination file name into a newly chosen folder. The dialog is shown in
    ''' Finally, so preset failures still allow choosing.
    ''' </summary>
    Private Sub cMnuSelectFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cMnuSelectFolder.Click
        Using dialog As New FolderBrowserDialog()

            Try

                With dialog
                    .Description = "Select the Directory/Folder to save your encoded file..."
                    .ShowNewFolderButton = True

                    If My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetDirectoryName(txtDestinationVideoPath.Text)) Then
                        .SelectedPath = System.IO.Path.GetDirectoryName(txtDestinationVideoPath.Text)
                    End If

                End With


            Catch ex As Exception
                MessageBox.Show(ex.Message, "  Destination Selection Error", MessageBoxButtons.OK)

            Finally
                'Put the filename from the box into the selected folder.
                If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Only the folder changes. C:\a\clip_Encoded moved to D:\out becomes
                    ' D:\out\clip_Encoded.
                    encodeDestinationFilename = System.IO.Path.Combine(dialog.SelectedPath, System.IO.Path.GetFileName(txtDestinationVideoPath.Text))
                    txtDestinationVideoPath.Text = encodeDestinationFilename

                End If
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Lets the user pick a folder and name in one step. Any typed extension is dropped because
    ''' each format adds its own.
    ''' </summary>
    Private Sub cMnuSelectFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cMnuSelectFile.Click
        Dim destinationVideoSFD As New SaveFileDialog

        Try

            With destinationVideoSFD
                .Title = "Select the Path and Filename to save the encoded video too."
                .Filter = "Supported Video Files (*.avi,*.flv,*.mp4,*.mpg,*.wmv)|*.avi;*.flv;*.mp4;*.wmv|All Files (*.*)|*.*"
                ' AddExtension off and an empty DefaultExt keep the dialog from adding an
                ' extension of its own.
                .AddExtension = False
                .DefaultExt = ""

                Dim TempFilePath As String = System.IO.Path.GetFileName(txtDestinationVideoPath.Text)

                If TempFilePath <> Nothing Then
                    .FileName = TempFilePath
                End If

                If (txtDestinationVideoPath.Text <> Nothing) AndAlso (My.Computer.FileSystem.DirectoryExists(System.IO.Path.GetDirectoryName(txtDestinationVideoPath.Text))) Then
                    .InitialDirectory = System.IO.Path.GetDirectoryName(txtDestinationVideoPath.Text)
                End If

            End With


        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Destination Selection Error", MessageBoxButtons.OK)

        Finally
            'Use the selected path and filename without its extension.
            If destinationVideoSFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The extension is cut off, so D:\out\movie.avi is stored as D:\out\movie.
                encodeDestinationFilename = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(destinationVideoSFD.FileName), System.IO.Path.GetFileNameWithoutExtension(destinationVideoSFD.FileName))
                txtDestinationVideoPath.Text = encodeDestinationFilename

            End If
        End Try

    End Sub

    Private Sub btnSelectDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectDestination.Click

        cMnuDropDown.Show(sender, New Point(0, sender.height), ToolStripDropDownDirection.BelowRight)

    End Sub

    ''' <summary>
    ''' The tooltip always holds the full path, so it can be read when the box is too narrow to show
    ''' it.
    ''' </summary>
    Private Sub txtDestinationVideoPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDestinationVideoPath.TextChanged
        tTip.SetToolTip(sender, sender.text)
    End Sub

    Private Sub txtSourceVideoPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceVideoPath.TextChanged
        tTip.SetToolTip(sender, sender.text)
    End Sub

    Private Sub tsMnuAboutProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsMnuAboutProgram.Click
        frmAbout.Show(Me)
    End Sub

    ''' <summary>
    ''' Adds up the sizes of every file under the program's folder, including subfolders, and
    ''' reports the total in megabytes.
    ''' </summary>
    Private Sub tsMnuProgramFileSize_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuProgramFileSize.Click

        Dim MY_DIR As String = Application.StartupPath
        Dim oDir As New System.IO.DirectoryInfo(MY_DIR)
        Dim fi() As System.IO.FileInfo
        Dim oDirSize As Long = 0
        'passing *.* into the method, you can specifies what type of files to gather data from
        fi = oDir.GetFiles("*.*", System.IO.SearchOption.AllDirectories)


        For Each tFI As System.IO.FileInfo In fi
            'Gathers size of each file in the parent directory and adds it together.
            oDirSize += tFI.Length
        Next

        ' 1048576 is 1024 * 1024 bytes. For example 52,428,800 bytes gives 50 MB.
        Dim CalcSizeInMB As Double = oDirSize / 1048576


        ' Rounds to whole megabytes with halves going to the even number, so 2.5 shows as 2.
        MessageBox.Show("Its possible that the Windows Add/Remove List shows this program taking up over 100 MB's of space which is highly inflated. The current size of this programs entire directory is listed below.." &
                        vbNewLine & vbNewLine & "   Program Filesize is: " & FormatNumber(Math.Round(CalcSizeInMB, MidpointRounding.ToEven), 0) & " MB", "  The csEasyEncoder Program Size...")

    End Sub

    Private Sub tsMnuClearAdvancedEncodeInfo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuClearAdvancedEncodeInfo.Click
        txtFFMpegOutput.Clear()
    End Sub

    Private Sub tsMnuShowAdvancedVideoOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsMnuShowAdvancedVideoOptions.Click
        frmAdvancedVideoOptions.Show(Me)
    End Sub

    Private Sub lblEncodeElapsedTime_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblEncodeElapsedTime.Click
    End Sub

    Private Sub lblEncodeElapsedTime_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lblEncodeElapsedTime.MouseHover

        ' Shows the explanation followed by the label's current elapsed-time text.
        tTip.Show("The time that has elasped since the encoding job has started." & vbNewLine & vbNewLine & sender.text, sender)

    End Sub

    ''' <summary>
    ''' On a first run it drops the format list open once the form is showing, then clears the
    ''' first-run flag.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If My.Settings.isProgramsFirstRun = True Then
            ' Give a second for the form to open up.
            System.Threading.Thread.Sleep(100)
            cmbSelectExtension.DroppedDown = True
            ' Written to disk with the other settings by My.Settings.Save in frmMain_FormClosing.
            My.Settings.isProgramsFirstRun = False
        End If

    End Sub

    ''' <summary>
    ''' Bringing the window back also undoes a minimize by setting the state to Normal.
    ''' </summary>
    Private Sub tsCmnuShowProgram_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsCmnuShowProgram.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal


    End Sub

    Private Sub tsCmnuHideProgram_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsCmnuHideProgram.Click
        Me.Hide()
    End Sub

    Private Sub cmbSelectExtension_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectExtension.SelectedIndexChanged


        If cmbSelectExtension.SelectedItem.ToString.StartsWith(".mp4 - ") Then
        End If

    End Sub
End Class

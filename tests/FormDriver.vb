Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would on the test's own thread: shows the main form the
''' way the program starts it, pumps its messages and answers the dialogs that it opens.
''' </summary>
Module FormDriver

    ''' <summary>Caption and text of the last message box that Answer clicked.</summary>
    Public LastCaption, LastMessage As String

    Private ReadOnly pendingAnswers As New List(Of Windows.Forms.Timer)

    ''' <summary>The program's saved settings (My.Settings).</summary>
    ReadOnly Property Settings As Global.csEasyEncoder2011.My.MySettings
        Get
            Return Global.csEasyEncoder2011.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Sets the saved settings, then shows the program's main form (its default instance).</summary>
    Function StartMain(Optional firstRun As Boolean = False, Optional source As String = "", Optional destination As String = "") As frmMain
        With Settings
            .ffMPegLocation = "/usr/bin/ffmpeg"
            .x264PresetLocation = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "libx264-hq.ffpreset")
            .isProgramsFirstRun = firstRun
            .lastPathSource = source
            .lastPathDestination = destination
        End With
        Dim main As frmMain = Global.csEasyEncoder2011.My.MyProject.Forms.frmMain
        main.Show()
        Pump(200)
        Return main
    End Function

    ''' <summary>
    ''' Answers the next dialog that shows a button with this text: types the text given into its
    ''' file name box or folder tree first, lets the test look at the dialog, then clicks it.
    ''' </summary>
    Sub Answer(buttonText As String, Optional typed As String = Nothing, Optional look As Action(Of Form) = Nothing)
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In New ArrayList(Application.OpenForms)
                    Dim button = dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = buttonText)
                    If button Is Nothing Then Continue For
                    timer.Stop()
                    pendingAnswers.Remove(timer)
                    For Each box As Control In dialog.Controls
                        If typed Is Nothing Then Exit For
                        If TypeOf box Is ComboBox AndAlso CType(box, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then box.Text = typed
                        If TypeOf box Is TreeView Then CType(box, TreeView).SelectedNode = FolderNode(CType(box, TreeView).Nodes, typed)
                    Next
                    If look IsNot Nothing Then look(dialog)
                    LastCaption = dialog.Text
                    LastMessage = CStr(Field(dialog, "msgbox_text"))
                    button.PerformClick()
                    Return
                Next
            End Sub
        pendingAnswers.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>Opens the folder tree down to the folder, as a user would, and returns its node.</summary>
    Private Function FolderNode(nodes As TreeNodeCollection, folder As String) As TreeNode
        For Each node As TreeNode In nodes
            Dim nodePath = CStr(node.GetType().GetProperty("RealPath").GetValue(node))
            If nodePath = folder Then Return node
            If node.Level = 0 OrElse nodePath = "MyComputer://" OrElse folder.StartsWith(nodePath.TrimEnd("/"c) & "/") Then
                node.Expand()
                Dim found = FolderNode(node.Nodes, folder)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    Sub Pump(milliseconds As Integer)
        Dim until = DateTime.Now.AddMilliseconds(milliseconds)
        Do While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Function PumpUntil(condition As Func(Of Boolean), Optional seconds As Integer = 60) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>Encodes the source in the source box to the destination in the format given.</summary>
    Sub Encode(main As frmMain, format As String, destination As String)
        main.cmbSelectExtension.SelectedItem = format
        main.txtDestinationVideoPath.Text = destination
        main.tsBtnStartEncode.PerformClick()
        WaitForEncode(main)
    End Sub

    ''' <summary>Starts the main form encoding a two-minute clip, and waits until Cancel is usable.</summary>
    Function StartLongEncode() As frmMain
        Dim main = StartMain(source:=Clip(120))
        main.cmbSelectExtension.SelectedItem = ".mpg - dvd_hq"
        main.txtDestinationVideoPath.Text = Path.Combine(NewFolder(), "long")
        main.tsBtnStartEncode.PerformClick()
        Assert.True(PumpUntil(Function() main.tsBtnCancelEncode.Enabled))
        Return main
    End Function

    ''' <summary>Pumps until the encode's worker has ended and the status tells how it ended.</summary>
    Sub WaitForEncode(main As frmMain)
        PumpUntil(Function()
                      Dim worker = CType(Field(main, "encodeThread"), Thread)
                      Return (worker Is Nothing OrElse Not worker.IsAlive) AndAlso main.tssLblStatus.Text.EndsWith("!")
                  End Function)
    End Sub

    ''' <summary>A private field of the program's objects, read where no control shows it.</summary>
    Function Field(target As Object, name As String) As Object
        Dim info = target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return If(info Is Nothing, Nothing, info.GetValue(target))
    End Function

    ''' <summary>
    ''' Calls a control's protected method, such as the On... method that raises an event as a
    ''' user's mouse or key would.
    ''' </summary>
    Function CallProtected(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    ''' <summary>Drops unanswered dialogs' answers and closes every open form.</summary>
    Sub CloseAll()
        For Each timer In pendingAnswers
            timer.Stop()
        Next
        pendingAnswers.Clear()
        For Each openForm As Form In New ArrayList(Application.OpenForms)
            openForm.Close()
        Next
        Pump(100)
    End Sub

    ''' <summary>A test clip of the given length, made once with ffmpeg in a temporary folder.</summary>
    Function Clip(seconds As Integer) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "csEasyEncoderTests")
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "clip" & seconds & ".avi")
        If Not IO.File.Exists(file) Then
            Process.Start("ffmpeg", "-loglevel error -f lavfi -i testsrc=duration=" & seconds & ":size=320x240:rate=25 -f lavfi -i sine=duration=" & seconds & " -shortest -y " & file).WaitForExit()
        End If
        Return file
    End Function

    ''' <summary>A new empty folder for one test's output.</summary>
    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "csEasyEncoderTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module

''' <summary>
''' Checks how the main window hides, shows, minimizes, closes and moves. The tray menu item, a
''' double-click on the tray icon, and the tray's hide and show items each flip Visible, and the
''' menu item's text follows the state. During an encode, Close asks first and a No keeps the form.
''' After cancelling, Escape asks "Close Program?" while the window is still shown if
''' Escape-to-close is checked, and with it unchecked closes at once and saves both path boxes to
''' settings. Dragging the toolbar from (10,5) to (14,7) moves the window by (4,2).
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub TrayMenuAndIconHideAndShowTheWindow()
        Try
            Dim main = StartMain()
            main.cMnuMinimizeToTrayIcon.PerformClick()
            Assert.False(main.Visible)
            Assert.Equal("Show Application Window", main.cMnuMinimizeToTrayIcon.Text)
            main.cMnuMinimizeToTrayIcon.PerformClick()
            Assert.True(main.Visible)
            Assert.Equal("Minimize To Tray Icon", main.cMnuMinimizeToTrayIcon.Text)

            Dim doubleClick As New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)
            CallProtected(main.nIconTray, "OnMouseDoubleClick", doubleClick)
            Assert.False(main.Visible)
            CallProtected(main.nIconTray, "OnMouseDoubleClick", doubleClick)
            Assert.True(main.Visible)

            main.tsCmnuHideProgram.PerformClick()
            Assert.False(main.Visible)
            main.tsCmnuShowProgram.PerformClick()
            Assert.True(main.Visible)
            Assert.Equal(FormWindowState.Normal, main.WindowState)
            main.tsMnuMinimize.PerformClick()
            ' Under Xvfb no window manager minimizes the window, so the state asked for is read.
            Assert.Equal(FormWindowState.Minimized, Field(main, "window_state"))
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingAsksDuringAnEncodeAndEscapeClosesAndSavesThePaths()
        Try
            Dim main = StartLongEncode()
            Answer("No")
            main.Close()
            Assert.Equal("  May still be Encoding...", LastCaption)
            Assert.False(main.IsDisposed)
            main.tsBtnCancelEncode.PerformClick()
            WaitForEncode(main)

            main.tsMnuAllowEscapeKeyToClose.Checked = True
            Dim openWhenAsked As Boolean
            Answer("No", look:=Sub(question) openWhenAsked = main.Visible AndAlso Not main.IsDisposed)
            CallProtected(main, "ProcessDialogKey", Keys.Escape)
            Assert.Equal("  Close Program?", LastCaption)
            Assert.True(openWhenAsked)
            Assert.False(main.IsDisposed)
            main.tsMnuAllowEscapeKeyToClose.Checked = False

            main.txtSourceVideoPath.Text = "/videos/holiday.mov"
            main.txtDestinationVideoPath.Text = "/videos/holiday_Encoded"
            CallProtected(main, "ProcessDialogKey", Keys.Escape)
            Assert.True(main.IsDisposed)
            Assert.Equal("/videos/holiday.mov", Settings.lastPathSource)
            Assert.Equal("/videos/holiday_Encoded", Settings.lastPathDestination)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub DraggingTheToolbarMovesTheWindow()
        Try
            Dim main = StartMain()
            Dim before = main.Location
            CallProtected(main.tsTop, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
            CallProtected(main.tsTop, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 14, 7, 0))
            Assert.Equal(New Point(before.X + 4, before.Y + 2), main.Location)
        Finally
            CloseAll()
        End Try
    End Sub
End Class

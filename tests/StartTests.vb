''' <summary>
''' Checks start-up from saved settings. A first run shows a help message, drops down the format
''' list and clears the first-run flag. A later start restores both saved paths, selects .avi and
''' leaves the list closed. CloseAll between the two lets My.Forms create a new main form.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub FirstRunHelpsThenLaterStartsRestoreTheSavedPaths()
        Try
            Answer("OK")
            Dim first = StartMain(firstRun:=True)
            Assert.Equal("  First Run Help Message...", LastCaption)
            Assert.True(first.cmbSelectExtension.DroppedDown)
            Assert.False(Settings.isProgramsFirstRun)
            CloseAll()

            Dim main = StartMain(source:="/videos/holiday.mov", destination:="/videos/holiday_Encoded")
            Assert.Equal("/videos/holiday.mov", main.txtSourceVideoPath.Text)
            Assert.Equal("/videos/holiday_Encoded", main.txtDestinationVideoPath.Text)
            Assert.Equal(".avi", main.cmbSelectExtension.SelectedItem)
            Assert.False(main.cmbSelectExtension.DroppedDown)
        Finally
            CloseAll()
        End Try
    End Sub
End Class

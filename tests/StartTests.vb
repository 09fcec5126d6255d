Public Class StartTests

    <Fact>
    Public Sub FirstRunHelpsThenLaterStartsRestoreTheSavedPaths()
        Try
            Answer("OK")
            StartMain(firstRun:=True)
            Assert.Equal("  First Run Help Message...", LastCaption)
            Assert.False(Settings.isProgramsFirstRun)
            CloseAll()

            Dim main = StartMain(source:="/videos/holiday.mov", destination:="/videos/holiday_Encoded")
            Assert.Equal("/videos/holiday.mov", main.txtSourceVideoPath.Text)
            Assert.Equal("/videos/holiday_Encoded", main.txtDestinationVideoPath.Text)
            Assert.Equal(".avi", main.cmbSelectExtension.SelectedItem)
        Finally
            CloseAll()
        End Try
    End Sub
End Class

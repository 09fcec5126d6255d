Imports System.IO

Public Class PathTests

    <Fact>
    Public Sub SelectSourceFillsTheBoxesAndOffersM4vFiles()
        Dim folder = NewFolder()
        ' The clip is copied under an .m4v name to check that the Open dialog offers that
        ' extension.
        Dim source = Path.Combine(folder, "holiday.m4v")
        File.Copy(Clip(1), source)
        Try
            Dim main = StartMain(source:=source, destination:="/videos/kept")
            Dim offered As New List(Of String)
            ' Before Open is clicked, the look callback collects the names shown in the dialog's
            ' file list.
            Answer("Open", source, Sub(dialog) offered.AddRange(dialog.Controls.OfType(Of ListView).Single().Items.Cast(Of ListViewItem).Select(Function(item) item.Text)))
            main.btnSelectSource.PerformClick()
            Assert.Contains("holiday.m4v", offered)
            Assert.Equal(source, main.txtSourceVideoPath.Text)
            ' With auto-naming on, the destination becomes the source's folder plus its name with
            ' "_Encoded" added and no extension.
            Assert.Equal(Path.Combine(folder, "holiday_Encoded"), main.txtDestinationVideoPath.Text)

            ' This click turns auto-naming off, so picking a source afterwards leaves the typed
            ' destination as it is.
            main.tsMnuAutoNameDestinationFile.PerformClick()
            main.txtDestinationVideoPath.Text = "/videos/kept"
            Answer("Open", source)
            main.btnSelectSource.PerformClick()
            Assert.Equal("/videos/kept", main.txtDestinationVideoPath.Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub SelectDestinationKeepsTheNameOrThePickedPathWithoutItsExtension()
        Dim folder = NewFolder()
        Try
            Dim main = StartMain(destination:="/videos/holiday_Encoded")
            Answer("OK", folder)
            main.cMnuSelectFolder.PerformClick()
            ' Picking a folder keeps the current destination's file name and swaps in the new
            ' folder.
            Assert.Equal(Path.Combine(folder, "holiday_Encoded"), main.txtDestinationVideoPath.Text)

            Answer("Save", Path.Combine(folder, "movie.avi"))
            main.cMnuSelectFile.PerformClick()
            ' A file picked in the Save dialog is kept without its extension, which the format
            ' adds later.
            Assert.Equal(Path.Combine(folder, "movie"), main.txtDestinationVideoPath.Text)

            Dim dot As New KeyPressEventArgs("."c)
            CallProtected(main.txtDestinationVideoPath, "OnKeyPress", dot)
            ' A typed dot is marked handled, so no extension can be typed into the destination
            ' box.
            Assert.True(dot.Handled)
        Finally
            CloseAll()
        End Try
    End Sub
End Class

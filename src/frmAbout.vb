' An About dialog that fills its caption, labels and description from the running assembly's
' metadata when it loads. One link label opens a web page, and the other shows the folder the
' program starts from. Closing the dialog hands focus back to the main form.
Imports System.Reflection
Imports System.Diagnostics
Imports System.IO

Public NotInheritable Class frmAbout

    Private Sub frmAbout_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Uses the default instance of the main form so that the main window regains focus after
        ' this dialog closes.
        frmMain.Focus()
    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' An empty Title falls back to the assembly name without any extension.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
    Private Sub llVBCodesource_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llVBCodesource.LinkClicked
        Try
            ' Any exception from launching the page is shown as a message instead of ending the
            ' program.
            System.Diagnostics.Process.Start("http://www.softwarehouse.example/software-downloads/cseasy-encoder-2011-express-edition")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "  Problem Opening Website", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub llInstalledLocation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llInstalledLocation.LinkClicked
        ' Application.StartupPath is the folder holding the running executable.
        MessageBox.Show("The Microsoft Wiindows Installer put this program in the location below..." & vbCrLf & vbCrLf & Application.StartupPath, "  Program Install Path", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub
End Class

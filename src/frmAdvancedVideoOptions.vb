Imports System
Imports System.Windows.Forms
Imports System.Drawing

Public Class frmAdvancedVideoOptions

    Private Sub btnSaveSettings_Click(sender As Object, e As EventArgs) Handles btnSaveSettings.Click

        '' ensuring we have the right settings for Update To MainForm

        'Video Options will be: -s 640x480 -aspect 3:4 -refs 5 -bf 23 -vf yadif

        'setting max B-Frames
        If (Not (cmbMaximumBFrames.Text.Contains("Auto"))) Then
            
            ' Val reads the leading digits only, so empty or non-numeric text gives " -bf 0", and
            ' "5" gives " -bf 5". The leading space separates this switch from the others when
            ' they are joined.
            frmMain.numberOfBFrames = " -bf " & Val(cmbMaximumBFrames.Text)
        Else
            ' An empty string means the switch is left out of the command line.
            frmMain.numberOfBFrames = ""
        End If

        'setting max reference frames
        If (Not (cmbReferenceFrames.Text.Contains("Auto"))) Then
           
            frmMain.numberOfReferenceFrames = " -refs " & Val(cmbReferenceFrames.Text)
            ' without the  " because the after setting the filter will cause syntax problems. keep
            ' the spaces because it seperates with the parse code.

        Else
            frmMain.numberOfReferenceFrames = ""
        End If

        'sets the value for deinterlace       
        If (chkDeInterlace.Checked = True) Then
            
            frmMain.deinterlaceVideo = " -vf yadif" 'keep the spaces here 
            'Else after removing deinterlacing if later added will not work again
        Else
            frmMain.deinterlaceVideo = ""
        End If

        'sets the aspect ratio
        Dim strCustomAspect As String = txtCustomVideoAspectRatio.Text.ToLower ' to lower all of the text
        ' Accepts text with a colon or a dot that is neither first nor last. "16:9" and "1.77"
        ' pass; "16:" and ".5" give no switch.
        If ((strCustomAspect.Contains(":") OrElse strCustomAspect.Contains(".")) AndAlso
            (strCustomAspect.StartsWith(".") = False AndAlso strCustomAspect.StartsWith(":") = False) AndAlso
            (strCustomAspect.EndsWith(".") = False AndAlso strCustomAspect.EndsWith(":") = False)) Then
            
            frmMain.videoAspectRatio = " -aspect " & strCustomAspect 
        Else
            frmMain.videoAspectRatio = ""
        End If


        'sets the Video Resolution
        Dim strVideoResolution As String = Trim(txtCustomVideoResolution.Text)
        ' Needs an x that is neither first nor last and more than two characters. "800x600"
        ' passes; "x600" is dropped. Preset text filled in from the list passes the same check.
        If ((strVideoResolution.Contains("x")) AndAlso
            (strVideoResolution.Length > 2) AndAlso
            (strVideoResolution.StartsWith("x") = False AndAlso strVideoResolution.EndsWith("x") = False)) Then
      
            frmMain.videoResolution = " -s " & strVideoResolution 
            'Else after remove the word -s is left hanging and causes problems
        Else
            frmMain.videoResolution = ""
        End If
        


        'closing after setting the values ready to be added
        Me.Close()

    End Sub

    ''' <summary>Escape leaves without applying the settings, as the Save button's tooltip says.</summary>
    Private Sub frmAdvancedVideoOptions_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only B-frames and reference frames are read back from the main form. Deinterlace, aspect and
    ''' resolution start from their designer defaults.
    ''' </summary>
    Private Sub frmAdvancedVideoOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ''Setting the settings from the mainForm if set.

        'setting the Max Bframes
        If (Not (String.IsNullOrEmpty(frmMain.numberOfBFrames))) Then
            Dim arrMaxBFrames() As String
            ' Splitting " -bf 3" on "-bf " gives {" ", "3"}, so index 1 holds the number that goes
            ' back into the box.
            arrMaxBFrames = Split(frmMain.numberOfBFrames, "-bf ")
            If (arrMaxBFrames.Length > 1) Then
                cmbMaximumBFrames.Text = arrMaxBFrames.GetValue(1)
            End If

        Else
            'does nothing if text is empty
        End If

        'setting the refernce frames
        If (Not (String.IsNullOrEmpty(frmMain.numberOfReferenceFrames))) Then
            Dim arrRefFrames() As String
            arrRefFrames = Split(frmMain.numberOfReferenceFrames, "-refs ")
            If (arrRefFrames.Length > 1) Then
                cmbReferenceFrames.Text = arrRefFrames.GetValue(1)
            End If
            ' Setting the index fires SelectedIndexChanged, which disables the custom box and
            ' fills it from the Auto item. This only runs when reference frames were stored.
            cmbVideoAspectRatio.SelectedIndex = 0
            cmbVideoResolution.SelectedIndex = 0

        Else
            'does nothing if empty
        End If

    End Sub

#Region "Settign Custom Resolution"
    Private Sub cmbVideoResolution_DrawItem(sender As Object,
                                        e As System.Windows.Forms.DrawItemEventArgs) Handles cmbVideoResolution.DrawItem
        'To highlight the current Custom Set screen resolution,
        ' then anyone with a custom setting can see thats what they got.

        If e.Index < 0 Then
            Return
        End If
        ' Only Template items are painted. Any other item type is skipped here.
        Dim itemData = TryCast(cmbVideoResolution.Items(e.Index), Template)
        If itemData IsNot Nothing Then
            Dim brush As Brush
            Dim font As Font = cmbVideoResolution.Font
            Dim forgroundBrush As Brush

            If (e.State And DrawItemState.[Selected]) = DrawItemState.[Selected] Then
                brush = SystemBrushes.HotTrack
                forgroundBrush = SystemBrushes.GrayText
            Else
                brush = SystemBrushes.ActiveCaption
                forgroundBrush = SystemBrushes.Menu
            End If

            If itemData.IsDefault Then
                font = New Font(font, FontStyle.Bold)
            End If

            e.Graphics.FillRectangle(brush, e.Bounds)
            e.Graphics.DrawString(itemData.Name, font, forgroundBrush, e.Bounds)
        End If

    End Sub

    Private Sub cmbVideoResolution_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbVideoResolution.SelectionChangeCommitted

    End Sub

    Private Sub cmbVideoAspectRatio_SelectionChangeCommitted(sender As Object,
                                                         e As EventArgs
                                                         ) Handles cmbVideoAspectRatio.SelectionChangeCommitted

    End Sub

#End Region

    Private Sub cmbMaximumBFrames_KeyPress(sender As Object,
                                           e As KeyPressEventArgs) Handles cmbMaximumBFrames.KeyPress
        'This lets you only enter numbers, no text!
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            ' Marking the key handled discards it. Control characters still pass, so Backspace
            ' keeps working.
            e.Handled = True
        End If
    End Sub

    Private Sub cmbReferenceFrames_KeyPress(sender As Object,
                                            e As KeyPressEventArgs) Handles cmbReferenceFrames.KeyPress
        'This lets you only enter numbers, no text!
        If Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    'After Changing to instruct user to enter Custom resolution in lower case
    Private Sub txtCustomVideoResolution_KeyPress(sender As Object,
                                                  e As KeyPressEventArgs
                                                  ) Handles txtCustomVideoResolution.KeyPress
        'only 1 x in resolution
        If (LCase(e.KeyChar) = "x") Then
            ' The box lowercases input, but the text is checked for both cases so at most one x is
            ' kept.
            If (txtCustomVideoResolution.Text.IndexOf("x") > -1 Or
                txtCustomVideoResolution.Text.IndexOf("X") > -1) Then
                e.Handled = True
            End If
        ElseIf Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtCustomVideoAspectRatio_KeyPress(sender As Object,
                                                   e As KeyPressEventArgs
                                                   ) Handles txtCustomVideoAspectRatio.KeyPress
        'only 1 colon or 1 dot "." in  Aspect ratio
        If (e.KeyChar = ":" OrElse e.KeyChar = ".") Then
            ' Only one separator is allowed in total, either a colon or a dot, never both.
            If (txtCustomVideoAspectRatio.Text.IndexOf(":") > -1) Then
                e.Handled = True
            ElseIf (txtCustomVideoAspectRatio.Text.IndexOf(".") > -1) Then
                e.Handled = True
            End If  
        ElseIf Not Char.IsNumber(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtCustomVideoAspectRatio_TextChanged(sender As Object,
                                                      e As EventArgs) Handles txtCustomVideoAspectRatio.TextChanged

    End Sub
      
    Private Sub cmbVideoResolution_SelectedIndexChanged(sender As Object, e As EventArgs
                                                      ) Handles cmbVideoResolution.SelectedIndexChanged

        If (sender.selecteditem.ToString.ToLower.Contains("custom")) Then
            txtCustomVideoResolution.Enabled = True
            ' The box is cleared so a preset value is not saved as if it were custom.
            txtCustomVideoResolution.Clear()
        Else

            txtCustomVideoResolution.Enabled = False

            ' light gray and disabled box to show as disabled
            Dim arrVideoRes() As String
            ' Only the part after the dash is kept: "vga - 640x480" gives "640x480". The Auto item
            ' starts with a dash so that index 1 exists for it too.
            arrVideoRes = Split(Me.cmbVideoResolution.SelectedItem.ToString, "-")
            txtCustomVideoResolution.Text = Trim(arrVideoRes.GetValue(1)) 'Video Resolution

        End If
    
    End Sub

    Private Sub cmbVideoAspectRatio_SelectedIndexChanged(sender As Object, e As EventArgs
                                                        ) Handles cmbVideoAspectRatio.SelectedIndexChanged

        If (sender.selecteditem.ToString.ToLower.Contains("custom")) Then
            txtCustomVideoAspectRatio.Clear()
            txtCustomVideoAspectRatio.Enabled = True
        Else
            txtCustomVideoAspectRatio.Enabled = False
            ' light gray and disabled box to show as disabled
            Dim arrAspectRatio() As String
            ' Only the part before the dash is kept: "4:3 - (1.33)" gives "4:3". Auto has no colon
            ' or dot, so saving later leaves the aspect switch empty.
            arrAspectRatio = Split(Me.cmbVideoAspectRatio.SelectedItem.ToString, "-")
            txtCustomVideoAspectRatio.Text = Trim(arrAspectRatio.GetValue(0)) 'Aspect Ratio

        End If
    End Sub

    'Custom template/class for custom resoluition to set colors different and easalier recognized.
    Private Class Template
       
        Public Property Name As String
        Public Property IsDefault As Boolean

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedVideoOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlAdvancedOptions = New System.Windows.Forms.Panel()
        Me.btnSaveSettings = New System.Windows.Forms.Button()
        Me.txtCustomVideoAspectRatio = New System.Windows.Forms.TextBox()
        Me.lblCustomVideoAspectRatio = New System.Windows.Forms.Label()
        Me.lblVideoAspectRatio = New System.Windows.Forms.Label()
        Me.cmbVideoAspectRatio = New System.Windows.Forms.ComboBox()
        Me.cmbReferenceFrames = New System.Windows.Forms.ComboBox()
        Me.lblReferenceFrames = New System.Windows.Forms.Label()
        Me.txtCustomVideoResolution = New System.Windows.Forms.TextBox()
        Me.lblCustomVideoResolution = New System.Windows.Forms.Label()
        Me.lblPresetResolution = New System.Windows.Forms.Label()
        Me.cmbVideoResolution = New System.Windows.Forms.ComboBox()
        Me.cmbMaximumBFrames = New System.Windows.Forms.ComboBox()
        Me.lblBFrames = New System.Windows.Forms.Label()
        Me.chkDeInterlace = New System.Windows.Forms.CheckBox()
        Me.tTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlAdvancedOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAdvancedOptions
        '
        Me.pnlAdvancedOptions.Controls.Add(Me.btnSaveSettings)
        Me.pnlAdvancedOptions.Controls.Add(Me.txtCustomVideoAspectRatio)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblCustomVideoAspectRatio)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblVideoAspectRatio)
        Me.pnlAdvancedOptions.Controls.Add(Me.cmbVideoAspectRatio)
        Me.pnlAdvancedOptions.Controls.Add(Me.cmbReferenceFrames)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblReferenceFrames)
        Me.pnlAdvancedOptions.Controls.Add(Me.txtCustomVideoResolution)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblCustomVideoResolution)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblPresetResolution)
        Me.pnlAdvancedOptions.Controls.Add(Me.cmbVideoResolution)
        Me.pnlAdvancedOptions.Controls.Add(Me.cmbMaximumBFrames)
        Me.pnlAdvancedOptions.Controls.Add(Me.lblBFrames)
        Me.pnlAdvancedOptions.Controls.Add(Me.chkDeInterlace)
        Me.pnlAdvancedOptions.Location = New System.Drawing.Point(12, 13)
        Me.pnlAdvancedOptions.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.pnlAdvancedOptions.Name = "pnlAdvancedOptions"
        Me.pnlAdvancedOptions.Size = New System.Drawing.Size(553, 91)
        Me.pnlAdvancedOptions.TabIndex = 0
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSaveSettings.Location = New System.Drawing.Point(462, 56)
        Me.btnSaveSettings.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(89, 26)
        Me.btnSaveSettings.TabIndex = 1
        Me.btnSaveSettings.Text = "Save Settings"
        Me.tTip.SetToolTip(Me.btnSaveSettings, "Click here," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to make all of the sett" &
        "ings to be applied to your video encode" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you don't wa" &
        "nt the settings to be changed," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " then click the Escape Key or cli" &
        "ck the X," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  in the top right corner")
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'txtCustomVideoAspectRatio
        '
        Me.txtCustomVideoAspectRatio.Enabled = False
        Me.txtCustomVideoAspectRatio.Location = New System.Drawing.Point(301, 62)
        Me.txtCustomVideoAspectRatio.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.txtCustomVideoAspectRatio.Name = "txtCustomVideoAspectRatio"
        Me.txtCustomVideoAspectRatio.Size = New System.Drawing.Size(138, 20)
        Me.txtCustomVideoAspectRatio.TabIndex = 13
        Me.tTip.SetToolTip(Me.txtCustomVideoAspectRatio, "You can set the custom Aspect Ratio like below..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1.33" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o" &
        "r use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4:3")
        '
        'lblCustomVideoAspectRatio
        '
        Me.lblCustomVideoAspectRatio.AutoSize = True
        Me.lblCustomVideoAspectRatio.Location = New System.Drawing.Point(297, 45)
        Me.lblCustomVideoAspectRatio.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblCustomVideoAspectRatio.Name = "lblCustomVideoAspectRatio"
        Me.lblCustomVideoAspectRatio.Size = New System.Drawing.Size(163, 15)
        Me.lblCustomVideoAspectRatio.TabIndex = 12
        Me.lblCustomVideoAspectRatio.Text = "Custom eg: 16:9 or use 1.77"
        Me.tTip.SetToolTip(Me.lblCustomVideoAspectRatio, "Select ""Custom Aspect Ratio"" in the list above," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to specify your own")
        '
        'lblVideoAspectRatio
        '
        Me.lblVideoAspectRatio.AutoSize = True
        Me.lblVideoAspectRatio.Location = New System.Drawing.Point(308, 4)
        Me.lblVideoAspectRatio.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblVideoAspectRatio.Name = "lblVideoAspectRatio"
        Me.lblVideoAspectRatio.Size = New System.Drawing.Size(76, 15)
        Me.lblVideoAspectRatio.TabIndex = 11
        Me.lblVideoAspectRatio.Text = "Aspect Ratio"
        '
        'cmbVideoAspectRatio
        '
        Me.cmbVideoAspectRatio.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbVideoAspectRatio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVideoAspectRatio.DropDownWidth = 220
        Me.cmbVideoAspectRatio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbVideoAspectRatio.Font = New System.Drawing.Font("Arial", 9.267326!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVideoAspectRatio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbVideoAspectRatio.FormattingEnabled = True
        Me.cmbVideoAspectRatio.Items.AddRange(New Object() {"<< Auto (Default) >", "4:3 - (1.33)", "16:9 - (1.77)", "16:10 - (1.6)", "21:9 - (2.33)", "<< Custom Aspect Ratio (User Defined) >"})
        Me.cmbVideoAspectRatio.Location = New System.Drawing.Point(301, 21)
        Me.cmbVideoAspectRatio.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.cmbVideoAspectRatio.Name = "cmbVideoAspectRatio"
        Me.cmbVideoAspectRatio.Size = New System.Drawing.Size(138, 24)
        Me.cmbVideoAspectRatio.TabIndex = 10
        Me.tTip.SetToolTip(Me.cmbVideoAspectRatio, "You can tell the encoder," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to use the specified Aspect Ratio")
        '
        'cmbReferenceFrames
        '
        Me.cmbReferenceFrames.FormattingEnabled = True
        Me.cmbReferenceFrames.Items.AddRange(New Object() {"<<Auto>>", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbReferenceFrames.Location = New System.Drawing.Point(1, 63)
        Me.cmbReferenceFrames.Name = "cmbReferenceFrames"
        Me.cmbReferenceFrames.Size = New System.Drawing.Size(100, 22)
        Me.cmbReferenceFrames.TabIndex = 9
        Me.cmbReferenceFrames.Text = "<<Auto>>"
        Me.tTip.SetToolTip(Me.cmbReferenceFrames, "You can select/specify," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " how many reference frames to us" &
        "e." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If set to -Auto then it will use the default val" &
        "ue")
        '
        'lblReferenceFrames
        '
        Me.lblReferenceFrames.AutoSize = True
        Me.lblReferenceFrames.Location = New System.Drawing.Point(-2, 44)
        Me.lblReferenceFrames.Name = "lblReferenceFrames"
        Me.lblReferenceFrames.Size = New System.Drawing.Size(110, 15)
        Me.lblReferenceFrames.TabIndex = 8
        Me.lblReferenceFrames.Text = "Reference Frames"
        '
        'txtCustomVideoResolution
        '
        Me.txtCustomVideoResolution.CharacterCasing = System.Windows.Forms.CharacterCasing.Lower
        Me.txtCustomVideoResolution.Enabled = False
        Me.txtCustomVideoResolution.Location = New System.Drawing.Point(129, 62)
        Me.txtCustomVideoResolution.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.txtCustomVideoResolution.Name = "txtCustomVideoResolution"
        Me.txtCustomVideoResolution.Size = New System.Drawing.Size(156, 20)
        Me.txtCustomVideoResolution.TabIndex = 7
        Me.tTip.SetToolTip(Me.txtCustomVideoResolution, "You can specify your own resolution like..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1024" &
        "x768")
        '
        'lblCustomVideoResolution
        '
        Me.lblCustomVideoResolution.AutoSize = True
        Me.lblCustomVideoResolution.Location = New System.Drawing.Point(126, 46)
        Me.lblCustomVideoResolution.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblCustomVideoResolution.Name = "lblCustomVideoResolution"
        Me.lblCustomVideoResolution.Size = New System.Drawing.Size(124, 15)
        Me.lblCustomVideoResolution.TabIndex = 6
        Me.lblCustomVideoResolution.Text = "Custom: eg. 800x600"
        Me.tTip.SetToolTip(Me.lblCustomVideoResolution, "Select ""Custom Resolution"" in the list above, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to specify your own resolutio" &
        "n")
        '
        'lblPresetResolution
        '
        Me.lblPresetResolution.AutoSize = True
        Me.lblPresetResolution.Location = New System.Drawing.Point(126, 4)
        Me.lblPresetResolution.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblPresetResolution.Name = "lblPresetResolution"
        Me.lblPresetResolution.Size = New System.Drawing.Size(101, 15)
        Me.lblPresetResolution.TabIndex = 5
        Me.lblPresetResolution.Text = "Video Resolution"
        '
        'cmbVideoResolution
        '
        Me.cmbVideoResolution.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmbVideoResolution.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVideoResolution.DropDownWidth = 220
        Me.cmbVideoResolution.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbVideoResolution.Font = New System.Drawing.Font("Arial", 9.267326!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVideoResolution.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbVideoResolution.FormattingEnabled = True
        Me.cmbVideoResolution.Items.AddRange(New Object() {"-<< Auto (Default) >", "qvga - 320x240", "vga - 640x480", "svga - 800x600", "wvga - 852x480", "xga - 1024x768", "wxga - 1366x768", "wsxga - 1600x1024", "uxga - 1600x1200", "wuxga - 1920x1200", "HD480 - 852x480", "HD720 - 1280x720", "HD1080 - 1920x1080", "-<< Custom Resolution (User Defined) >"})
        Me.cmbVideoResolution.Location = New System.Drawing.Point(129, 22)
        Me.cmbVideoResolution.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.cmbVideoResolution.Name = "cmbVideoResolution"
        Me.cmbVideoResolution.Size = New System.Drawing.Size(156, 24)
        Me.cmbVideoResolution.TabIndex = 4
        Me.tTip.SetToolTip(Me.cmbVideoResolution, "You can tell the encoder," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " to use the specified Resolutio" &
        "n")
        '
        'cmbMaximumBFrames
        '
        Me.cmbMaximumBFrames.DropDownWidth = 100
        Me.cmbMaximumBFrames.FormattingEnabled = True
        Me.cmbMaximumBFrames.Items.AddRange(New Object() {"<<Auto Detect>>", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbMaximumBFrames.Location = New System.Drawing.Point(1, 21)
        Me.cmbMaximumBFrames.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.cmbMaximumBFrames.Name = "cmbMaximumBFrames"
        Me.cmbMaximumBFrames.Size = New System.Drawing.Size(100, 22)
        Me.cmbMaximumBFrames.TabIndex = 2
        Me.cmbMaximumBFrames.Text = "<<Auto>>"
        Me.tTip.SetToolTip(Me.cmbMaximumBFrames, "You can select/specify," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " how many B-Frames to use." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If" &
        " set to -Auto then it will use the default value")
        '
        'lblBFrames
        '
        Me.lblBFrames.AutoSize = True
        Me.lblBFrames.Location = New System.Drawing.Point(-2, 4)
        Me.lblBFrames.Margin = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.lblBFrames.Name = "lblBFrames"
        Me.lblBFrames.Size = New System.Drawing.Size(86, 15)
        Me.lblBFrames.TabIndex = 1
        Me.lblBFrames.Text = "Max B-Frames"
        '
        'chkDeInterlace
        '
        Me.chkDeInterlace.AutoSize = True
        Me.chkDeInterlace.Location = New System.Drawing.Point(462, 21)
        Me.chkDeInterlace.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.chkDeInterlace.Name = "chkDeInterlace"
        Me.chkDeInterlace.Size = New System.Drawing.Size(89, 19)
        Me.chkDeInterlace.TabIndex = 0
        Me.chkDeInterlace.Text = "Deinterlace"
        Me.tTip.SetToolTip(Me.chkDeInterlace, "If you checkmark this box," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " then the encoder will use deinterlaci" &
        "ng when encoding your video")
        Me.chkDeInterlace.UseVisualStyleBackColor = True
        '
        'frmAdvancedVideoOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.KeyPreview = True
        Me.ClientSize = New System.Drawing.Size(577, 116)
        Me.Controls.Add(Me.pnlAdvancedOptions)
        Me.Font = New System.Drawing.Font("Arial", 7.841584!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
        Me.MaximizeBox = False
        Me.Name = "frmAdvancedVideoOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  csEasy Encoder - Advanced MPEG/H.264 Video Options"
        Me.pnlAdvancedOptions.ResumeLayout(False)
        Me.pnlAdvancedOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAdvancedOptions As System.Windows.Forms.Panel
    Friend WithEvents chkDeInterlace As System.Windows.Forms.CheckBox
    Friend WithEvents btnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents lblBFrames As System.Windows.Forms.Label
    Friend WithEvents cmbMaximumBFrames As System.Windows.Forms.ComboBox
    Friend WithEvents tTip As System.Windows.Forms.ToolTip
    Friend WithEvents txtCustomVideoResolution As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomVideoResolution As System.Windows.Forms.Label
    Friend WithEvents lblPresetResolution As System.Windows.Forms.Label
    Friend WithEvents cmbVideoResolution As System.Windows.Forms.ComboBox
    Friend WithEvents cmbReferenceFrames As System.Windows.Forms.ComboBox
    Friend WithEvents lblReferenceFrames As System.Windows.Forms.Label
    Friend WithEvents txtCustomVideoAspectRatio As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomVideoAspectRatio As System.Windows.Forms.Label
    Friend WithEvents lblVideoAspectRatio As System.Windows.Forms.Label
    Friend WithEvents cmbVideoAspectRatio As System.Windows.Forms.ComboBox
End Class

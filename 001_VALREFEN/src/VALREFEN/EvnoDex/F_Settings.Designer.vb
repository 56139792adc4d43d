Namespace VALREFEN.EvnoDex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Settings))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB_DownloadFolderPath = New System.Windows.Forms.TextBox()
        Me.B_DownloadFolder_Browse = New System.Windows.Forms.Button()
        Me.TB_EvnoDex_Password = New System.Windows.Forms.TextBox()
        Me.TB_EvnoDex_UserName = New System.Windows.Forms.TextBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.B_Apply = New System.Windows.Forms.Button()
        Me.TB_StartMinimized = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_ErrorLog = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TB_DownloadFolder_Browse = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(23, 229)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Folder Path:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Username:"
        '
        'TB_DownloadFolderPath
        '
        Me.TB_DownloadFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_DownloadFolderPath.Location = New System.Drawing.Point(103, 226)
        Me.TB_DownloadFolderPath.Name = "TB_DownloadFolderPath"
        Me.TB_DownloadFolderPath.Size = New System.Drawing.Size(271, 23)
        Me.TB_DownloadFolderPath.TabIndex = 3
        '
        'B_DownloadFolder_Browse
        '
        Me.B_DownloadFolder_Browse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_DownloadFolder_Browse.Location = New System.Drawing.Point(381, 225)
        Me.B_DownloadFolder_Browse.Name = "B_DownloadFolder_Browse"
        Me.B_DownloadFolder_Browse.Size = New System.Drawing.Size(77, 25)
        Me.B_DownloadFolder_Browse.TabIndex = 4
        Me.B_DownloadFolder_Browse.Text = "Browse"
        Me.B_DownloadFolder_Browse.UseVisualStyleBackColor = True
        '
        'TB_EvnoDex_Password
        '
        Me.TB_EvnoDex_Password.Location = New System.Drawing.Point(103, 155)
        Me.TB_EvnoDex_Password.Name = "TB_EvnoDex_Password"
        Me.TB_EvnoDex_Password.Size = New System.Drawing.Size(193, 23)
        Me.TB_EvnoDex_Password.TabIndex = 1
        Me.TB_EvnoDex_Password.UseSystemPasswordChar = True
        '
        'TB_EvnoDex_UserName
        '
        Me.TB_EvnoDex_UserName.Location = New System.Drawing.Point(103, 126)
        Me.TB_EvnoDex_UserName.Name = "TB_EvnoDex_UserName"
        Me.TB_EvnoDex_UserName.Size = New System.Drawing.Size(193, 23)
        Me.TB_EvnoDex_UserName.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(193, 375)
        Me.OkButton.Name = "B_OK"
        Me.OkButton.Size = New System.Drawing.Size(84, 27)
        Me.OkButton.TabIndex = 11
        Me.OkButton.Text = "OK"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'B_Cancel
        '
        Me.B_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Location = New System.Drawing.Point(283, 375)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(84, 27)
        Me.B_Cancel.TabIndex = 12
        Me.B_Cancel.Text = "Cancel"
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(349, 30)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "The username and password below are the same username and password you entered at" & _
    " " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "evnodex.com.au to create your account."
        '
        'B_Apply
        '
        Me.B_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Apply.Enabled = False
        Me.B_Apply.Location = New System.Drawing.Point(373, 375)
        Me.B_Apply.Name = "B_Apply"
        Me.B_Apply.Size = New System.Drawing.Size(84, 27)
        Me.B_Apply.TabIndex = 13
        Me.B_Apply.Text = "Apply"
        Me.B_Apply.UseVisualStyleBackColor = True
        '
        'TB_StartMinimized
        '
        Me.TB_StartMinimized.AutoSize = True
        Me.TB_StartMinimized.Location = New System.Drawing.Point(27, 297)
        Me.TB_StartMinimized.Name = "TB_StartMinimized"
        Me.TB_StartMinimized.Size = New System.Drawing.Size(209, 19)
        Me.TB_StartMinimized.TabIndex = 10
        Me.TB_StartMinimized.Text = "Start Minimized to System Tray"
        Me.TB_StartMinimized.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semilight", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label6.Location = New System.Drawing.Point(12, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(171, 21)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "EvnoDex Settings"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semilight", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "EvnoDex Details"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semilight", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 199)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Downloads"
        '
        'TB_ErrorLog
        '
        Me.TB_ErrorLog.AutoSize = True
        Me.TB_ErrorLog.Location = New System.Drawing.Point(27, 322)
        Me.TB_ErrorLog.Name = "TB_ErrorLog"
        Me.TB_ErrorLog.Size = New System.Drawing.Size(138, 19)
        Me.TB_ErrorLog.TabIndex = 37
        Me.TB_ErrorLog.Text = "Write to Error Log File"
        Me.TB_ErrorLog.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semilight", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 268)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 17)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Error Logs"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Image = Global.Updater.Properties.EvnoDex___Colour
        Me.PictureBox1.Location = New System.Drawing.Point(283, 4)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(99, 50)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(183, 75)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'TB_DownloadFolder_Browse
        '
        Me.TB_DownloadFolder_Browse.Description = "Select a folder to save the EvnoDex Downloads to."
        Me.TB_DownloadFolder_Browse.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'F_Settings
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.B_Cancel
        Me.ClientSize = New System.Drawing.Size(469, 414)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TB_ErrorLog)
        Me.Controls.Add(Me.TB_StartMinimized)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TB_DownloadFolderPath)
        Me.Controls.Add(Me.TB_EvnoDex_Password)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TB_EvnoDex_UserName)
        Me.Controls.Add(Me.B_DownloadFolder_Browse)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.B_Apply)
        Me.Controls.Add(Me.B_Cancel)
        Me.Controls.Add(Me.OkButton)
        Me.Font = New System.Drawing.Font("Segoe UI Semilight", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Settings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB_DownloadFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents B_DownloadFolder_Browse As System.Windows.Forms.Button
    Friend WithEvents TB_EvnoDex_Password As System.Windows.Forms.TextBox
    Friend WithEvents TB_EvnoDex_UserName As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents B_Cancel As System.Windows.Forms.Button
    Friend WithEvents B_Apply As System.Windows.Forms.Button
    Friend WithEvents TB_StartMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_ErrorLog As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TB_DownloadFolder_Browse As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace

Namespace VALREFEN.EvnoDex
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Main))
        Me.B_Settings = New System.Windows.Forms.Button()
        Me.L_MainTitle = New System.Windows.Forms.Label()
        Me.TB_TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TB_TrayIconMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.M_ShowHide = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Settings = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.B_DownloadNow = New System.Windows.Forms.Button()
        Me.TabController1 = New System.Windows.Forms.TabControl()
        Me.P_Programs = New System.Windows.Forms.TabPage()
        Me.L_DownloadPath = New System.Windows.Forms.Label()
        Me.B_StopStartDownloader = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_RefreshProgramList = New System.Windows.Forms.LinkLabel()
        Me.B_OpenDownloadFolder = New System.Windows.Forms.LinkLabel()
        Me.LV_ProgramList = New System.Windows.Forms.ListView()
        Me.Col_Pgm_Icon = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col_Pgm_Name = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col_Pgm_Filename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col_Pgm_NextDownload = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col_Pgm_LastDownloadSuccess = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Col_Pgm_LastDownloadAttempt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.P_UpdateWarning = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.B_VisitWebSite = New System.Windows.Forms.LinkLabel()
        Me.PB_DownloadThrobber = New System.Windows.Forms.PictureBox()
        Me.L_DownloadStatus = New System.Windows.Forms.Label()
        Me.L_LastRefreshTime = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.B_ViewErrors = New System.Windows.Forms.LinkLabel()
        Me.P_Logs = New System.Windows.Forms.TabPage()
        Me.L_ProgramStarted = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.B_ReturnToProgramList = New System.Windows.Forms.LinkLabel()
        Me.LV_Logs = New System.Windows.Forms.ListView()
        Me.COL_Icon = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.COL_Time = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.COL_Details = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.P_About = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.L_About_Copyright = New System.Windows.Forms.Label()
        Me.B_About_SupportSite = New System.Windows.Forms.LinkLabel()
        Me.B_About_Email = New System.Windows.Forms.LinkLabel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.B_About_WebSite = New System.Windows.Forms.LinkLabel()
        Me.B_About_Phone = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_About_Version = New System.Windows.Forms.Label()
        Me.L_About_Title = New System.Windows.Forms.Label()
        Me.M_Menu = New System.Windows.Forms.MenuStrip()
        Me.M_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.M_File_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClockTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PB_Logo = New System.Windows.Forms.PictureBox()
        Me.L_CurrentTime = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.L_CurrentDate = New System.Windows.Forms.Label()
        Me.L_CurrentTimeZone = New System.Windows.Forms.Label()
        Me.UpdateCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TB_TrayIconMenu.SuspendLayout()
        Me.TabController1.SuspendLayout()
        Me.P_Programs.SuspendLayout()
        Me.P_UpdateWarning.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_DownloadThrobber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Logs.SuspendLayout()
        Me.P_About.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.M_Menu.SuspendLayout()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_Settings
        '
        Me.B_Settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Settings.Location = New System.Drawing.Point(792, 561)
        Me.B_Settings.Name = Global.EncodedStrings.StringTable.GetString123()
        Me.B_Settings.Size = New System.Drawing.Size(100, 30)
        Me.B_Settings.TabIndex = 1
        Me.B_Settings.Text = Global.EncodedStrings.StringTable.GetString124()
        Me.B_Settings.UseVisualStyleBackColor = True
        '
        'L_MainTitle
        '
        Me.L_MainTitle.AutoSize = True
        Me.L_MainTitle.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString125(), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_MainTitle.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_MainTitle.Location = New System.Drawing.Point(12, 23)
        Me.L_MainTitle.Name = Global.EncodedStrings.StringTable.GetString126()
        Me.L_MainTitle.Size = New System.Drawing.Size(265, 21)
        Me.L_MainTitle.TabIndex = 3
        Me.L_MainTitle.Text = Global.EncodedStrings.StringTable.GetString127()
        '
        'TB_TrayIcon
        '
        Me.TB_TrayIcon.BalloonTipText = Global.EncodedStrings.StringTable.GetString128()
        Me.TB_TrayIcon.BalloonTipTitle = Global.EncodedStrings.StringTable.GetString129()
        Me.TB_TrayIcon.ContextMenuStrip = Me.TB_TrayIconMenu
        Me.TB_TrayIcon.Icon = CType(resources.GetObject(Global.EncodedStrings.StringTable.GetString130()), System.Drawing.Icon)
        Me.TB_TrayIcon.Text = Global.EncodedStrings.StringTable.GetString131()
        Me.TB_TrayIcon.Visible = True
        '
        'TB_TrayIconMenu
        '
        Me.TB_TrayIconMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_ShowHide, Me.M_Settings, Me.M_Exit})
        Me.TB_TrayIconMenu.Name = Global.EncodedStrings.StringTable.GetString132()
        Me.TB_TrayIconMenu.Size = New System.Drawing.Size(169, 70)
        '
        'M_ShowHide
        '
        Me.M_ShowHide.Name = Global.EncodedStrings.StringTable.GetString133()
        Me.M_ShowHide.Size = New System.Drawing.Size(168, 22)
        Me.M_ShowHide.Text = Global.EncodedStrings.StringTable.GetString134()
        '
        'M_Settings
        '
        Me.M_Settings.Name = Global.EncodedStrings.StringTable.GetString135()
        Me.M_Settings.Size = New System.Drawing.Size(168, 22)
        Me.M_Settings.Text = Global.EncodedStrings.StringTable.GetString136()
        '
        'M_Exit
        '
        Me.M_Exit.Name = Global.EncodedStrings.StringTable.GetString137()
        Me.M_Exit.Size = New System.Drawing.Size(168, 22)
        Me.M_Exit.Text = Global.EncodedStrings.StringTable.GetString138()
        '
        'B_DownloadNow
        '
        Me.B_DownloadNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_DownloadNow.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString139(), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_DownloadNow.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.B_DownloadNow.Location = New System.Drawing.Point(636, 561)
        Me.B_DownloadNow.Name = Global.EncodedStrings.StringTable.GetString140()
        Me.B_DownloadNow.Size = New System.Drawing.Size(150, 30)
        Me.B_DownloadNow.TabIndex = 0
        Me.B_DownloadNow.Text = Global.EncodedStrings.StringTable.GetString83()
        Me.B_DownloadNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.B_DownloadNow.UseVisualStyleBackColor = True
        '
        'TabController1
        '
        Me.TabController1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabController1.Controls.Add(Me.P_Programs)
        Me.TabController1.Controls.Add(Me.P_Logs)
        Me.TabController1.Controls.Add(Me.P_About)
        Me.TabController1.Location = New System.Drawing.Point(12, 63)
        Me.TabController1.Name = Global.EncodedStrings.StringTable.GetString141()
        Me.TabController1.SelectedIndex = 0
        Me.TabController1.Size = New System.Drawing.Size(912, 640)
        Me.TabController1.TabIndex = 18
        '
        'P_Programs
        '
        Me.P_Programs.Controls.Add(Me.L_DownloadPath)
        Me.P_Programs.Controls.Add(Me.B_StopStartDownloader)
        Me.P_Programs.Controls.Add(Me.Label1)
        Me.P_Programs.Controls.Add(Me.B_RefreshProgramList)
        Me.P_Programs.Controls.Add(Me.B_OpenDownloadFolder)
        Me.P_Programs.Controls.Add(Me.LV_ProgramList)
        Me.P_Programs.Controls.Add(Me.P_UpdateWarning)
        Me.P_Programs.Controls.Add(Me.PB_DownloadThrobber)
        Me.P_Programs.Controls.Add(Me.L_DownloadStatus)
        Me.P_Programs.Controls.Add(Me.L_LastRefreshTime)
        Me.P_Programs.Controls.Add(Me.B_Settings)
        Me.P_Programs.Controls.Add(Me.B_DownloadNow)
        Me.P_Programs.Controls.Add(Me.Label8)
        Me.P_Programs.Controls.Add(Me.Label6)
        Me.P_Programs.Controls.Add(Me.B_ViewErrors)
        Me.P_Programs.Location = New System.Drawing.Point(4, 24)
        Me.P_Programs.Name = Global.EncodedStrings.StringTable.GetString142()
        Me.P_Programs.Padding = New System.Windows.Forms.Padding(3)
        Me.P_Programs.Size = New System.Drawing.Size(904, 612)
        Me.P_Programs.TabIndex = 0
        Me.P_Programs.Text = Global.EncodedStrings.StringTable.GetString143()
        Me.P_Programs.UseVisualStyleBackColor = True
        '
        'L_DownloadPath
        '
        Me.L_DownloadPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_DownloadPath.AutoEllipsis = True
        Me.L_DownloadPath.Location = New System.Drawing.Point(108, 40)
        Me.L_DownloadPath.Name = Global.EncodedStrings.StringTable.GetString144()
        Me.L_DownloadPath.Size = New System.Drawing.Size(683, 15)
        Me.L_DownloadPath.TabIndex = 34
        Me.L_DownloadPath.Text = Global.EncodedStrings.StringTable.GetString145()
        '
        'B_StopStartDownloader
        '
        Me.B_StopStartDownloader.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_StopStartDownloader.AutoSize = True
        Me.B_StopStartDownloader.LinkColor = System.Drawing.Color.Blue
        Me.B_StopStartDownloader.Location = New System.Drawing.Point(809, 16)
        Me.B_StopStartDownloader.Name = Global.EncodedStrings.StringTable.GetString146()
        Me.B_StopStartDownloader.Size = New System.Drawing.Size(31, 15)
        Me.B_StopStartDownloader.TabIndex = 33
        Me.B_StopStartDownloader.TabStop = True
        Me.B_StopStartDownloader.Text = Global.EncodedStrings.StringTable.GetString42()
        Me.B_StopStartDownloader.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = Global.EncodedStrings.StringTable.GetString147()
        Me.Label1.Size = New System.Drawing.Size(42, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = Global.EncodedStrings.StringTable.GetString148()
        '
        'B_RefreshProgramList
        '
        Me.B_RefreshProgramList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_RefreshProgramList.AutoSize = True
        Me.B_RefreshProgramList.Location = New System.Drawing.Point(809, 65)
        Me.B_RefreshProgramList.Name = Global.EncodedStrings.StringTable.GetString149()
        Me.B_RefreshProgramList.Size = New System.Drawing.Size(74, 15)
        Me.B_RefreshProgramList.TabIndex = 30
        Me.B_RefreshProgramList.TabStop = True
        Me.B_RefreshProgramList.Text = Global.EncodedStrings.StringTable.GetString150()
        Me.B_RefreshProgramList.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'B_OpenDownloadFolder
        '
        Me.B_OpenDownloadFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_OpenDownloadFolder.AutoSize = True
        Me.B_OpenDownloadFolder.Location = New System.Drawing.Point(809, 40)
        Me.B_OpenDownloadFolder.Name = Global.EncodedStrings.StringTable.GetString151()
        Me.B_OpenDownloadFolder.Size = New System.Drawing.Size(72, 15)
        Me.B_OpenDownloadFolder.TabIndex = 29
        Me.B_OpenDownloadFolder.TabStop = True
        Me.B_OpenDownloadFolder.Text = Global.EncodedStrings.StringTable.GetString152()
        Me.B_OpenDownloadFolder.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LV_ProgramList
        '
        Me.LV_ProgramList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_ProgramList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Col_Pgm_Icon, Me.Col_Pgm_Name, Me.Col_Pgm_Filename, Me.Col_Pgm_NextDownload, Me.Col_Pgm_LastDownloadSuccess, Me.Col_Pgm_LastDownloadAttempt})
        Me.LV_ProgramList.FullRowSelect = True
        Me.LV_ProgramList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_ProgramList.HideSelection = False
        Me.LV_ProgramList.Location = New System.Drawing.Point(13, 94)
        Me.LV_ProgramList.Name = Global.EncodedStrings.StringTable.GetString153()
        Me.LV_ProgramList.ShowGroups = False
        Me.LV_ProgramList.ShowItemToolTips = True
        Me.LV_ProgramList.Size = New System.Drawing.Size(879, 451)
        Me.LV_ProgramList.TabIndex = 28
        Me.LV_ProgramList.UseCompatibleStateImageBehavior = False
        Me.LV_ProgramList.View = System.Windows.Forms.View.Details
        '
        'Col_Pgm_Icon
        '
        Me.Col_Pgm_Icon.Text = Global.EncodedStrings.StringTable.GetString154()
        Me.Col_Pgm_Icon.Width = 24
        '
        'Col_Pgm_Name
        '
        Me.Col_Pgm_Name.Text = Global.EncodedStrings.StringTable.GetString155()
        Me.Col_Pgm_Name.Width = 200
        '
        'Col_Pgm_Filename
        '
        Me.Col_Pgm_Filename.Text = Global.EncodedStrings.StringTable.GetString156()
        Me.Col_Pgm_Filename.Width = 200
        '
        'Col_Pgm_NextDownload
        '
        Me.Col_Pgm_NextDownload.Text = Global.EncodedStrings.StringTable.GetString157()
        Me.Col_Pgm_NextDownload.Width = 150
        '
        'Col_Pgm_LastDownloadSuccess
        '
        Me.Col_Pgm_LastDownloadSuccess.Text = Global.EncodedStrings.StringTable.GetString158()
        Me.Col_Pgm_LastDownloadSuccess.Width = 150
        '
        'Col_Pgm_LastDownloadAttempt
        '
        Me.Col_Pgm_LastDownloadAttempt.Text = Global.EncodedStrings.StringTable.GetString159()
        Me.Col_Pgm_LastDownloadAttempt.Width = 150
        '
        'P_UpdateWarning
        '
        Me.P_UpdateWarning.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.P_UpdateWarning.BackColor = System.Drawing.Color.MintCream
        Me.P_UpdateWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_UpdateWarning.Controls.Add(Me.PictureBox2)
        Me.P_UpdateWarning.Controls.Add(Me.B_VisitWebSite)
        Me.P_UpdateWarning.Location = New System.Drawing.Point(13, 561)
        Me.P_UpdateWarning.Name = Global.EncodedStrings.StringTable.GetString160()
        Me.P_UpdateWarning.Size = New System.Drawing.Size(275, 30)
        Me.P_UpdateWarning.TabIndex = 27
        Me.P_UpdateWarning.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject(Global.EncodedStrings.StringTable.GetString161()), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = Global.EncodedStrings.StringTable.GetString162()
        Me.PictureBox2.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'B_VisitWebSite
        '
        Me.B_VisitWebSite.ActiveLinkColor = System.Drawing.Color.DarkGreen
        Me.B_VisitWebSite.AutoSize = True
        Me.B_VisitWebSite.BackColor = System.Drawing.Color.Transparent
        Me.B_VisitWebSite.ForeColor = System.Drawing.Color.DarkGreen
        Me.B_VisitWebSite.LinkColor = System.Drawing.Color.DarkGreen
        Me.B_VisitWebSite.Location = New System.Drawing.Point(25, 6)
        Me.B_VisitWebSite.Name = Global.EncodedStrings.StringTable.GetString163()
        Me.B_VisitWebSite.Size = New System.Drawing.Size(242, 15)
        Me.B_VisitWebSite.TabIndex = 1
        Me.B_VisitWebSite.TabStop = True
        Me.B_VisitWebSite.Text = Global.EncodedStrings.StringTable.GetString164()
        Me.B_VisitWebSite.VisitedLinkColor = System.Drawing.Color.DarkGreen
        '
        'PB_DownloadThrobber
        '
        Me.PB_DownloadThrobber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_DownloadThrobber.Image = Global.Updater.Properties.throbber_grey_128
        Me.PB_DownloadThrobber.Location = New System.Drawing.Point(859, 13)
        Me.PB_DownloadThrobber.Name = Global.EncodedStrings.StringTable.GetString165()
        Me.PB_DownloadThrobber.Size = New System.Drawing.Size(24, 24)
        Me.PB_DownloadThrobber.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_DownloadThrobber.TabIndex = 26
        Me.PB_DownloadThrobber.TabStop = False
        '
        'L_DownloadStatus
        '
        Me.L_DownloadStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_DownloadStatus.AutoEllipsis = True
        Me.L_DownloadStatus.ForeColor = System.Drawing.Color.DarkBlue
        Me.L_DownloadStatus.Location = New System.Drawing.Point(108, 16)
        Me.L_DownloadStatus.Name = Global.EncodedStrings.StringTable.GetString166()
        Me.L_DownloadStatus.Size = New System.Drawing.Size(683, 15)
        Me.L_DownloadStatus.TabIndex = 23
        Me.L_DownloadStatus.Text = Global.EncodedStrings.StringTable.GetString167()
        '
        'L_LastRefreshTime
        '
        Me.L_LastRefreshTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_LastRefreshTime.AutoEllipsis = True
        Me.L_LastRefreshTime.Location = New System.Drawing.Point(108, 65)
        Me.L_LastRefreshTime.Name = Global.EncodedStrings.StringTable.GetString168()
        Me.L_LastRefreshTime.Size = New System.Drawing.Size(683, 15)
        Me.L_LastRefreshTime.TabIndex = 15
        Me.L_LastRefreshTime.Text = Global.EncodedStrings.StringTable.GetString169()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 65)
        Me.Label8.Name = Global.EncodedStrings.StringTable.GetString170()
        Me.Label8.Size = New System.Drawing.Size(77, 15)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = Global.EncodedStrings.StringTable.GetString171()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 40)
        Me.Label6.Name = Global.EncodedStrings.StringTable.GetString172()
        Me.Label6.Size = New System.Drawing.Size(95, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = Global.EncodedStrings.StringTable.GetString173()
        '
        'B_ViewErrors
        '
        Me.B_ViewErrors.ActiveLinkColor = System.Drawing.Color.Crimson
        Me.B_ViewErrors.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_ViewErrors.AutoSize = True
        Me.B_ViewErrors.LinkColor = System.Drawing.Color.Crimson
        Me.B_ViewErrors.Location = New System.Drawing.Point(809, 16)
        Me.B_ViewErrors.Name = Global.EncodedStrings.StringTable.GetString174()
        Me.B_ViewErrors.Size = New System.Drawing.Size(65, 15)
        Me.B_ViewErrors.TabIndex = 35
        Me.B_ViewErrors.TabStop = True
        Me.B_ViewErrors.Text = Global.EncodedStrings.StringTable.GetString175()
        Me.B_ViewErrors.Visible = False
        Me.B_ViewErrors.VisitedLinkColor = System.Drawing.Color.Crimson
        '
        'P_Logs
        '
        Me.P_Logs.BackColor = System.Drawing.Color.Transparent
        Me.P_Logs.Controls.Add(Me.L_ProgramStarted)
        Me.P_Logs.Controls.Add(Me.Label2)
        Me.P_Logs.Controls.Add(Me.B_ReturnToProgramList)
        Me.P_Logs.Controls.Add(Me.LV_Logs)
        Me.P_Logs.Location = New System.Drawing.Point(4, 24)
        Me.P_Logs.Name = Global.EncodedStrings.StringTable.GetString176()
        Me.P_Logs.Padding = New System.Windows.Forms.Padding(3)
        Me.P_Logs.Size = New System.Drawing.Size(904, 612)
        Me.P_Logs.TabIndex = 1
        Me.P_Logs.Text = Global.EncodedStrings.StringTable.GetString177()
        Me.P_Logs.UseVisualStyleBackColor = True
        '
        'L_ProgramStarted
        '
        Me.L_ProgramStarted.AutoSize = True
        Me.L_ProgramStarted.Location = New System.Drawing.Point(112, 16)
        Me.L_ProgramStarted.Name = Global.EncodedStrings.StringTable.GetString178()
        Me.L_ProgramStarted.Size = New System.Drawing.Size(115, 15)
        Me.L_ProgramStarted.TabIndex = 36
        Me.L_ProgramStarted.Text = Global.EncodedStrings.StringTable.GetString179()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 16)
        Me.Label2.Name = Global.EncodedStrings.StringTable.GetString180()
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = Global.EncodedStrings.StringTable.GetString181()
        '
        'B_ReturnToProgramList
        '
        Me.B_ReturnToProgramList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_ReturnToProgramList.AutoSize = True
        Me.B_ReturnToProgramList.LinkColor = System.Drawing.Color.Blue
        Me.B_ReturnToProgramList.Location = New System.Drawing.Point(781, 16)
        Me.B_ReturnToProgramList.Name = Global.EncodedStrings.StringTable.GetString182()
        Me.B_ReturnToProgramList.Size = New System.Drawing.Size(117, 15)
        Me.B_ReturnToProgramList.TabIndex = 34
        Me.B_ReturnToProgramList.TabStop = True
        Me.B_ReturnToProgramList.Text = Global.EncodedStrings.StringTable.GetString183()
        Me.B_ReturnToProgramList.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LV_Logs
        '
        Me.LV_Logs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_Logs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.COL_Icon, Me.COL_Time, Me.COL_Details})
        Me.LV_Logs.FullRowSelect = True
        Me.LV_Logs.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Logs.HideSelection = False
        Me.LV_Logs.Location = New System.Drawing.Point(6, 44)
        Me.LV_Logs.Name = Global.EncodedStrings.StringTable.GetString184()
        Me.LV_Logs.ShowGroups = False
        Me.LV_Logs.Size = New System.Drawing.Size(892, 562)
        Me.LV_Logs.TabIndex = 0
        Me.LV_Logs.UseCompatibleStateImageBehavior = False
        Me.LV_Logs.View = System.Windows.Forms.View.Details
        '
        'COL_Icon
        '
        Me.COL_Icon.Text = Global.EncodedStrings.StringTable.GetString154()
        Me.COL_Icon.Width = 24
        '
        'COL_Time
        '
        Me.COL_Time.Text = Global.EncodedStrings.StringTable.GetString185()
        Me.COL_Time.Width = 125
        '
        'COL_Details
        '
        Me.COL_Details.Text = Global.EncodedStrings.StringTable.GetString186()
        Me.COL_Details.Width = 735
        '
        'P_About
        '
        Me.P_About.Controls.Add(Me.TextBox1)
        Me.P_About.Controls.Add(Me.Label3)
        Me.P_About.Controls.Add(Me.PictureBox3)
        Me.P_About.Controls.Add(Me.L_About_Copyright)
        Me.P_About.Controls.Add(Me.B_About_SupportSite)
        Me.P_About.Controls.Add(Me.B_About_Email)
        Me.P_About.Controls.Add(Me.Label17)
        Me.P_About.Controls.Add(Me.B_About_WebSite)
        Me.P_About.Controls.Add(Me.B_About_Phone)
        Me.P_About.Controls.Add(Me.Label15)
        Me.P_About.Controls.Add(Me.Label14)
        Me.P_About.Controls.Add(Me.Label10)
        Me.P_About.Controls.Add(Me.Label5)
        Me.P_About.Controls.Add(Me.L_About_Version)
        Me.P_About.Controls.Add(Me.L_About_Title)
        Me.P_About.Location = New System.Drawing.Point(4, 24)
        Me.P_About.Name = Global.EncodedStrings.StringTable.GetString187()
        Me.P_About.Padding = New System.Windows.Forms.Padding(3)
        Me.P_About.Size = New System.Drawing.Size(904, 612)
        Me.P_About.TabIndex = 2
        Me.P_About.Text = Global.EncodedStrings.StringTable.GetString188()
        Me.P_About.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(27, 264)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = Global.EncodedStrings.StringTable.GetString189()
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(852, 314)
        Me.TextBox1.TabIndex = 32
        Me.TextBox1.Text = resources.GetString(Global.EncodedStrings.StringTable.GetString190())
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString125(), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(23, 231)
        Me.Label3.Name = Global.EncodedStrings.StringTable.GetString191()
        Me.Label3.Size = New System.Drawing.Size(93, 21)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = Global.EncodedStrings.StringTable.GetString192()
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.Image = Global.Updater.Properties.VALREFEN_Logo_Home
        Me.PictureBox3.Location = New System.Drawing.Point(763, 6)
        Me.PictureBox3.MinimumSize = New System.Drawing.Size(99, 30)
        Me.PictureBox3.Name = Global.EncodedStrings.StringTable.GetString193()
        Me.PictureBox3.Size = New System.Drawing.Size(135, 50)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 20
        Me.PictureBox3.TabStop = False
        '
        'L_About_Copyright
        '
        Me.L_About_Copyright.AutoSize = True
        Me.L_About_Copyright.Location = New System.Drawing.Point(21, 45)
        Me.L_About_Copyright.Name = Global.EncodedStrings.StringTable.GetString194()
        Me.L_About_Copyright.Size = New System.Drawing.Size(60, 15)
        Me.L_About_Copyright.TabIndex = 30
        Me.L_About_Copyright.Text = Global.EncodedStrings.StringTable.GetString195()
        '
        'B_About_SupportSite
        '
        Me.B_About_SupportSite.AutoSize = True
        Me.B_About_SupportSite.Location = New System.Drawing.Point(122, 194)
        Me.B_About_SupportSite.Name = Global.EncodedStrings.StringTable.GetString196()
        Me.B_About_SupportSite.Size = New System.Drawing.Size(150, 15)
        Me.B_About_SupportSite.TabIndex = 29
        Me.B_About_SupportSite.TabStop = True
        Me.B_About_SupportSite.Text = Global.EncodedStrings.StringTable.GetString197()
        Me.B_About_SupportSite.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'B_About_Email
        '
        Me.B_About_Email.AutoSize = True
        Me.B_About_Email.Location = New System.Drawing.Point(122, 150)
        Me.B_About_Email.Name = Global.EncodedStrings.StringTable.GetString198()
        Me.B_About_Email.Size = New System.Drawing.Size(152, 15)
        Me.B_About_Email.TabIndex = 28
        Me.B_About_Email.TabStop = True
        Me.B_About_Email.Text = Global.EncodedStrings.StringTable.GetString199()
        Me.B_About_Email.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(21, 150)
        Me.Label17.Name = Global.EncodedStrings.StringTable.GetString200()
        Me.Label17.Size = New System.Drawing.Size(36, 15)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = Global.EncodedStrings.StringTable.GetString201()
        '
        'B_About_WebSite
        '
        Me.B_About_WebSite.AutoSize = True
        Me.B_About_WebSite.Location = New System.Drawing.Point(122, 172)
        Me.B_About_WebSite.Name = Global.EncodedStrings.StringTable.GetString202()
        Me.B_About_WebSite.Size = New System.Drawing.Size(226, 15)
        Me.B_About_WebSite.TabIndex = 26
        Me.B_About_WebSite.TabStop = True
        Me.B_About_WebSite.Text = Global.EncodedStrings.StringTable.GetString203()
        Me.B_About_WebSite.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'B_About_Phone
        '
        Me.B_About_Phone.AutoSize = True
        Me.B_About_Phone.Location = New System.Drawing.Point(122, 128)
        Me.B_About_Phone.Name = Global.EncodedStrings.StringTable.GetString204()
        Me.B_About_Phone.Size = New System.Drawing.Size(81, 15)
        Me.B_About_Phone.TabIndex = 25
        Me.B_About_Phone.Text = Global.EncodedStrings.StringTable.GetString205()
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(21, 194)
        Me.Label15.Name = Global.EncodedStrings.StringTable.GetString206()
        Me.Label15.Size = New System.Drawing.Size(70, 15)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = Global.EncodedStrings.StringTable.GetString207()
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 172)
        Me.Label14.Name = Global.EncodedStrings.StringTable.GetString208()
        Me.Label14.Size = New System.Drawing.Size(52, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = Global.EncodedStrings.StringTable.GetString209()
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(21, 128)
        Me.Label10.Name = Global.EncodedStrings.StringTable.GetString210()
        Me.Label10.Size = New System.Drawing.Size(41, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = Global.EncodedStrings.StringTable.GetString211()
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(21, 91)
        Me.Label5.Name = Global.EncodedStrings.StringTable.GetString212()
        Me.Label5.Size = New System.Drawing.Size(846, 30)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = Global.EncodedStrings.StringTable.GetString213()
        '
        'L_About_Version
        '
        Me.L_About_Version.AutoSize = True
        Me.L_About_Version.Location = New System.Drawing.Point(21, 62)
        Me.L_About_Version.Name = Global.EncodedStrings.StringTable.GetString214()
        Me.L_About_Version.Size = New System.Drawing.Size(45, 15)
        Me.L_About_Version.TabIndex = 20
        Me.L_About_Version.Text = Global.EncodedStrings.StringTable.GetString215()
        '
        'L_About_Title
        '
        Me.L_About_Title.AutoSize = True
        Me.L_About_Title.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString125(), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_About_Title.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_About_Title.Location = New System.Drawing.Point(20, 17)
        Me.L_About_Title.Name = Global.EncodedStrings.StringTable.GetString216()
        Me.L_About_Title.Size = New System.Drawing.Size(39, 21)
        Me.L_About_Title.TabIndex = 19
        Me.L_About_Title.Text = Global.EncodedStrings.StringTable.GetString217()
        '
        'M_Menu
        '
        Me.M_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_File})
        Me.M_Menu.Location = New System.Drawing.Point(0, 0)
        Me.M_Menu.Name = Global.EncodedStrings.StringTable.GetString218()
        Me.M_Menu.Size = New System.Drawing.Size(784, 24)
        Me.M_Menu.TabIndex = 19
        Me.M_Menu.Text = Global.EncodedStrings.StringTable.GetString219()
        Me.M_Menu.Visible = False
        '
        'M_File
        '
        Me.M_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_File_Exit})
        Me.M_File.Name = Global.EncodedStrings.StringTable.GetString220()
        Me.M_File.Size = New System.Drawing.Size(37, 20)
        Me.M_File.Text = Global.EncodedStrings.StringTable.GetString221()
        '
        'M_File_Exit
        '
        Me.M_File_Exit.Name = Global.EncodedStrings.StringTable.GetString222()
        Me.M_File_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.M_File_Exit.Size = New System.Drawing.Size(135, 22)
        Me.M_File_Exit.Text = Global.EncodedStrings.StringTable.GetString223()
        '
        'ClockTimer
        '
        Me.ClockTimer.Interval = 1000
        '
        'PB_Logo
        '
        Me.PB_Logo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_Logo.BackColor = System.Drawing.Color.Transparent
        Me.PB_Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PB_Logo.Image = Global.Updater.Properties.EvnoDex___Colour
        Me.PB_Logo.Location = New System.Drawing.Point(740, 0)
        Me.PB_Logo.MinimumSize = New System.Drawing.Size(99, 50)
        Me.PB_Logo.Name = Global.EncodedStrings.StringTable.GetString224()
        Me.PB_Logo.Size = New System.Drawing.Size(184, 81)
        Me.PB_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_Logo.TabIndex = 1
        Me.PB_Logo.TabStop = False
        '
        'L_CurrentTime
        '
        Me.L_CurrentTime.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_CurrentTime.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString225(), 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_CurrentTime.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.L_CurrentTime.Location = New System.Drawing.Point(3, 0)
        Me.L_CurrentTime.Name = Global.EncodedStrings.StringTable.GetString226()
        Me.L_CurrentTime.Size = New System.Drawing.Size(200, 25)
        Me.L_CurrentTime.TabIndex = 32
        Me.L_CurrentTime.Text = Global.EncodedStrings.StringTable.GetString227()
        Me.L_CurrentTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.L_CurrentTime)
        Me.FlowLayoutPanel1.Controls.Add(Me.L_CurrentDate)
        Me.FlowLayoutPanel1.Controls.Add(Me.L_CurrentTimeZone)
        Me.FlowLayoutPanel1.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(602, 8)
        Me.FlowLayoutPanel1.Name = Global.EncodedStrings.StringTable.GetString228()
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(206, 65)
        Me.FlowLayoutPanel1.TabIndex = 36
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'L_CurrentDate
        '
        Me.L_CurrentDate.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString225(), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_CurrentDate.ForeColor = System.Drawing.Color.DarkBlue
        Me.L_CurrentDate.Location = New System.Drawing.Point(3, 25)
        Me.L_CurrentDate.Name = Global.EncodedStrings.StringTable.GetString229()
        Me.L_CurrentDate.Size = New System.Drawing.Size(200, 20)
        Me.L_CurrentDate.TabIndex = 33
        Me.L_CurrentDate.Text = Global.EncodedStrings.StringTable.GetString230()
        Me.L_CurrentDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_CurrentTimeZone
        '
        Me.L_CurrentTimeZone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_CurrentTimeZone.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString225(), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_CurrentTimeZone.ForeColor = System.Drawing.Color.DarkBlue
        Me.L_CurrentTimeZone.Location = New System.Drawing.Point(3, 45)
        Me.L_CurrentTimeZone.Name = Global.EncodedStrings.StringTable.GetString231()
        Me.L_CurrentTimeZone.Size = New System.Drawing.Size(200, 20)
        Me.L_CurrentTimeZone.TabIndex = 34
        Me.L_CurrentTimeZone.Text = Global.EncodedStrings.StringTable.GetString232()
        Me.L_CurrentTimeZone.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'UpdateCheckTimer
        '
        Me.UpdateCheckTimer.Interval = 10000
        '
        'F_Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(936, 716)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.M_Menu)
        Me.Controls.Add(Me.PB_Logo)
        Me.Controls.Add(Me.TabController1)
        Me.Controls.Add(Me.L_MainTitle)
        Me.Font = New System.Drawing.Font(Global.EncodedStrings.StringTable.GetString125(), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject(Global.EncodedStrings.StringTable.GetString233()), System.Drawing.Icon)
        Me.MainMenuStrip = Me.M_Menu
        Me.MinimumSize = New System.Drawing.Size(650, 600)
        Me.Name = Global.EncodedStrings.StringTable.GetString234()
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = Global.EncodedStrings.StringTable.GetString131()
        Me.TB_TrayIconMenu.ResumeLayout(False)
        Me.TabController1.ResumeLayout(False)
        Me.P_Programs.ResumeLayout(False)
        Me.P_Programs.PerformLayout()
        Me.P_UpdateWarning.ResumeLayout(False)
        Me.P_UpdateWarning.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_DownloadThrobber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Logs.ResumeLayout(False)
        Me.P_Logs.PerformLayout()
        Me.P_About.ResumeLayout(False)
        Me.P_About.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.M_Menu.ResumeLayout(False)
        Me.M_Menu.PerformLayout()
        CType(Me.PB_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_DownloadNow As System.Windows.Forms.Button
    Friend WithEvents B_Settings As System.Windows.Forms.Button
    Friend WithEvents L_MainTitle As System.Windows.Forms.Label
    Friend WithEvents PB_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents TB_TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TabController1 As System.Windows.Forms.TabControl
    Friend WithEvents P_Programs As System.Windows.Forms.TabPage
    Friend WithEvents P_Logs As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents L_LastRefreshTime As System.Windows.Forms.Label
    Friend WithEvents LV_Logs As System.Windows.Forms.ListView
    Friend WithEvents COL_Icon As System.Windows.Forms.ColumnHeader
    Friend WithEvents COL_Time As System.Windows.Forms.ColumnHeader
    Friend WithEvents COL_Details As System.Windows.Forms.ColumnHeader
    Friend WithEvents TB_TrayIconMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents M_ShowHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_Settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents P_About As System.Windows.Forms.TabPage
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents L_About_Version As System.Windows.Forms.Label
    Friend WithEvents L_About_Title As System.Windows.Forms.Label
    Friend WithEvents B_About_SupportSite As System.Windows.Forms.LinkLabel
    Friend WithEvents B_About_Email As System.Windows.Forms.LinkLabel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents B_About_WebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents B_About_Phone As System.Windows.Forms.Label
    Friend WithEvents L_About_Copyright As System.Windows.Forms.Label
    Friend WithEvents L_DownloadStatus As System.Windows.Forms.Label
    Friend WithEvents M_Menu As System.Windows.Forms.MenuStrip
    Friend WithEvents M_File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents M_File_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PB_DownloadThrobber As System.Windows.Forms.PictureBox
    Friend WithEvents P_UpdateWarning As System.Windows.Forms.Panel
    Friend WithEvents B_VisitWebSite As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents ClockTimer As Timer
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents LV_ProgramList As ListView
    Friend WithEvents Col_Pgm_Icon As ColumnHeader
    Friend WithEvents Col_Pgm_Name As ColumnHeader
    Friend WithEvents Col_Pgm_Filename As ColumnHeader
    Friend WithEvents Col_Pgm_NextDownload As ColumnHeader
    Friend WithEvents Col_Pgm_LastDownloadAttempt As ColumnHeader
    Friend WithEvents B_RefreshProgramList As LinkLabel
    Friend WithEvents B_OpenDownloadFolder As LinkLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents B_StopStartDownloader As LinkLabel
    Friend WithEvents L_DownloadPath As Label
    Friend WithEvents B_ViewErrors As LinkLabel
    Friend WithEvents Col_Pgm_LastDownloadSuccess As ColumnHeader
    Friend WithEvents B_ReturnToProgramList As LinkLabel
    Friend WithEvents L_ProgramStarted As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents L_CurrentTime As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents L_CurrentDate As Label
    Friend WithEvents L_CurrentTimeZone As Label
    Friend WithEvents UpdateCheckTimer As Timer
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label3 As Label
End Class
End Namespace

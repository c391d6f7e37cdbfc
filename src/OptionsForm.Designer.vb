Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsForm))
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.GeneralTabPage = New System.Windows.Forms.TabPage
        Me.uilblGeneralOptionsHelp = New System.Windows.Forms.Label
        Me.uibtnApplyGeneralOptions = New System.Windows.Forms.Button
        Me.uigrpNotifyIcon = New System.Windows.Forms.GroupBox
        Me.uichkDisplayBubbles = New System.Windows.Forms.CheckBox
        Me.uichkHideForm = New System.Windows.Forms.CheckBox
        Me.uichkAskBeforeClosing = New System.Windows.Forms.CheckBox
        Me.uichkStopAlarm = New System.Windows.Forms.CheckBox
        Me.uichkEnableNotifyIcon = New System.Windows.Forms.CheckBox
        Me.uichkLoadAlarms = New System.Windows.Forms.CheckBox
        Me.uichkSaveAlarms = New System.Windows.Forms.CheckBox
        Me.LanguageTabPage = New System.Windows.Forms.TabPage
        Me.uibtnRefreshLanguageList = New System.Windows.Forms.Button
        Me.uibtnLoadLanguage = New System.Windows.Forms.Button
        Me.uilstLanguages = New System.Windows.Forms.ListBox
        Me.uilblLanguageHelp = New System.Windows.Forms.Label
        Me.ThemeTabPage = New System.Windows.Forms.TabPage
        Me.ThemeTabControl = New System.Windows.Forms.TabControl
        Me.FileTabPage = New System.Windows.Forms.TabPage
        Me.uibtnPreviewTheme = New System.Windows.Forms.Button
        Me.uibtnSelectTheme = New System.Windows.Forms.Button
        Me.uilblThemeFileTip2 = New System.Windows.Forms.Label
        Me.uibtnSaveThemeAs = New System.Windows.Forms.Button
        Me.uibtnRefreshThemes = New System.Windows.Forms.Button
        Me.uibtnImportTheme = New System.Windows.Forms.Button
        Me.uicmbThemeList = New System.Windows.Forms.ComboBox
        Me.uilblThemeFileTip1 = New System.Windows.Forms.Label
        Me.FormTabPage = New System.Windows.Forms.TabPage
        Me.uichkUseBGImage = New System.Windows.Forms.CheckBox
        Me.uitxtFormBGColor = New System.Windows.Forms.TextBox
        Me.uilblFormBGColor = New System.Windows.Forms.Label
        Me.uipnlFormPreview = New System.Windows.Forms.Panel
        Me.ButtonsTabPage = New System.Windows.Forms.TabPage
        Me.ButtonsTabControl = New System.Windows.Forms.TabControl
        Me.StopButtonTabPage = New System.Windows.Forms.TabPage
        Me.uibtnStopPreview = New System.Windows.Forms.Button
        Me.uitxtStopBorderColor = New System.Windows.Forms.TextBox
        Me.uilblStopBorderColor = New System.Windows.Forms.Label
        Me.uitxtStopTextColor = New System.Windows.Forms.TextBox
        Me.uilblStopBorderSize = New System.Windows.Forms.Label
        Me.uinudStopBorderSize = New System.Windows.Forms.NumericUpDown
        Me.uilblStopTextColor = New System.Windows.Forms.Label
        Me.uitxtStopBGColor = New System.Windows.Forms.TextBox
        Me.uitxtStopMouseOverBGColor = New System.Windows.Forms.TextBox
        Me.uilblStopBGColor = New System.Windows.Forms.Label
        Me.uilblStopMouseOverBGColor = New System.Windows.Forms.Label
        Me.AlarmListButtonTabPage = New System.Windows.Forms.TabPage
        Me.uibtnAlarmListPreview = New System.Windows.Forms.Button
        Me.uitxtAlarmListBorderColor = New System.Windows.Forms.TextBox
        Me.uilblAlarmListBorderColor = New System.Windows.Forms.Label
        Me.uitxtAlarmListTextColor = New System.Windows.Forms.TextBox
        Me.uilblAlarmListBorderSize = New System.Windows.Forms.Label
        Me.uinudAlarmListBorderSize = New System.Windows.Forms.NumericUpDown
        Me.uilblAlarmListTextColor = New System.Windows.Forms.Label
        Me.uitxtAlarmListBGColor = New System.Windows.Forms.TextBox
        Me.uitxtAlarmListMouseOverBGColor = New System.Windows.Forms.TextBox
        Me.uilblAlarmListBGColor = New System.Windows.Forms.Label
        Me.uilblAlarmListMouseOverBGColor = New System.Windows.Forms.Label
        Me.OptionsButtonTabPage = New System.Windows.Forms.TabPage
        Me.uibtnOptionsPreview = New System.Windows.Forms.Button
        Me.uitxtOptionsBorderColor = New System.Windows.Forms.TextBox
        Me.uilblOptionsBorderColor = New System.Windows.Forms.Label
        Me.uitxtOptionsTextColor = New System.Windows.Forms.TextBox
        Me.uilblOptionsBorderSize = New System.Windows.Forms.Label
        Me.uinudOptionsBorderSize = New System.Windows.Forms.NumericUpDown
        Me.uilblOptionsTextColor = New System.Windows.Forms.Label
        Me.uitxtOptionsBGColor = New System.Windows.Forms.TextBox
        Me.uitxtOptionsMouseOverBGColor = New System.Windows.Forms.TextBox
        Me.uilblOptionsBGColor = New System.Windows.Forms.Label
        Me.uilblOptionsMouseOverBGColor = New System.Windows.Forms.Label
        Me.ClearAlertsButtonTabPage = New System.Windows.Forms.TabPage
        Me.uibtnClearAlertsPreview = New System.Windows.Forms.Button
        Me.uitxtClearBorderColor = New System.Windows.Forms.TextBox
        Me.uilblClearBorderColor = New System.Windows.Forms.Label
        Me.uitxtClearTextColor = New System.Windows.Forms.TextBox
        Me.uilblClearBorderSize = New System.Windows.Forms.Label
        Me.uinudClearBorderSize = New System.Windows.Forms.NumericUpDown
        Me.uilblClearTextColor = New System.Windows.Forms.Label
        Me.uitxtClearBGColor = New System.Windows.Forms.TextBox
        Me.uitxtClearMouseOverBGColor = New System.Windows.Forms.TextBox
        Me.uilblClearBGColor = New System.Windows.Forms.Label
        Me.uilblClearMouseOverBGColor = New System.Windows.Forms.Label
        Me.TextboxesTabPage = New System.Windows.Forms.TabPage
        Me.uitxtMessagesPreview = New System.Windows.Forms.TextBox
        Me.uitxtMusicNamePreview = New System.Windows.Forms.TextBox
        Me.uitxtMessagesTextColor = New System.Windows.Forms.TextBox
        Me.uilblMessagesTextColor = New System.Windows.Forms.Label
        Me.uitxtMusicNameTextColor = New System.Windows.Forms.TextBox
        Me.uitxtMessagesBGColor = New System.Windows.Forms.TextBox
        Me.uilblMusicTextColor = New System.Windows.Forms.Label
        Me.uilblMessagesBGColor = New System.Windows.Forms.Label
        Me.uilblMusicBGColor = New System.Windows.Forms.Label
        Me.uitxtMusicNameBGColor = New System.Windows.Forms.TextBox
        Me.ClockTabPage = New System.Windows.Forms.TabPage
        Me.uilblClockSecondsPreview = New System.Windows.Forms.Label
        Me.uilblClockHoursMinutesPreview = New System.Windows.Forms.Label
        Me.uilblClockAMPMPreview = New System.Windows.Forms.Label
        Me.uigrpClockTextColors = New System.Windows.Forms.GroupBox
        Me.uitxtClockAMPMTextColor = New System.Windows.Forms.TextBox
        Me.uilblAMPMTextColor = New System.Windows.Forms.Label
        Me.uitxtClockSecondsTextColor = New System.Windows.Forms.TextBox
        Me.uilblSecondsTextColor = New System.Windows.Forms.Label
        Me.uitxtClockHoursMinutesTextColor = New System.Windows.Forms.TextBox
        Me.uilblHoursMinutesTextColor = New System.Windows.Forms.Label
        Me.AboutTabPage = New System.Windows.Forms.TabPage
        Me.uipnlAboutSeparator = New System.Windows.Forms.Panel
        Me.uilblAboutPelrelixLink = New System.Windows.Forms.LinkLabel
        Me.uilblAboutFinalWords = New System.Windows.Forms.Label
        Me.uilblAboutCopyright = New System.Windows.Forms.Label
        Me.uilblAboutVersion = New System.Windows.Forms.Label
        Me.uipicAboutDarkOwl = New System.Windows.Forms.PictureBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainTabControl.SuspendLayout()
        Me.GeneralTabPage.SuspendLayout()
        Me.uigrpNotifyIcon.SuspendLayout()
        Me.LanguageTabPage.SuspendLayout()
        Me.ThemeTabPage.SuspendLayout()
        Me.ThemeTabControl.SuspendLayout()
        Me.FileTabPage.SuspendLayout()
        Me.FormTabPage.SuspendLayout()
        Me.ButtonsTabPage.SuspendLayout()
        Me.ButtonsTabControl.SuspendLayout()
        Me.StopButtonTabPage.SuspendLayout()
        CType(Me.uinudStopBorderSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlarmListButtonTabPage.SuspendLayout()
        CType(Me.uinudAlarmListBorderSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsButtonTabPage.SuspendLayout()
        CType(Me.uinudOptionsBorderSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ClearAlertsButtonTabPage.SuspendLayout()
        CType(Me.uinudClearBorderSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TextboxesTabPage.SuspendLayout()
        Me.ClockTabPage.SuspendLayout()
        Me.uigrpClockTextColors.SuspendLayout()
        Me.AboutTabPage.SuspendLayout()
        CType(Me.uipicAboutDarkOwl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.GeneralTabPage)
        Me.MainTabControl.Controls.Add(Me.LanguageTabPage)
        Me.MainTabControl.Controls.Add(Me.ThemeTabPage)
        Me.MainTabControl.Controls.Add(Me.AboutTabPage)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(284, 280)
        Me.MainTabControl.TabIndex = 0
        '
        'GeneralTabPage
        '
        Me.GeneralTabPage.Controls.Add(Me.uilblGeneralOptionsHelp)
        Me.GeneralTabPage.Controls.Add(Me.uibtnApplyGeneralOptions)
        Me.GeneralTabPage.Controls.Add(Me.uigrpNotifyIcon)
        Me.GeneralTabPage.Controls.Add(Me.uichkLoadAlarms)
        Me.GeneralTabPage.Controls.Add(Me.uichkSaveAlarms)
        Me.GeneralTabPage.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTabPage.Name = "GeneralTabPage"
        Me.GeneralTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTabPage.Size = New System.Drawing.Size(276, 254)
        Me.GeneralTabPage.TabIndex = 0
        Me.GeneralTabPage.Tag = "General`"
        Me.GeneralTabPage.Text = "General"
        Me.GeneralTabPage.UseVisualStyleBackColor = True
        '
        'uilblGeneralOptionsHelp
        '
        Me.uilblGeneralOptionsHelp.AutoSize = True
        Me.uilblGeneralOptionsHelp.Location = New System.Drawing.Point(5, 187)
        Me.uilblGeneralOptionsHelp.Name = "uilblGeneralOptionsHelp"
        Me.uilblGeneralOptionsHelp.Size = New System.Drawing.Size(252, 26)
        Me.uilblGeneralOptionsHelp.TabIndex = 7
        Me.uilblGeneralOptionsHelp.Tag = "To see the effects of your changes immediately, you\nwill  need to click apply. `"
        Me.uilblGeneralOptionsHelp.Text = "To see the effects of your changes immediately, you" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will  need to click apply. "
        '
        'uibtnApplyGeneralOptions
        '
        Me.uibtnApplyGeneralOptions.Location = New System.Drawing.Point(94, 221)
        Me.uibtnApplyGeneralOptions.Name = "uibtnApplyGeneralOptions"
        Me.uibtnApplyGeneralOptions.Size = New System.Drawing.Size(89, 23)
        Me.uibtnApplyGeneralOptions.TabIndex = 9
        Me.uibtnApplyGeneralOptions.Tag = "&Apply`"
        Me.uibtnApplyGeneralOptions.Text = "&Apply"
        Me.uibtnApplyGeneralOptions.UseVisualStyleBackColor = True
        '
        'uigrpNotifyIcon
        '
        Me.uigrpNotifyIcon.Controls.Add(Me.uichkDisplayBubbles)
        Me.uigrpNotifyIcon.Controls.Add(Me.uichkHideForm)
        Me.uigrpNotifyIcon.Controls.Add(Me.uichkAskBeforeClosing)
        Me.uigrpNotifyIcon.Controls.Add(Me.uichkStopAlarm)
        Me.uigrpNotifyIcon.Controls.Add(Me.uichkEnableNotifyIcon)
        Me.uigrpNotifyIcon.Location = New System.Drawing.Point(8, 52)
        Me.uigrpNotifyIcon.Name = "uigrpNotifyIcon"
        Me.uigrpNotifyIcon.Size = New System.Drawing.Size(260, 132)
        Me.uigrpNotifyIcon.TabIndex = 6
        Me.uigrpNotifyIcon.TabStop = False
        Me.uigrpNotifyIcon.Tag = "Notify Icon`"
        Me.uigrpNotifyIcon.Text = "Notify Icon"
        '
        'uichkDisplayBubbles
        '
        Me.uichkDisplayBubbles.AutoSize = True
        Me.uichkDisplayBubbles.Checked = My.MySettings.Default.DisplayNotifyBubbles
        Me.uichkDisplayBubbles.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "DisplayNotifyBubbles", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkDisplayBubbles.Location = New System.Drawing.Point(6, 109)
        Me.uichkDisplayBubbles.Name = "uichkDisplayBubbles"
        Me.uichkDisplayBubbles.Size = New System.Drawing.Size(215, 17)
        Me.uichkDisplayBubbles.TabIndex = 10
        Me.uichkDisplayBubbles.Tag = "Display messages in notification bubbles`"
        Me.uichkDisplayBubbles.Text = "Display messages in notification bubbles"
        Me.uichkDisplayBubbles.UseVisualStyleBackColor = True
        '
        'uichkHideForm
        '
        Me.uichkHideForm.AutoSize = True
        Me.uichkHideForm.Checked = My.MySettings.Default.HideForm
        Me.uichkHideForm.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "HideForm", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkHideForm.Enabled = False
        Me.uichkHideForm.Location = New System.Drawing.Point(6, 42)
        Me.uichkHideForm.Name = "uichkHideForm"
        Me.uichkHideForm.Size = New System.Drawing.Size(128, 17)
        Me.uichkHideForm.TabIndex = 1
        Me.uichkHideForm.Tag = "Hide form on minimize`"
        Me.uichkHideForm.Text = "Hide form on minimize"
        Me.uichkHideForm.UseVisualStyleBackColor = True
        '
        'uichkAskBeforeClosing
        '
        Me.uichkAskBeforeClosing.AutoSize = True
        Me.uichkAskBeforeClosing.Checked = My.MySettings.Default.AskBeforeClosing
        Me.uichkAskBeforeClosing.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AskBeforeClosing", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkAskBeforeClosing.Enabled = False
        Me.uichkAskBeforeClosing.Location = New System.Drawing.Point(6, 88)
        Me.uichkAskBeforeClosing.Name = "uichkAskBeforeClosing"
        Me.uichkAskBeforeClosing.Size = New System.Drawing.Size(223, 17)
        Me.uichkAskBeforeClosing.TabIndex = 3
        Me.uichkAskBeforeClosing.Tag = "Ask for confirmation before closing on Exit`"
        Me.uichkAskBeforeClosing.Text = "Ask for confirmation before closing on Exit"
        Me.uichkAskBeforeClosing.UseVisualStyleBackColor = True
        '
        'uichkStopAlarm
        '
        Me.uichkStopAlarm.AutoSize = True
        Me.uichkStopAlarm.Checked = My.MySettings.Default.StopAlarmOnDoubleClick
        Me.uichkStopAlarm.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "StopAlarmOnDoubleClick", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkStopAlarm.Enabled = False
        Me.uichkStopAlarm.Location = New System.Drawing.Point(6, 65)
        Me.uichkStopAlarm.Name = "uichkStopAlarm"
        Me.uichkStopAlarm.Size = New System.Drawing.Size(151, 17)
        Me.uichkStopAlarm.TabIndex = 2
        Me.uichkStopAlarm.Tag = "Stop alarm on double-click`The notify icon stop commands will not\nfunction while " & _
            "the form is hidden using\nthe option above."
        Me.uichkStopAlarm.Text = "Stop alarm on double-click"
        Me.ToolTip1.SetToolTip(Me.uichkStopAlarm, "The notify icon stop commands will not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "function while the form is hidden using" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the option above.")
        Me.uichkStopAlarm.UseVisualStyleBackColor = True
        '
        'uichkEnableNotifyIcon
        '
        Me.uichkEnableNotifyIcon.AutoSize = True
        Me.uichkEnableNotifyIcon.Checked = My.MySettings.Default.EnableNotifyIcon
        Me.uichkEnableNotifyIcon.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "EnableNotifyIcon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkEnableNotifyIcon.Location = New System.Drawing.Point(6, 19)
        Me.uichkEnableNotifyIcon.Name = "uichkEnableNotifyIcon"
        Me.uichkEnableNotifyIcon.Size = New System.Drawing.Size(110, 17)
        Me.uichkEnableNotifyIcon.TabIndex = 0
        Me.uichkEnableNotifyIcon.Tag = "Enable notify icon`"
        Me.uichkEnableNotifyIcon.Text = "Enable notify icon"
        Me.uichkEnableNotifyIcon.UseVisualStyleBackColor = True
        '
        'uichkLoadAlarms
        '
        Me.uichkLoadAlarms.AutoSize = True
        Me.uichkLoadAlarms.Checked = My.MySettings.Default.LoadAlarmsAtStartup
        Me.uichkLoadAlarms.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uichkLoadAlarms.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "LoadAlarmsAtStartup", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkLoadAlarms.Location = New System.Drawing.Point(8, 6)
        Me.uichkLoadAlarms.Name = "uichkLoadAlarms"
        Me.uichkLoadAlarms.Size = New System.Drawing.Size(184, 17)
        Me.uichkLoadAlarms.TabIndex = 1
        Me.uichkLoadAlarms.Tag = "Load last known alarms at startup`"
        Me.uichkLoadAlarms.Text = "Load last known alarms at startup"
        Me.uichkLoadAlarms.UseVisualStyleBackColor = True
        '
        'uichkSaveAlarms
        '
        Me.uichkSaveAlarms.AutoSize = True
        Me.uichkSaveAlarms.Checked = My.MySettings.Default.SaveAlarmsWhenClosing
        Me.uichkSaveAlarms.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uichkSaveAlarms.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SaveAlarmsWhenClosing", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.uichkSaveAlarms.Location = New System.Drawing.Point(8, 29)
        Me.uichkSaveAlarms.Name = "uichkSaveAlarms"
        Me.uichkSaveAlarms.Size = New System.Drawing.Size(215, 17)
        Me.uichkSaveAlarms.TabIndex = 2
        Me.uichkSaveAlarms.Tag = "Save to last known alarms when closing`"
        Me.uichkSaveAlarms.Text = "Save to last known alarms when closing"
        Me.uichkSaveAlarms.UseVisualStyleBackColor = True
        '
        'LanguageTabPage
        '
        Me.LanguageTabPage.Controls.Add(Me.uibtnRefreshLanguageList)
        Me.LanguageTabPage.Controls.Add(Me.uibtnLoadLanguage)
        Me.LanguageTabPage.Controls.Add(Me.uilstLanguages)
        Me.LanguageTabPage.Controls.Add(Me.uilblLanguageHelp)
        Me.LanguageTabPage.Location = New System.Drawing.Point(4, 22)
        Me.LanguageTabPage.Name = "LanguageTabPage"
        Me.LanguageTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.LanguageTabPage.Size = New System.Drawing.Size(276, 254)
        Me.LanguageTabPage.TabIndex = 3
        Me.LanguageTabPage.Tag = "Language`"
        Me.LanguageTabPage.Text = "Language"
        Me.LanguageTabPage.UseVisualStyleBackColor = True
        '
        'uibtnRefreshLanguageList
        '
        Me.uibtnRefreshLanguageList.Location = New System.Drawing.Point(60, 222)
        Me.uibtnRefreshLanguageList.Name = "uibtnRefreshLanguageList"
        Me.uibtnRefreshLanguageList.Size = New System.Drawing.Size(75, 23)
        Me.uibtnRefreshLanguageList.TabIndex = 3
        Me.uibtnRefreshLanguageList.Tag = "&Refresh`"
        Me.uibtnRefreshLanguageList.Text = "&Refresh"
        Me.uibtnRefreshLanguageList.UseVisualStyleBackColor = True
        '
        'uibtnLoadLanguage
        '
        Me.uibtnLoadLanguage.Location = New System.Drawing.Point(141, 222)
        Me.uibtnLoadLanguage.Name = "uibtnLoadLanguage"
        Me.uibtnLoadLanguage.Size = New System.Drawing.Size(75, 23)
        Me.uibtnLoadLanguage.TabIndex = 2
        Me.uibtnLoadLanguage.Tag = "&Load`"
        Me.uibtnLoadLanguage.Text = "&Load"
        Me.uibtnLoadLanguage.UseVisualStyleBackColor = True
        '
        'uilstLanguages
        '
        Me.uilstLanguages.FormattingEnabled = True
        Me.uilstLanguages.Location = New System.Drawing.Point(11, 82)
        Me.uilstLanguages.Name = "uilstLanguages"
        Me.uilstLanguages.Size = New System.Drawing.Size(257, 134)
        Me.uilstLanguages.TabIndex = 1
        '
        'uilblLanguageHelp
        '
        Me.uilblLanguageHelp.AutoSize = True
        Me.uilblLanguageHelp.Location = New System.Drawing.Point(8, 8)
        Me.uilblLanguageHelp.Name = "uilblLanguageHelp"
        Me.uilblLanguageHelp.Size = New System.Drawing.Size(262, 52)
        Me.uilblLanguageHelp.TabIndex = 0
        Me.uilblLanguageHelp.Tag = "The list below is populated from your languages folder.\nThe first item represent" & _
            "s the default language. Your\nchosen language will be automatically loaded at eac" & _
            "h\nrestart.`"
        Me.uilblLanguageHelp.Text = "The list below is populated from your languages folder." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The first item represents the " & _
            "default language. Your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "chosen language will be automatically loaded at each" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "restart."
        '
        'ThemeTabPage
        '
        Me.ThemeTabPage.Controls.Add(Me.ThemeTabControl)
        Me.ThemeTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ThemeTabPage.Name = "ThemeTabPage"
        Me.ThemeTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ThemeTabPage.Size = New System.Drawing.Size(276, 254)
        Me.ThemeTabPage.TabIndex = 1
        Me.ThemeTabPage.Tag = "Theme`"
        Me.ThemeTabPage.Text = "Theme"
        Me.ThemeTabPage.UseVisualStyleBackColor = True
        '
        'ThemeTabControl
        '
        Me.ThemeTabControl.Controls.Add(Me.FileTabPage)
        Me.ThemeTabControl.Controls.Add(Me.FormTabPage)
        Me.ThemeTabControl.Controls.Add(Me.ButtonsTabPage)
        Me.ThemeTabControl.Controls.Add(Me.TextboxesTabPage)
        Me.ThemeTabControl.Controls.Add(Me.ClockTabPage)
        Me.ThemeTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThemeTabControl.Location = New System.Drawing.Point(3, 3)
        Me.ThemeTabControl.Name = "ThemeTabControl"
        Me.ThemeTabControl.SelectedIndex = 0
        Me.ThemeTabControl.Size = New System.Drawing.Size(270, 248)
        Me.ThemeTabControl.TabIndex = 1
        '
        'FileTabPage
        '
        Me.FileTabPage.Controls.Add(Me.uibtnPreviewTheme)
        Me.FileTabPage.Controls.Add(Me.uibtnSelectTheme)
        Me.FileTabPage.Controls.Add(Me.uilblThemeFileTip2)
        Me.FileTabPage.Controls.Add(Me.uibtnSaveThemeAs)
        Me.FileTabPage.Controls.Add(Me.uibtnRefreshThemes)
        Me.FileTabPage.Controls.Add(Me.uibtnImportTheme)
        Me.FileTabPage.Controls.Add(Me.uicmbThemeList)
        Me.FileTabPage.Controls.Add(Me.uilblThemeFileTip1)
        Me.FileTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FileTabPage.Name = "FileTabPage"
        Me.FileTabPage.Size = New System.Drawing.Size(262, 222)
        Me.FileTabPage.TabIndex = 3
        Me.FileTabPage.Tag = "File`"
        Me.FileTabPage.Text = "File"
        Me.FileTabPage.UseVisualStyleBackColor = True
        '
        'uibtnPreviewTheme
        '
        Me.uibtnPreviewTheme.Location = New System.Drawing.Point(94, 159)
        Me.uibtnPreviewTheme.Name = "uibtnPreviewTheme"
        Me.uibtnPreviewTheme.Size = New System.Drawing.Size(74, 23)
        Me.uibtnPreviewTheme.TabIndex = 6
        Me.uibtnPreviewTheme.Tag = "&Preview`"
        Me.uibtnPreviewTheme.Text = "&Preview"
        Me.uibtnPreviewTheme.UseVisualStyleBackColor = True
        '
        'uibtnSelectTheme
        '
        Me.uibtnSelectTheme.Location = New System.Drawing.Point(173, 130)
        Me.uibtnSelectTheme.Name = "uibtnSelectTheme"
        Me.uibtnSelectTheme.Size = New System.Drawing.Size(73, 23)
        Me.uibtnSelectTheme.TabIndex = 4
        Me.uibtnSelectTheme.Tag = "&Select`"
        Me.uibtnSelectTheme.Text = "&Select"
        Me.uibtnSelectTheme.UseVisualStyleBackColor = True
        '
        'uilblThemeFileTip2
        '
        Me.uilblThemeFileTip2.AutoSize = True
        Me.uilblThemeFileTip2.Location = New System.Drawing.Point(9, 194)
        Me.uilblThemeFileTip2.Name = "uilblThemeFileTip2"
        Me.uilblThemeFileTip2.Size = New System.Drawing.Size(222, 13)
        Me.uilblThemeFileTip2.TabIndex = 1
        Me.uilblThemeFileTip2.Tag = "Click Save As to save theme settings to XML.`"
        Me.uilblThemeFileTip2.Text = "Click Save As to save theme settings to XML."
        '
        'uibtnSaveThemeAs
        '
        Me.uibtnSaveThemeAs.Location = New System.Drawing.Point(14, 159)
        Me.uibtnSaveThemeAs.Name = "uibtnSaveThemeAs"
        Me.uibtnSaveThemeAs.Size = New System.Drawing.Size(73, 23)
        Me.uibtnSaveThemeAs.TabIndex = 5
        Me.uibtnSaveThemeAs.Tag = "&Save As...`"
        Me.uibtnSaveThemeAs.Text = "&Save As..."
        Me.uibtnSaveThemeAs.UseVisualStyleBackColor = True
        '
        'uibtnRefreshThemes
        '
        Me.uibtnRefreshThemes.Location = New System.Drawing.Point(94, 130)
        Me.uibtnRefreshThemes.Name = "uibtnRefreshThemes"
        Me.uibtnRefreshThemes.Size = New System.Drawing.Size(73, 23)
        Me.uibtnRefreshThemes.TabIndex = 2
        Me.uibtnRefreshThemes.Tag = "&Refresh`"
        Me.uibtnRefreshThemes.Text = "&Refresh"
        Me.uibtnRefreshThemes.UseVisualStyleBackColor = True
        '
        'uibtnImportTheme
        '
        Me.uibtnImportTheme.Location = New System.Drawing.Point(14, 130)
        Me.uibtnImportTheme.Name = "uibtnImportTheme"
        Me.uibtnImportTheme.Size = New System.Drawing.Size(73, 23)
        Me.uibtnImportTheme.TabIndex = 1
        Me.uibtnImportTheme.Tag = "&Import...`"
        Me.uibtnImportTheme.Text = "&Import..."
        Me.uibtnImportTheme.UseVisualStyleBackColor = True
        '
        'uicmbThemeList
        '
        Me.uicmbThemeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uicmbThemeList.FormattingEnabled = True
        Me.uicmbThemeList.Location = New System.Drawing.Point(14, 103)
        Me.uicmbThemeList.Name = "uicmbThemeList"
        Me.uicmbThemeList.Size = New System.Drawing.Size(232, 21)
        Me.uicmbThemeList.TabIndex = 0
        '
        'uilblThemeFileTip1
        '
        Me.uilblThemeFileTip1.AutoSize = True
        Me.uilblThemeFileTip1.Location = New System.Drawing.Point(11, 11)
        Me.uilblThemeFileTip1.Name = "uilblThemeFileTip1"
        Me.uilblThemeFileTip1.Size = New System.Drawing.Size(240, 78)
        Me.uilblThemeFileTip1.TabIndex = 0
        Me.uilblThemeFileTip1.Tag = resources.GetString("uilblThemeFileTip1.Tag")
        Me.uilblThemeFileTip1.Text = resources.GetString("uilblThemeFileTip1.Text")
        '
        'FormTabPage
        '
        Me.FormTabPage.Controls.Add(Me.uichkUseBGImage)
        Me.FormTabPage.Controls.Add(Me.uitxtFormBGColor)
        Me.FormTabPage.Controls.Add(Me.uilblFormBGColor)
        Me.FormTabPage.Controls.Add(Me.uipnlFormPreview)
        Me.FormTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FormTabPage.Name = "FormTabPage"
        Me.FormTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FormTabPage.Size = New System.Drawing.Size(262, 222)
        Me.FormTabPage.TabIndex = 0
        Me.FormTabPage.Tag = "Form`"
        Me.FormTabPage.Text = "Form"
        Me.FormTabPage.UseVisualStyleBackColor = True
        '
        'uichkUseBGImage
        '
        Me.uichkUseBGImage.AutoSize = True
        Me.uichkUseBGImage.Location = New System.Drawing.Point(31, 32)
        Me.uichkUseBGImage.Name = "uichkUseBGImage"
        Me.uichkUseBGImage.Size = New System.Drawing.Size(210, 17)
        Me.uichkUseBGImage.TabIndex = 4
        Me.uichkUseBGImage.Tag = "Use BG &Image ( bg.png, bg.jpg, bg.gif )`"
        Me.uichkUseBGImage.Text = "Use BG &Image ( bg.png, bg.jpg, bg.gif )"
        Me.uichkUseBGImage.UseVisualStyleBackColor = True
        '
        'uitxtFormBGColor
        '
        Me.uitxtFormBGColor.Location = New System.Drawing.Point(91, 6)
        Me.uitxtFormBGColor.Name = "uitxtFormBGColor"
        Me.uitxtFormBGColor.Size = New System.Drawing.Size(140, 20)
        Me.uitxtFormBGColor.TabIndex = 2
        '
        'uilblFormBGColor
        '
        Me.uilblFormBGColor.AutoSize = True
        Me.uilblFormBGColor.Location = New System.Drawing.Point(28, 9)
        Me.uilblFormBGColor.Name = "uilblFormBGColor"
        Me.uilblFormBGColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblFormBGColor.TabIndex = 1
        Me.uilblFormBGColor.Tag = "BG &Color:`"
        Me.uilblFormBGColor.Text = "BG &Color:"
        '
        'uipnlFormPreview
        '
        Me.uipnlFormPreview.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.uipnlFormPreview.Location = New System.Drawing.Point(31, 59)
        Me.uipnlFormPreview.Name = "uipnlFormPreview"
        Me.uipnlFormPreview.Size = New System.Drawing.Size(200, 130)
        Me.uipnlFormPreview.TabIndex = 0
        '
        'ButtonsTabPage
        '
        Me.ButtonsTabPage.Controls.Add(Me.ButtonsTabControl)
        Me.ButtonsTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ButtonsTabPage.Name = "ButtonsTabPage"
        Me.ButtonsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ButtonsTabPage.Size = New System.Drawing.Size(262, 222)
        Me.ButtonsTabPage.TabIndex = 1
        Me.ButtonsTabPage.Tag = "Buttons`"
        Me.ButtonsTabPage.Text = "Buttons"
        Me.ButtonsTabPage.UseVisualStyleBackColor = True
        '
        'ButtonsTabControl
        '
        Me.ButtonsTabControl.Controls.Add(Me.StopButtonTabPage)
        Me.ButtonsTabControl.Controls.Add(Me.AlarmListButtonTabPage)
        Me.ButtonsTabControl.Controls.Add(Me.OptionsButtonTabPage)
        Me.ButtonsTabControl.Controls.Add(Me.ClearAlertsButtonTabPage)
        Me.ButtonsTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonsTabControl.Location = New System.Drawing.Point(3, 3)
        Me.ButtonsTabControl.Multiline = True
        Me.ButtonsTabControl.Name = "ButtonsTabControl"
        Me.ButtonsTabControl.SelectedIndex = 0
        Me.ButtonsTabControl.Size = New System.Drawing.Size(256, 216)
        Me.ButtonsTabControl.TabIndex = 4
        '
        'StopButtonTabPage
        '
        Me.StopButtonTabPage.Controls.Add(Me.uibtnStopPreview)
        Me.StopButtonTabPage.Controls.Add(Me.uitxtStopBorderColor)
        Me.StopButtonTabPage.Controls.Add(Me.uilblStopBorderColor)
        Me.StopButtonTabPage.Controls.Add(Me.uitxtStopTextColor)
        Me.StopButtonTabPage.Controls.Add(Me.uilblStopBorderSize)
        Me.StopButtonTabPage.Controls.Add(Me.uinudStopBorderSize)
        Me.StopButtonTabPage.Controls.Add(Me.uilblStopTextColor)
        Me.StopButtonTabPage.Controls.Add(Me.uitxtStopBGColor)
        Me.StopButtonTabPage.Controls.Add(Me.uitxtStopMouseOverBGColor)
        Me.StopButtonTabPage.Controls.Add(Me.uilblStopBGColor)
        Me.StopButtonTabPage.Controls.Add(Me.uilblStopMouseOverBGColor)
        Me.StopButtonTabPage.Location = New System.Drawing.Point(4, 22)
        Me.StopButtonTabPage.Name = "StopButtonTabPage"
        Me.StopButtonTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.StopButtonTabPage.Size = New System.Drawing.Size(248, 190)
        Me.StopButtonTabPage.TabIndex = 0
        Me.StopButtonTabPage.Tag = "Stop`"
        Me.StopButtonTabPage.Text = "Stop"
        Me.StopButtonTabPage.UseVisualStyleBackColor = True
        '
        'uibtnStopPreview
        '
        Me.uibtnStopPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnStopPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnStopPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uibtnStopPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnStopPreview.Location = New System.Drawing.Point(99, 135)
        Me.uibtnStopPreview.Name = "uibtnStopPreview"
        Me.uibtnStopPreview.Size = New System.Drawing.Size(50, 38)
        Me.uibtnStopPreview.TabIndex = 12
        Me.uibtnStopPreview.Tag = "∎`"
        Me.uibtnStopPreview.Text = "∎"
        Me.uibtnStopPreview.UseVisualStyleBackColor = True
        '
        'uitxtStopBorderColor
        '
        Me.uitxtStopBorderColor.Location = New System.Drawing.Point(122, 83)
        Me.uitxtStopBorderColor.Name = "uitxtStopBorderColor"
        Me.uitxtStopBorderColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtStopBorderColor.TabIndex = 9
        '
        'uilblStopBorderColor
        '
        Me.uilblStopBorderColor.AutoSize = True
        Me.uilblStopBorderColor.Location = New System.Drawing.Point(6, 86)
        Me.uilblStopBorderColor.Name = "uilblStopBorderColor"
        Me.uilblStopBorderColor.Size = New System.Drawing.Size(68, 13)
        Me.uilblStopBorderColor.TabIndex = 8
        Me.uilblStopBorderColor.Tag = "Border Color:`"
        Me.uilblStopBorderColor.Text = "Border Color:"
        '
        'uitxtStopTextColor
        '
        Me.uitxtStopTextColor.Location = New System.Drawing.Point(122, 57)
        Me.uitxtStopTextColor.Name = "uitxtStopTextColor"
        Me.uitxtStopTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtStopTextColor.TabIndex = 5
        '
        'uilblStopBorderSize
        '
        Me.uilblStopBorderSize.AutoSize = True
        Me.uilblStopBorderSize.Location = New System.Drawing.Point(6, 111)
        Me.uilblStopBorderSize.Name = "uilblStopBorderSize"
        Me.uilblStopBorderSize.Size = New System.Drawing.Size(64, 13)
        Me.uilblStopBorderSize.TabIndex = 10
        Me.uilblStopBorderSize.Tag = "Border Size:`"
        Me.uilblStopBorderSize.Text = "Border Size:"
        '
        'uinudStopBorderSize
        '
        Me.uinudStopBorderSize.Location = New System.Drawing.Point(122, 109)
        Me.uinudStopBorderSize.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uinudStopBorderSize.Name = "uinudStopBorderSize"
        Me.uinudStopBorderSize.Size = New System.Drawing.Size(65, 20)
        Me.uinudStopBorderSize.TabIndex = 11
        Me.uinudStopBorderSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'uilblStopTextColor
        '
        Me.uilblStopTextColor.AutoSize = True
        Me.uilblStopTextColor.Location = New System.Drawing.Point(6, 60)
        Me.uilblStopTextColor.Name = "uilblStopTextColor"
        Me.uilblStopTextColor.Size = New System.Drawing.Size(58, 13)
        Me.uilblStopTextColor.TabIndex = 4
        Me.uilblStopTextColor.Tag = "Text Color:`"
        Me.uilblStopTextColor.Text = "Text Color:"
        '
        'uitxtStopBGColor
        '
        Me.uitxtStopBGColor.Location = New System.Drawing.Point(122, 6)
        Me.uitxtStopBGColor.Name = "uitxtStopBGColor"
        Me.uitxtStopBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtStopBGColor.TabIndex = 1
        '
        'uitxtStopMouseOverBGColor
        '
        Me.uitxtStopMouseOverBGColor.Location = New System.Drawing.Point(122, 32)
        Me.uitxtStopMouseOverBGColor.Name = "uitxtStopMouseOverBGColor"
        Me.uitxtStopMouseOverBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtStopMouseOverBGColor.TabIndex = 3
        '
        'uilblStopBGColor
        '
        Me.uilblStopBGColor.AutoSize = True
        Me.uilblStopBGColor.Location = New System.Drawing.Point(6, 9)
        Me.uilblStopBGColor.Name = "uilblStopBGColor"
        Me.uilblStopBGColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblStopBGColor.TabIndex = 0
        Me.uilblStopBGColor.Tag = "BG Color:`"
        Me.uilblStopBGColor.Text = "BG Color:"
        '
        'uilblStopMouseOverBGColor
        '
        Me.uilblStopMouseOverBGColor.AutoSize = True
        Me.uilblStopMouseOverBGColor.Location = New System.Drawing.Point(6, 35)
        Me.uilblStopMouseOverBGColor.Name = "uilblStopMouseOverBGColor"
        Me.uilblStopMouseOverBGColor.Size = New System.Drawing.Size(110, 13)
        Me.uilblStopMouseOverBGColor.TabIndex = 2
        Me.uilblStopMouseOverBGColor.Tag = "MouseOver BG Color:`"
        Me.uilblStopMouseOverBGColor.Text = "MouseOver BG Color:"
        '
        'AlarmListButtonTabPage
        '
        Me.AlarmListButtonTabPage.Controls.Add(Me.uibtnAlarmListPreview)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uitxtAlarmListBorderColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uilblAlarmListBorderColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uitxtAlarmListTextColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uilblAlarmListBorderSize)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uinudAlarmListBorderSize)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uilblAlarmListTextColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uitxtAlarmListBGColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uitxtAlarmListMouseOverBGColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uilblAlarmListBGColor)
        Me.AlarmListButtonTabPage.Controls.Add(Me.uilblAlarmListMouseOverBGColor)
        Me.AlarmListButtonTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AlarmListButtonTabPage.Name = "AlarmListButtonTabPage"
        Me.AlarmListButtonTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AlarmListButtonTabPage.Size = New System.Drawing.Size(248, 190)
        Me.AlarmListButtonTabPage.TabIndex = 1
        Me.AlarmListButtonTabPage.Tag = "Alarm List`"
        Me.AlarmListButtonTabPage.Text = "Alarm List"
        Me.AlarmListButtonTabPage.UseVisualStyleBackColor = True
        '
        'uibtnAlarmListPreview
        '
        Me.uibtnAlarmListPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnAlarmListPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnAlarmListPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uibtnAlarmListPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnAlarmListPreview.Location = New System.Drawing.Point(87, 143)
        Me.uibtnAlarmListPreview.Name = "uibtnAlarmListPreview"
        Me.uibtnAlarmListPreview.Size = New System.Drawing.Size(75, 26)
        Me.uibtnAlarmListPreview.TabIndex = 20
        Me.uibtnAlarmListPreview.Tag = "&Alarm List`"
        Me.uibtnAlarmListPreview.Text = "&Alarm List"
        Me.uibtnAlarmListPreview.UseVisualStyleBackColor = True
        '
        'uitxtAlarmListBorderColor
        '
        Me.uitxtAlarmListBorderColor.Location = New System.Drawing.Point(122, 83)
        Me.uitxtAlarmListBorderColor.Name = "uitxtAlarmListBorderColor"
        Me.uitxtAlarmListBorderColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtAlarmListBorderColor.TabIndex = 17
        '
        'uilblAlarmListBorderColor
        '
        Me.uilblAlarmListBorderColor.AutoSize = True
        Me.uilblAlarmListBorderColor.Location = New System.Drawing.Point(6, 86)
        Me.uilblAlarmListBorderColor.Name = "uilblAlarmListBorderColor"
        Me.uilblAlarmListBorderColor.Size = New System.Drawing.Size(68, 13)
        Me.uilblAlarmListBorderColor.TabIndex = 16
        Me.uilblAlarmListBorderColor.Tag = "Border Color:`"
        Me.uilblAlarmListBorderColor.Text = "Border Color:"
        '
        'uitxtAlarmListTextColor
        '
        Me.uitxtAlarmListTextColor.Location = New System.Drawing.Point(122, 57)
        Me.uitxtAlarmListTextColor.Name = "uitxtAlarmListTextColor"
        Me.uitxtAlarmListTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtAlarmListTextColor.TabIndex = 15
        '
        'uilblAlarmListBorderSize
        '
        Me.uilblAlarmListBorderSize.AutoSize = True
        Me.uilblAlarmListBorderSize.Location = New System.Drawing.Point(6, 111)
        Me.uilblAlarmListBorderSize.Name = "uilblAlarmListBorderSize"
        Me.uilblAlarmListBorderSize.Size = New System.Drawing.Size(64, 13)
        Me.uilblAlarmListBorderSize.TabIndex = 18
        Me.uilblAlarmListBorderSize.Tag = "Border Size:`"
        Me.uilblAlarmListBorderSize.Text = "Border Size:"
        '
        'uinudAlarmListBorderSize
        '
        Me.uinudAlarmListBorderSize.Location = New System.Drawing.Point(122, 109)
        Me.uinudAlarmListBorderSize.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uinudAlarmListBorderSize.Name = "uinudAlarmListBorderSize"
        Me.uinudAlarmListBorderSize.Size = New System.Drawing.Size(65, 20)
        Me.uinudAlarmListBorderSize.TabIndex = 19
        Me.uinudAlarmListBorderSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'uilblAlarmListTextColor
        '
        Me.uilblAlarmListTextColor.AutoSize = True
        Me.uilblAlarmListTextColor.Location = New System.Drawing.Point(6, 60)
        Me.uilblAlarmListTextColor.Name = "uilblAlarmListTextColor"
        Me.uilblAlarmListTextColor.Size = New System.Drawing.Size(58, 13)
        Me.uilblAlarmListTextColor.TabIndex = 14
        Me.uilblAlarmListTextColor.Tag = "Text Color:`"
        Me.uilblAlarmListTextColor.Text = "Text Color:"
        '
        'uitxtAlarmListBGColor
        '
        Me.uitxtAlarmListBGColor.Location = New System.Drawing.Point(122, 6)
        Me.uitxtAlarmListBGColor.Name = "uitxtAlarmListBGColor"
        Me.uitxtAlarmListBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtAlarmListBGColor.TabIndex = 11
        '
        'uitxtAlarmListMouseOverBGColor
        '
        Me.uitxtAlarmListMouseOverBGColor.Location = New System.Drawing.Point(122, 32)
        Me.uitxtAlarmListMouseOverBGColor.Name = "uitxtAlarmListMouseOverBGColor"
        Me.uitxtAlarmListMouseOverBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtAlarmListMouseOverBGColor.TabIndex = 13
        '
        'uilblAlarmListBGColor
        '
        Me.uilblAlarmListBGColor.AutoSize = True
        Me.uilblAlarmListBGColor.Location = New System.Drawing.Point(6, 9)
        Me.uilblAlarmListBGColor.Name = "uilblAlarmListBGColor"
        Me.uilblAlarmListBGColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblAlarmListBGColor.TabIndex = 10
        Me.uilblAlarmListBGColor.Tag = "BG Color:`"
        Me.uilblAlarmListBGColor.Text = "BG Color:"
        '
        'uilblAlarmListMouseOverBGColor
        '
        Me.uilblAlarmListMouseOverBGColor.AutoSize = True
        Me.uilblAlarmListMouseOverBGColor.Location = New System.Drawing.Point(6, 35)
        Me.uilblAlarmListMouseOverBGColor.Name = "uilblAlarmListMouseOverBGColor"
        Me.uilblAlarmListMouseOverBGColor.Size = New System.Drawing.Size(110, 13)
        Me.uilblAlarmListMouseOverBGColor.TabIndex = 12
        Me.uilblAlarmListMouseOverBGColor.Tag = "MouseOver BG Color:`"
        Me.uilblAlarmListMouseOverBGColor.Text = "MouseOver BG Color:"
        '
        'OptionsButtonTabPage
        '
        Me.OptionsButtonTabPage.Controls.Add(Me.uibtnOptionsPreview)
        Me.OptionsButtonTabPage.Controls.Add(Me.uitxtOptionsBorderColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uilblOptionsBorderColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uitxtOptionsTextColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uilblOptionsBorderSize)
        Me.OptionsButtonTabPage.Controls.Add(Me.uinudOptionsBorderSize)
        Me.OptionsButtonTabPage.Controls.Add(Me.uilblOptionsTextColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uitxtOptionsBGColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uitxtOptionsMouseOverBGColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uilblOptionsBGColor)
        Me.OptionsButtonTabPage.Controls.Add(Me.uilblOptionsMouseOverBGColor)
        Me.OptionsButtonTabPage.Location = New System.Drawing.Point(4, 22)
        Me.OptionsButtonTabPage.Name = "OptionsButtonTabPage"
        Me.OptionsButtonTabPage.Size = New System.Drawing.Size(248, 190)
        Me.OptionsButtonTabPage.TabIndex = 2
        Me.OptionsButtonTabPage.Tag = "Options`"
        Me.OptionsButtonTabPage.Text = "Options"
        Me.OptionsButtonTabPage.UseVisualStyleBackColor = True
        '
        'uibtnOptionsPreview
        '
        Me.uibtnOptionsPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnOptionsPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnOptionsPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnOptionsPreview.Location = New System.Drawing.Point(82, 143)
        Me.uibtnOptionsPreview.Name = "uibtnOptionsPreview"
        Me.uibtnOptionsPreview.Size = New System.Drawing.Size(85, 26)
        Me.uibtnOptionsPreview.TabIndex = 30
        Me.uibtnOptionsPreview.Tag = "&Options/Info`"
        Me.uibtnOptionsPreview.Text = "&Options/Info"
        Me.uibtnOptionsPreview.UseVisualStyleBackColor = True
        '
        'uitxtOptionsBorderColor
        '
        Me.uitxtOptionsBorderColor.Location = New System.Drawing.Point(122, 83)
        Me.uitxtOptionsBorderColor.Name = "uitxtOptionsBorderColor"
        Me.uitxtOptionsBorderColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtOptionsBorderColor.TabIndex = 27
        '
        'uilblOptionsBorderColor
        '
        Me.uilblOptionsBorderColor.AutoSize = True
        Me.uilblOptionsBorderColor.Location = New System.Drawing.Point(6, 86)
        Me.uilblOptionsBorderColor.Name = "uilblOptionsBorderColor"
        Me.uilblOptionsBorderColor.Size = New System.Drawing.Size(68, 13)
        Me.uilblOptionsBorderColor.TabIndex = 26
        Me.uilblOptionsBorderColor.Tag = "Border Color:`"
        Me.uilblOptionsBorderColor.Text = "Border Color:"
        '
        'uitxtOptionsTextColor
        '
        Me.uitxtOptionsTextColor.Location = New System.Drawing.Point(122, 57)
        Me.uitxtOptionsTextColor.Name = "uitxtOptionsTextColor"
        Me.uitxtOptionsTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtOptionsTextColor.TabIndex = 25
        '
        'uilblOptionsBorderSize
        '
        Me.uilblOptionsBorderSize.AutoSize = True
        Me.uilblOptionsBorderSize.Location = New System.Drawing.Point(6, 111)
        Me.uilblOptionsBorderSize.Name = "uilblOptionsBorderSize"
        Me.uilblOptionsBorderSize.Size = New System.Drawing.Size(64, 13)
        Me.uilblOptionsBorderSize.TabIndex = 28
        Me.uilblOptionsBorderSize.Tag = "Border Size:`"
        Me.uilblOptionsBorderSize.Text = "Border Size:"
        '
        'uinudOptionsBorderSize
        '
        Me.uinudOptionsBorderSize.Location = New System.Drawing.Point(122, 109)
        Me.uinudOptionsBorderSize.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uinudOptionsBorderSize.Name = "uinudOptionsBorderSize"
        Me.uinudOptionsBorderSize.Size = New System.Drawing.Size(65, 20)
        Me.uinudOptionsBorderSize.TabIndex = 29
        Me.uinudOptionsBorderSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'uilblOptionsTextColor
        '
        Me.uilblOptionsTextColor.AutoSize = True
        Me.uilblOptionsTextColor.Location = New System.Drawing.Point(6, 60)
        Me.uilblOptionsTextColor.Name = "uilblOptionsTextColor"
        Me.uilblOptionsTextColor.Size = New System.Drawing.Size(58, 13)
        Me.uilblOptionsTextColor.TabIndex = 24
        Me.uilblOptionsTextColor.Tag = "Text Color:`"
        Me.uilblOptionsTextColor.Text = "Text Color:"
        '
        'uitxtOptionsBGColor
        '
        Me.uitxtOptionsBGColor.Location = New System.Drawing.Point(122, 6)
        Me.uitxtOptionsBGColor.Name = "uitxtOptionsBGColor"
        Me.uitxtOptionsBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtOptionsBGColor.TabIndex = 21
        '
        'uitxtOptionsMouseOverBGColor
        '
        Me.uitxtOptionsMouseOverBGColor.Location = New System.Drawing.Point(122, 32)
        Me.uitxtOptionsMouseOverBGColor.Name = "uitxtOptionsMouseOverBGColor"
        Me.uitxtOptionsMouseOverBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtOptionsMouseOverBGColor.TabIndex = 23
        '
        'uilblOptionsBGColor
        '
        Me.uilblOptionsBGColor.AutoSize = True
        Me.uilblOptionsBGColor.Location = New System.Drawing.Point(6, 9)
        Me.uilblOptionsBGColor.Name = "uilblOptionsBGColor"
        Me.uilblOptionsBGColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblOptionsBGColor.TabIndex = 20
        Me.uilblOptionsBGColor.Tag = "BG Color:`"
        Me.uilblOptionsBGColor.Text = "BG Color:"
        '
        'uilblOptionsMouseOverBGColor
        '
        Me.uilblOptionsMouseOverBGColor.AutoSize = True
        Me.uilblOptionsMouseOverBGColor.Location = New System.Drawing.Point(6, 35)
        Me.uilblOptionsMouseOverBGColor.Name = "uilblOptionsMouseOverBGColor"
        Me.uilblOptionsMouseOverBGColor.Size = New System.Drawing.Size(110, 13)
        Me.uilblOptionsMouseOverBGColor.TabIndex = 22
        Me.uilblOptionsMouseOverBGColor.Tag = "MouseOver BG Color:`"
        Me.uilblOptionsMouseOverBGColor.Text = "MouseOver BG Color:"
        '
        'ClearAlertsButtonTabPage
        '
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uibtnClearAlertsPreview)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uitxtClearBorderColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uilblClearBorderColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uitxtClearTextColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uilblClearBorderSize)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uinudClearBorderSize)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uilblClearTextColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uitxtClearBGColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uitxtClearMouseOverBGColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uilblClearBGColor)
        Me.ClearAlertsButtonTabPage.Controls.Add(Me.uilblClearMouseOverBGColor)
        Me.ClearAlertsButtonTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ClearAlertsButtonTabPage.Name = "ClearAlertsButtonTabPage"
        Me.ClearAlertsButtonTabPage.Size = New System.Drawing.Size(248, 190)
        Me.ClearAlertsButtonTabPage.TabIndex = 3
        Me.ClearAlertsButtonTabPage.Tag = "Clear Alerts`"
        Me.ClearAlertsButtonTabPage.Text = "Clear Alerts"
        Me.ClearAlertsButtonTabPage.UseVisualStyleBackColor = True
        '
        'uibtnClearAlertsPreview
        '
        Me.uibtnClearAlertsPreview.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnClearAlertsPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnClearAlertsPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnClearAlertsPreview.Location = New System.Drawing.Point(87, 143)
        Me.uibtnClearAlertsPreview.Name = "uibtnClearAlertsPreview"
        Me.uibtnClearAlertsPreview.Size = New System.Drawing.Size(75, 26)
        Me.uibtnClearAlertsPreview.TabIndex = 40
        Me.uibtnClearAlertsPreview.Tag = "&Clear Alerts`"
        Me.uibtnClearAlertsPreview.Text = "&Clear Alerts"
        Me.uibtnClearAlertsPreview.UseVisualStyleBackColor = True
        '
        'uitxtClearBorderColor
        '
        Me.uitxtClearBorderColor.Location = New System.Drawing.Point(122, 83)
        Me.uitxtClearBorderColor.Name = "uitxtClearBorderColor"
        Me.uitxtClearBorderColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtClearBorderColor.TabIndex = 37
        '
        'uilblClearBorderColor
        '
        Me.uilblClearBorderColor.AutoSize = True
        Me.uilblClearBorderColor.Location = New System.Drawing.Point(6, 86)
        Me.uilblClearBorderColor.Name = "uilblClearBorderColor"
        Me.uilblClearBorderColor.Size = New System.Drawing.Size(68, 13)
        Me.uilblClearBorderColor.TabIndex = 36
        Me.uilblClearBorderColor.Tag = "Border Color:`"
        Me.uilblClearBorderColor.Text = "Border Color:"
        '
        'uitxtClearTextColor
        '
        Me.uitxtClearTextColor.Location = New System.Drawing.Point(122, 57)
        Me.uitxtClearTextColor.Name = "uitxtClearTextColor"
        Me.uitxtClearTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtClearTextColor.TabIndex = 35
        '
        'uilblClearBorderSize
        '
        Me.uilblClearBorderSize.AutoSize = True
        Me.uilblClearBorderSize.Location = New System.Drawing.Point(6, 111)
        Me.uilblClearBorderSize.Name = "uilblClearBorderSize"
        Me.uilblClearBorderSize.Size = New System.Drawing.Size(64, 13)
        Me.uilblClearBorderSize.TabIndex = 38
        Me.uilblClearBorderSize.Tag = "Border Size:`"
        Me.uilblClearBorderSize.Text = "Border Size:"
        '
        'uinudClearBorderSize
        '
        Me.uinudClearBorderSize.Location = New System.Drawing.Point(122, 109)
        Me.uinudClearBorderSize.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uinudClearBorderSize.Name = "uinudClearBorderSize"
        Me.uinudClearBorderSize.Size = New System.Drawing.Size(65, 20)
        Me.uinudClearBorderSize.TabIndex = 39
        Me.uinudClearBorderSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'uilblClearTextColor
        '
        Me.uilblClearTextColor.AutoSize = True
        Me.uilblClearTextColor.Location = New System.Drawing.Point(6, 60)
        Me.uilblClearTextColor.Name = "uilblClearTextColor"
        Me.uilblClearTextColor.Size = New System.Drawing.Size(58, 13)
        Me.uilblClearTextColor.TabIndex = 34
        Me.uilblClearTextColor.Tag = "Text Color:`"
        Me.uilblClearTextColor.Text = "Text Color:"
        '
        'uitxtClearBGColor
        '
        Me.uitxtClearBGColor.Location = New System.Drawing.Point(122, 6)
        Me.uitxtClearBGColor.Name = "uitxtClearBGColor"
        Me.uitxtClearBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtClearBGColor.TabIndex = 31
        '
        'uitxtClearMouseOverBGColor
        '
        Me.uitxtClearMouseOverBGColor.Location = New System.Drawing.Point(122, 32)
        Me.uitxtClearMouseOverBGColor.Name = "uitxtClearMouseOverBGColor"
        Me.uitxtClearMouseOverBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtClearMouseOverBGColor.TabIndex = 33
        '
        'uilblClearBGColor
        '
        Me.uilblClearBGColor.AutoSize = True
        Me.uilblClearBGColor.Location = New System.Drawing.Point(6, 9)
        Me.uilblClearBGColor.Name = "uilblClearBGColor"
        Me.uilblClearBGColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblClearBGColor.TabIndex = 30
        Me.uilblClearBGColor.Tag = "BG Color:`"
        Me.uilblClearBGColor.Text = "BG Color:"
        '
        'uilblClearMouseOverBGColor
        '
        Me.uilblClearMouseOverBGColor.AutoSize = True
        Me.uilblClearMouseOverBGColor.Location = New System.Drawing.Point(6, 35)
        Me.uilblClearMouseOverBGColor.Name = "uilblClearMouseOverBGColor"
        Me.uilblClearMouseOverBGColor.Size = New System.Drawing.Size(110, 13)
        Me.uilblClearMouseOverBGColor.TabIndex = 32
        Me.uilblClearMouseOverBGColor.Tag = "MouseOver BG Color:`"
        Me.uilblClearMouseOverBGColor.Text = "MouseOver BG Color:"
        '
        'TextboxesTabPage
        '
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMessagesPreview)
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMusicNamePreview)
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMessagesTextColor)
        Me.TextboxesTabPage.Controls.Add(Me.uilblMessagesTextColor)
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMusicNameTextColor)
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMessagesBGColor)
        Me.TextboxesTabPage.Controls.Add(Me.uilblMusicTextColor)
        Me.TextboxesTabPage.Controls.Add(Me.uilblMessagesBGColor)
        Me.TextboxesTabPage.Controls.Add(Me.uilblMusicBGColor)
        Me.TextboxesTabPage.Controls.Add(Me.uitxtMusicNameBGColor)
        Me.TextboxesTabPage.Location = New System.Drawing.Point(4, 22)
        Me.TextboxesTabPage.Name = "TextboxesTabPage"
        Me.TextboxesTabPage.Size = New System.Drawing.Size(262, 222)
        Me.TextboxesTabPage.TabIndex = 2
        Me.TextboxesTabPage.Tag = "Textboxes`"
        Me.TextboxesTabPage.Text = "Textboxes"
        Me.TextboxesTabPage.UseVisualStyleBackColor = True
        '
        'uitxtMessagesPreview
        '
        Me.uitxtMessagesPreview.BackColor = System.Drawing.Color.MidnightBlue
        Me.uitxtMessagesPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uitxtMessagesPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uitxtMessagesPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uitxtMessagesPreview.Location = New System.Drawing.Point(62, 155)
        Me.uitxtMessagesPreview.Multiline = True
        Me.uitxtMessagesPreview.Name = "uitxtMessagesPreview"
        Me.uitxtMessagesPreview.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uitxtMessagesPreview.Size = New System.Drawing.Size(193, 48)
        Me.uitxtMessagesPreview.TabIndex = 40
        Me.uitxtMessagesPreview.TabStop = False
        Me.uitxtMessagesPreview.Tag = "Test alarm message`"
        Me.uitxtMessagesPreview.Text = "Test alarm message"
        '
        'uitxtMusicNamePreview
        '
        Me.uitxtMusicNamePreview.BackColor = System.Drawing.Color.MidnightBlue
        Me.uitxtMusicNamePreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uitxtMusicNamePreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uitxtMusicNamePreview.Location = New System.Drawing.Point(8, 129)
        Me.uitxtMusicNamePreview.Name = "uitxtMusicNamePreview"
        Me.uitxtMusicNamePreview.Size = New System.Drawing.Size(247, 20)
        Me.uitxtMusicNamePreview.TabIndex = 38
        Me.uitxtMusicNamePreview.TabStop = False
        Me.uitxtMusicNamePreview.Tag = "TestMusicName.mp3`"
        Me.uitxtMusicNamePreview.Text = "TestMusicName.mp3"
        Me.uitxtMusicNamePreview.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uitxtMessagesTextColor
        '
        Me.uitxtMessagesTextColor.Location = New System.Drawing.Point(135, 98)
        Me.uitxtMessagesTextColor.Name = "uitxtMessagesTextColor"
        Me.uitxtMessagesTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtMessagesTextColor.TabIndex = 37
        '
        'uilblMessagesTextColor
        '
        Me.uilblMessagesTextColor.AutoSize = True
        Me.uilblMessagesTextColor.Location = New System.Drawing.Point(19, 101)
        Me.uilblMessagesTextColor.Name = "uilblMessagesTextColor"
        Me.uilblMessagesTextColor.Size = New System.Drawing.Size(109, 13)
        Me.uilblMessagesTextColor.TabIndex = 36
        Me.uilblMessagesTextColor.Tag = "Messages Text Color:`"
        Me.uilblMessagesTextColor.Text = "Messages Text Color:"
        '
        'uitxtMusicNameTextColor
        '
        Me.uitxtMusicNameTextColor.Location = New System.Drawing.Point(135, 39)
        Me.uitxtMusicNameTextColor.Name = "uitxtMusicNameTextColor"
        Me.uitxtMusicNameTextColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtMusicNameTextColor.TabIndex = 31
        '
        'uitxtMessagesBGColor
        '
        Me.uitxtMessagesBGColor.Location = New System.Drawing.Point(135, 72)
        Me.uitxtMessagesBGColor.Name = "uitxtMessagesBGColor"
        Me.uitxtMessagesBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtMessagesBGColor.TabIndex = 35
        '
        'uilblMusicTextColor
        '
        Me.uilblMusicTextColor.AutoSize = True
        Me.uilblMusicTextColor.Location = New System.Drawing.Point(19, 42)
        Me.uilblMusicTextColor.Name = "uilblMusicTextColor"
        Me.uilblMusicTextColor.Size = New System.Drawing.Size(89, 13)
        Me.uilblMusicTextColor.TabIndex = 30
        Me.uilblMusicTextColor.Tag = "Music Text Color:`"
        Me.uilblMusicTextColor.Text = "Music Text Color:"
        '
        'uilblMessagesBGColor
        '
        Me.uilblMessagesBGColor.AutoSize = True
        Me.uilblMessagesBGColor.Location = New System.Drawing.Point(19, 75)
        Me.uilblMessagesBGColor.Name = "uilblMessagesBGColor"
        Me.uilblMessagesBGColor.Size = New System.Drawing.Size(103, 13)
        Me.uilblMessagesBGColor.TabIndex = 34
        Me.uilblMessagesBGColor.Tag = "Messages BG Color:`"
        Me.uilblMessagesBGColor.Text = "Messages BG Color:"
        '
        'uilblMusicBGColor
        '
        Me.uilblMusicBGColor.AutoSize = True
        Me.uilblMusicBGColor.Location = New System.Drawing.Point(19, 16)
        Me.uilblMusicBGColor.Name = "uilblMusicBGColor"
        Me.uilblMusicBGColor.Size = New System.Drawing.Size(83, 13)
        Me.uilblMusicBGColor.TabIndex = 28
        Me.uilblMusicBGColor.Tag = "Music BG Color:`"
        Me.uilblMusicBGColor.Text = "Music BG Color:"
        '
        'uitxtMusicNameBGColor
        '
        Me.uitxtMusicNameBGColor.Location = New System.Drawing.Point(135, 13)
        Me.uitxtMusicNameBGColor.Name = "uitxtMusicNameBGColor"
        Me.uitxtMusicNameBGColor.Size = New System.Drawing.Size(110, 20)
        Me.uitxtMusicNameBGColor.TabIndex = 29
        '
        'ClockTabPage
        '
        Me.ClockTabPage.Controls.Add(Me.uilblClockSecondsPreview)
        Me.ClockTabPage.Controls.Add(Me.uilblClockHoursMinutesPreview)
        Me.ClockTabPage.Controls.Add(Me.uilblClockAMPMPreview)
        Me.ClockTabPage.Controls.Add(Me.uigrpClockTextColors)
        Me.ClockTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ClockTabPage.Name = "ClockTabPage"
        Me.ClockTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ClockTabPage.Size = New System.Drawing.Size(262, 222)
        Me.ClockTabPage.TabIndex = 4
        Me.ClockTabPage.Tag = "Clock`"
        Me.ClockTabPage.Text = "Clock"
        Me.ClockTabPage.UseVisualStyleBackColor = True
        '
        'uilblClockSecondsPreview
        '
        Me.uilblClockSecondsPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockSecondsPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockSecondsPreview.Location = New System.Drawing.Point(129, 143)
        Me.uilblClockSecondsPreview.Name = "uilblClockSecondsPreview"
        Me.uilblClockSecondsPreview.Size = New System.Drawing.Size(38, 38)
        Me.uilblClockSecondsPreview.TabIndex = 6
        Me.uilblClockSecondsPreview.Text = "00"
        Me.uilblClockSecondsPreview.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'uilblClockHoursMinutesPreview
        '
        Me.uilblClockHoursMinutesPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockHoursMinutesPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockHoursMinutesPreview.Location = New System.Drawing.Point(32, 143)
        Me.uilblClockHoursMinutesPreview.Name = "uilblClockHoursMinutesPreview"
        Me.uilblClockHoursMinutesPreview.Size = New System.Drawing.Size(103, 38)
        Me.uilblClockHoursMinutesPreview.TabIndex = 5
        Me.uilblClockHoursMinutesPreview.Text = "00:00"
        Me.uilblClockHoursMinutesPreview.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'uilblClockAMPMPreview
        '
        Me.uilblClockAMPMPreview.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockAMPMPreview.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockAMPMPreview.Location = New System.Drawing.Point(163, 143)
        Me.uilblClockAMPMPreview.Name = "uilblClockAMPMPreview"
        Me.uilblClockAMPMPreview.Size = New System.Drawing.Size(67, 38)
        Me.uilblClockAMPMPreview.TabIndex = 7
        Me.uilblClockAMPMPreview.Text = "AM"
        Me.uilblClockAMPMPreview.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'uigrpClockTextColors
        '
        Me.uigrpClockTextColors.Controls.Add(Me.uitxtClockAMPMTextColor)
        Me.uigrpClockTextColors.Controls.Add(Me.uilblAMPMTextColor)
        Me.uigrpClockTextColors.Controls.Add(Me.uitxtClockSecondsTextColor)
        Me.uigrpClockTextColors.Controls.Add(Me.uilblSecondsTextColor)
        Me.uigrpClockTextColors.Controls.Add(Me.uitxtClockHoursMinutesTextColor)
        Me.uigrpClockTextColors.Controls.Add(Me.uilblHoursMinutesTextColor)
        Me.uigrpClockTextColors.Location = New System.Drawing.Point(6, 6)
        Me.uigrpClockTextColors.Name = "uigrpClockTextColors"
        Me.uigrpClockTextColors.Size = New System.Drawing.Size(250, 105)
        Me.uigrpClockTextColors.TabIndex = 0
        Me.uigrpClockTextColors.TabStop = False
        Me.uigrpClockTextColors.Tag = "Text Colors`"
        Me.uigrpClockTextColors.Text = "Text Colors"
        '
        'uitxtClockAMPMTextColor
        '
        Me.uitxtClockAMPMTextColor.Location = New System.Drawing.Point(91, 71)
        Me.uitxtClockAMPMTextColor.Name = "uitxtClockAMPMTextColor"
        Me.uitxtClockAMPMTextColor.Size = New System.Drawing.Size(153, 20)
        Me.uitxtClockAMPMTextColor.TabIndex = 5
        '
        'uilblAMPMTextColor
        '
        Me.uilblAMPMTextColor.AutoSize = True
        Me.uilblAMPMTextColor.Location = New System.Drawing.Point(6, 74)
        Me.uilblAMPMTextColor.Name = "uilblAMPMTextColor"
        Me.uilblAMPMTextColor.Size = New System.Drawing.Size(47, 13)
        Me.uilblAMPMTextColor.TabIndex = 4
        Me.uilblAMPMTextColor.Tag = "AM/PM:`"
        Me.uilblAMPMTextColor.Text = "AM/PM:"
        '
        'uitxtClockSecondsTextColor
        '
        Me.uitxtClockSecondsTextColor.Location = New System.Drawing.Point(91, 45)
        Me.uitxtClockSecondsTextColor.Name = "uitxtClockSecondsTextColor"
        Me.uitxtClockSecondsTextColor.Size = New System.Drawing.Size(153, 20)
        Me.uitxtClockSecondsTextColor.TabIndex = 3
        '
        'uilblSecondsTextColor
        '
        Me.uilblSecondsTextColor.AutoSize = True
        Me.uilblSecondsTextColor.Location = New System.Drawing.Point(6, 48)
        Me.uilblSecondsTextColor.Name = "uilblSecondsTextColor"
        Me.uilblSecondsTextColor.Size = New System.Drawing.Size(52, 13)
        Me.uilblSecondsTextColor.TabIndex = 2
        Me.uilblSecondsTextColor.Tag = "Seconds:`"
        Me.uilblSecondsTextColor.Text = "Seconds:"
        '
        'uitxtClockHoursMinutesTextColor
        '
        Me.uitxtClockHoursMinutesTextColor.Location = New System.Drawing.Point(91, 19)
        Me.uitxtClockHoursMinutesTextColor.Name = "uitxtClockHoursMinutesTextColor"
        Me.uitxtClockHoursMinutesTextColor.Size = New System.Drawing.Size(153, 20)
        Me.uitxtClockHoursMinutesTextColor.TabIndex = 1
        '
        'uilblHoursMinutesTextColor
        '
        Me.uilblHoursMinutesTextColor.AutoSize = True
        Me.uilblHoursMinutesTextColor.Location = New System.Drawing.Point(6, 22)
        Me.uilblHoursMinutesTextColor.Name = "uilblHoursMinutesTextColor"
        Me.uilblHoursMinutesTextColor.Size = New System.Drawing.Size(80, 13)
        Me.uilblHoursMinutesTextColor.TabIndex = 0
        Me.uilblHoursMinutesTextColor.Tag = "Hours/Minutes:`"
        Me.uilblHoursMinutesTextColor.Text = "Hours/Minutes:"
        '
        'AboutTabPage
        '
        Me.AboutTabPage.BackColor = System.Drawing.Color.Transparent
        Me.AboutTabPage.Controls.Add(Me.uipnlAboutSeparator)
        Me.AboutTabPage.Controls.Add(Me.uilblAboutPelrelixLink)
        Me.AboutTabPage.Controls.Add(Me.uilblAboutFinalWords)
        Me.AboutTabPage.Controls.Add(Me.uilblAboutCopyright)
        Me.AboutTabPage.Controls.Add(Me.uilblAboutVersion)
        Me.AboutTabPage.Controls.Add(Me.uipicAboutDarkOwl)
        Me.AboutTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AboutTabPage.Name = "AboutTabPage"
        Me.AboutTabPage.Size = New System.Drawing.Size(276, 254)
        Me.AboutTabPage.TabIndex = 2
        Me.AboutTabPage.Tag = "About`"
        Me.AboutTabPage.Text = "About"
        Me.AboutTabPage.UseVisualStyleBackColor = True
        '
        'uipnlAboutSeparator
        '
        Me.uipnlAboutSeparator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.uipnlAboutSeparator.Location = New System.Drawing.Point(11, 163)
        Me.uipnlAboutSeparator.Name = "uipnlAboutSeparator"
        Me.uipnlAboutSeparator.Size = New System.Drawing.Size(250, 4)
        Me.uipnlAboutSeparator.TabIndex = 5
        '
        'uilblAboutPelrelixLink
        '
        Me.uilblAboutPelrelixLink.AutoSize = True
        Me.uilblAboutPelrelixLink.Location = New System.Drawing.Point(82, 223)
        Me.uilblAboutPelrelixLink.Name = "uilblAboutPelrelixLink"
        Me.uilblAboutPelrelixLink.Size = New System.Drawing.Size(112, 13)
        Me.uilblAboutPelrelixLink.TabIndex = 4
        Me.uilblAboutPelrelixLink.TabStop = True
        Me.uilblAboutPelrelixLink.Text = "http://pelrelix.example"
        '
        'uilblAboutFinalWords
        '
        Me.uilblAboutFinalWords.AutoSize = True
        Me.uilblAboutFinalWords.Location = New System.Drawing.Point(8, 175)
        Me.uilblAboutFinalWords.Name = "uilblAboutFinalWords"
        Me.uilblAboutFinalWords.Size = New System.Drawing.Size(248, 39)
        Me.uilblAboutFinalWords.TabIndex = 3
        Me.uilblAboutFinalWords.Text = "This product is free. If you paid for it, you got ripped" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "off! Visit " & _
            "the following link for DarkOwl support and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "discussion."
        '
        'uilblAboutCopyright
        '
        Me.uilblAboutCopyright.AutoSize = True
        Me.uilblAboutCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblAboutCopyright.Location = New System.Drawing.Point(8, 130)
        Me.uilblAboutCopyright.Name = "uilblAboutCopyright"
        Me.uilblAboutCopyright.Size = New System.Drawing.Size(156, 15)
        Me.uilblAboutCopyright.TabIndex = 2
        Me.uilblAboutCopyright.Text = "Copyright © 2010 Pelrelix"
        '
        'uilblAboutVersion
        '
        Me.uilblAboutVersion.AutoSize = True
        Me.uilblAboutVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblAboutVersion.Location = New System.Drawing.Point(8, 106)
        Me.uilblAboutVersion.Name = "uilblAboutVersion"
        Me.uilblAboutVersion.Size = New System.Drawing.Size(94, 15)
        Me.uilblAboutVersion.TabIndex = 1
        Me.uilblAboutVersion.Text = "DarkOwl 1.0.0.0"
        '
        'uipicAboutDarkOwl
        '
        Me.uipicAboutDarkOwl.Dock = System.Windows.Forms.DockStyle.Top
        Me.uipicAboutDarkOwl.InitialImage = Nothing
        Me.uipicAboutDarkOwl.Location = New System.Drawing.Point(0, 0)
        Me.uipicAboutDarkOwl.Name = "uipicAboutDarkOwl"
        Me.uipicAboutDarkOwl.Size = New System.Drawing.Size(276, 94)
        Me.uipicAboutDarkOwl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.uipicAboutDarkOwl.TabIndex = 0
        Me.uipicAboutDarkOwl.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 15000
        Me.ToolTip1.InitialDelay = 350
        Me.ToolTip1.ReshowDelay = 100
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 280)
        Me.Controls.Add(Me.MainTabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options/Info"
        Me.MainTabControl.ResumeLayout(False)
        Me.GeneralTabPage.ResumeLayout(False)
        Me.GeneralTabPage.PerformLayout()
        Me.uigrpNotifyIcon.ResumeLayout(False)
        Me.uigrpNotifyIcon.PerformLayout()
        Me.LanguageTabPage.ResumeLayout(False)
        Me.LanguageTabPage.PerformLayout()
        Me.ThemeTabPage.ResumeLayout(False)
        Me.ThemeTabControl.ResumeLayout(False)
        Me.FileTabPage.ResumeLayout(False)
        Me.FileTabPage.PerformLayout()
        Me.FormTabPage.ResumeLayout(False)
        Me.FormTabPage.PerformLayout()
        Me.ButtonsTabPage.ResumeLayout(False)
        Me.ButtonsTabControl.ResumeLayout(False)
        Me.StopButtonTabPage.ResumeLayout(False)
        Me.StopButtonTabPage.PerformLayout()
        CType(Me.uinudStopBorderSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlarmListButtonTabPage.ResumeLayout(False)
        Me.AlarmListButtonTabPage.PerformLayout()
        CType(Me.uinudAlarmListBorderSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsButtonTabPage.ResumeLayout(False)
        Me.OptionsButtonTabPage.PerformLayout()
        CType(Me.uinudOptionsBorderSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ClearAlertsButtonTabPage.ResumeLayout(False)
        Me.ClearAlertsButtonTabPage.PerformLayout()
        CType(Me.uinudClearBorderSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TextboxesTabPage.ResumeLayout(False)
        Me.TextboxesTabPage.PerformLayout()
        Me.ClockTabPage.ResumeLayout(False)
        Me.uigrpClockTextColors.ResumeLayout(False)
        Me.uigrpClockTextColors.PerformLayout()
        Me.AboutTabPage.ResumeLayout(False)
        Me.AboutTabPage.PerformLayout()
        CType(Me.uipicAboutDarkOwl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents uitxtClearBorderColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblClearBorderColor As System.Windows.Forms.Label
    Friend WithEvents uitxtClearTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblClearBorderSize As System.Windows.Forms.Label
    Friend WithEvents uinudClearBorderSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents uilblClearTextColor As System.Windows.Forms.Label
    Friend WithEvents uitxtClearBGColor As System.Windows.Forms.TextBox
    Friend WithEvents uitxtClearMouseOverBGColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblClearBGColor As System.Windows.Forms.Label
    Friend WithEvents uilblClearMouseOverBGColor As System.Windows.Forms.Label
    Friend WithEvents uibtnOptionsPreview As System.Windows.Forms.Button
    Friend WithEvents uibtnClearAlertsPreview As System.Windows.Forms.Button
    Friend WithEvents uichkLoadAlarms As System.Windows.Forms.CheckBox
    Friend WithEvents uichkSaveAlarms As System.Windows.Forms.CheckBox
    Friend WithEvents uibtnSelectTheme As System.Windows.Forms.Button
    Friend WithEvents uitxtMusicNameTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblMusicTextColor As System.Windows.Forms.Label
    Friend WithEvents uitxtMusicNameBGColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblMusicBGColor As System.Windows.Forms.Label
    Friend WithEvents uitxtMessagesTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblMessagesTextColor As System.Windows.Forms.Label
    Friend WithEvents uitxtMessagesBGColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblMessagesBGColor As System.Windows.Forms.Label
    Friend WithEvents uitxtMusicNamePreview As System.Windows.Forms.TextBox
    Friend WithEvents uitxtMessagesPreview As System.Windows.Forms.TextBox
    Friend WithEvents ClockTabPage As System.Windows.Forms.TabPage
    Friend WithEvents uigrpClockTextColors As System.Windows.Forms.GroupBox
    Friend WithEvents uilblClockSecondsPreview As System.Windows.Forms.Label
    Friend WithEvents uilblClockHoursMinutesPreview As System.Windows.Forms.Label
    Friend WithEvents uilblClockAMPMPreview As System.Windows.Forms.Label
    Friend WithEvents uitxtClockAMPMTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblAMPMTextColor As System.Windows.Forms.Label
    Friend WithEvents uitxtClockSecondsTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblSecondsTextColor As System.Windows.Forms.Label
    Friend WithEvents uitxtClockHoursMinutesTextColor As System.Windows.Forms.TextBox
    Friend WithEvents uilblHoursMinutesTextColor As System.Windows.Forms.Label
    Friend WithEvents uibtnPreviewTheme As System.Windows.Forms.Button
    Friend WithEvents uigrpNotifyIcon As System.Windows.Forms.GroupBox
    Friend WithEvents uichkAskBeforeClosing As System.Windows.Forms.CheckBox
    Friend WithEvents uichkStopAlarm As System.Windows.Forms.CheckBox
    Friend WithEvents uichkEnableNotifyIcon As System.Windows.Forms.CheckBox
    Friend WithEvents uichkHideForm As System.Windows.Forms.CheckBox
    Friend WithEvents uibtnApplyGeneralOptions As System.Windows.Forms.Button
    Friend WithEvents uilblGeneralOptionsHelp As System.Windows.Forms.Label
    Friend WithEvents uipicAboutDarkOwl As System.Windows.Forms.PictureBox
    Friend WithEvents uilblAboutVersion As System.Windows.Forms.Label
    Friend WithEvents uilblAboutCopyright As System.Windows.Forms.Label
    Friend WithEvents uilblAboutPelrelixLink As System.Windows.Forms.LinkLabel
    Friend WithEvents uilblAboutFinalWords As System.Windows.Forms.Label
    Friend WithEvents uipnlAboutSeparator As System.Windows.Forms.Panel
    Friend WithEvents uichkDisplayBubbles As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LanguageTabPage As System.Windows.Forms.TabPage
    Friend WithEvents uilblLanguageHelp As System.Windows.Forms.Label
    Friend WithEvents uibtnLoadLanguage As System.Windows.Forms.Button
    Friend WithEvents uilstLanguages As System.Windows.Forms.ListBox
    Friend WithEvents uibtnRefreshLanguageList As System.Windows.Forms.Button

    Public Shared WorkingTheme As Theme = New Theme()
End Class

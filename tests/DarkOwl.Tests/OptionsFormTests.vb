''' <summary>
''' The Options/Info dialog as the main window opens it: general settings, languages, themes and
''' About; and the language file export.
''' </summary>
<Collection("Program")>
Public Class OptionsFormTests

    ''' <summary>
    ''' Path of the built-in theme, relative to ProgramFolder. MakeTheme copies its text as a
    ''' template.
    ''' </summary>
    Private Const MIDNIGHT_GLOW As String = "themes/Midnight Glow/Midnight Glow.xml"

    Public Sub New()
        OnFormsThread(AddressOf ResetProgramFolder)
    End Sub

    ''' <summary>
    ''' Opens Options through the main window's own button, so the dialog is the one the program
    ''' creates. The body receives that dialog while it is open.
    ''' </summary>
    Private Shared Sub WithOptions(ByVal main As MainForm, ByVal body As Action(Of OptionsForm))
        InDialog(Sub() main.uibtnOptions.PerformClick(), Sub(dialog) body(CType(dialog, OptionsForm)))
    End Sub

    ''' <summary>
    ''' Brings a tab page to the front, as a user clicks its tab; buttons on hidden pages do not click.
    ''' </summary>
    Private Shared Sub ShowTab(ByVal page As TabPage)
        ' Tab pages can sit inside tab controls that are themselves on tab pages. The recursion
        ' brings each enclosing page to the front first, outermost first, before selecting this
        ' one.
        Dim tabs As TabControl = CType(page.Parent, TabControl)
        If TypeOf tabs.Parent Is TabPage Then ShowTab(CType(tabs.Parent, TabPage))
        tabs.SelectedTab = page
        ' Processes pending window messages for 50 ms so that the selection takes effect before
        ' the caller clicks anything.
        Pump(50)
    End Sub

    ''' <summary>
    ''' A theme folder beside Midnight Glow, in its layout with other colours and a background image.
    ''' </summary>
    Private Shared Function MakeTheme(ByVal folder As String, ByVal backColor As String) As String
        Directory.CreateDirectory(folder)
        ' Makes theme.xml from Midnight Glow's text. Every "#000040" is swapped for the given
        ' colour, and the background image flag is turned on. The flag only changes if the
        ' template spells the attribute exactly as UseBackgroundImage="False".
        File.WriteAllText(Path.Combine(folder, "theme.xml"),
                          File.ReadAllText(ProgramFolder & MIDNIGHT_GLOW).Replace("#000040", backColor) _
                              .Replace("UseBackgroundImage=""False""", "UseBackgroundImage=""True"""))
        ' The 40-pixel width of bg.png is what
        ' ThemeSelectRestylesMainWindowFillsEditorAndComesBackAtNextStart later checks on the
        ' preview's image.
        SavePicture(Path.Combine(folder, "bg.png"), 40, Color.Teal)
        Return folder
    End Function

    <Fact>
    Public Sub GeneralChecksChangeSettingsApplyTheTrayAndAllSettingsSurviveASave()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ShowTab(options.GeneralTabPage)
                        ' The stop-on-double-click box stays disabled until the tray icon box is
                        ' checked.
                        Assert.False(options.uichkStopAlarm.Enabled)
                        options.uichkEnableNotifyIcon.Checked = True
                        Assert.True(options.uichkStopAlarm.Enabled)
                        options.uichkStopAlarm.Checked = True
                        ' Checking the box updates Settings at once, but the tray icon only
                        ' appears after Apply is clicked.
                        Assert.True(Settings.EnableNotifyIcon)
                        Assert.False(main.NotifyIcon1.Visible)
                        options.uibtnApplyGeneralOptions.PerformClick()
                        Assert.True(main.NotifyIcon1.Visible)
                        Assert.True(main.StopToolStripMenuItem.Font.Bold)
                    End Sub)

                ' Values that were only read must be written too, or they come back empty.
                Settings.Save()
                ' After Save and Reload, the values come back from the stored settings.
                ' LoadAlarmsAtStartup and the language were never set in this test, yet must come
                ' back as true and "<default>".
                Settings.Reload()
                Assert.True(Settings.StopAlarmOnDoubleClick)
                Assert.True(Settings.LoadAlarmsAtStartup)
                Assert.Equal("<default>", Settings.LastKnownLanguage)
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageLoadsAtOnceResetsToDefaultAndFallsBackWhenItsFileHasGone()
        OnFormsThread(
            Sub()
                Dim french As String = ProgramFolder & "languages/French.xml"
                ' The French file has a comment as the root's first child, a ToolTip holding a
                ' literal \n, an escaped ampersand, and entries for two forms.
                File.WriteAllText(french,
                    "<language><!-- Français --><form name=""OptionsForm"">" &
                    "<control Name=""uibtnLoadLanguage"" ToolTip=""Charger\nla langue"">&amp;Charger</control>" &
                    "<control Name=""GeneralTabPage"">Général</control></form>" &
                    "<form name=""MainForm""><control Name=""uibtnAlarmList"">&amp;Alarmes</control></form></language>")
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ShowTab(options.LanguageTabPage)
                        ' The list holds "<default>" plus each language file's name without
                        ' ".xml"; "default" comes from the default.xml written at start. Ordinal
                        ' order puts "<" (0x3C) before "F" (0x46) before "d" (0x64), giving the
                        ' expected sequence.
                        Assert.Equal({"<default>", "French", "default"}, options.uilstLanguages.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal))
                        options.uilstLanguages.SelectedItem = "French"
                        ' No error box: the comment under the root is passed over.
                        InDialog(Sub() options.uibtnLoadLanguage.PerformClick())
                        Assert.Equal("&Charger", options.uibtnLoadLanguage.Text)
                        ' The literal \n in the ToolTip attribute becomes a CRLF line break.
                        Assert.Equal("Charger" & vbCrLf & "la langue", options.ToolTip1.GetToolTip(options.uibtnLoadLanguage))
                        Assert.Equal("Général", options.GeneralTabPage.Text)
                        ' Loading a language also relabels the main window that is already open,
                        ' through its MainForm entry.
                        Assert.Equal("&Alarmes", main.uibtnAlarmList.Text)
                        ' The setting stores the file name with its extension, not the list entry.
                        Assert.Equal("French.xml", Settings.LastKnownLanguage)

                        options.uilstLanguages.SelectedItem = "<default>"
                        ' Choosing "<default>" puts the built-in texts back on both the dialog and
                        ' the main window.
                        options.uibtnLoadLanguage.PerformClick()
                        Assert.Equal("&Load", options.uibtnLoadLanguage.Text)
                        Assert.Equal("General", options.GeneralTabPage.Text)
                        Assert.Equal("&Alarm List", main.uibtnAlarmList.Text)
                        Assert.Equal("<default>", Settings.LastKnownLanguage)

                        File.Copy(french, ProgramFolder & "languages/Deutsch.xml")
                        ' Refresh rescans the languages folder, so a file added while the dialog
                        ' is open shows up in the list.
                        options.uibtnRefreshLanguageList.PerformClick()
                        Assert.Contains("Deutsch", options.uilstLanguages.Items.Cast(Of String)())

                        options.uilstLanguages.SelectedItem = "French"
                        ' The selected language's file is deleted before Load. The load then falls
                        ' back to the built-in texts and resets the setting to "<default>".
                        File.Delete(french)
                        options.uibtnLoadLanguage.PerformClick()
                        Assert.Equal("&Load", options.uibtnLoadLanguage.Text)
                        Assert.Equal("<default>", Settings.LastKnownLanguage)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub LanguageIsAppliedAgainAtNextStart()
        OnFormsThread(
            Sub()
                File.WriteAllText(ProgramFolder & "languages/French.xml",
                    "<language><form name=""MainForm"">" &
                    "<control Name=""uibtnAlarmList"" ToolTip=""Ouvrir la liste"">&amp;Alarmes</control></form>" &
                    "<form name=""AlarmsForm""><control Name=""uilblTimeHours"">Heures</control><control Name=""uilblTime"">Heure :</control></form></language>")
                ' A language set before start is applied at start, tooltips included.
                Settings.LastKnownLanguage = "French.xml"
                Dim main As MainForm = StartProgram()
                Assert.Equal("&Alarmes", main.uibtnAlarmList.Text)
                Assert.Equal("Ouvrir la liste", main.ToolTip1.GetToolTip(main.uibtnAlarmList))
                ' Each control takes the entry of its own name, not one whose name holds it.
                InDialog(Sub() main.uibtnAlarmList.PerformClick(),
                         Sub(dialog) Assert.Equal({"Heure :", "Heures"}, {CType(dialog, AlarmsForm).uilblTime.Text, CType(dialog, AlarmsForm).uilblTimeHours.Text}))
                ' With French set at start, no default.xml is written.
                ' BuiltInTextsExportedAtStartLoadBack shows that a start without a language writes
                ' it.
                Assert.False(File.Exists(ProgramFolder & "languages/default.xml"))
            End Sub)
    End Sub

    <Fact>
    Public Sub BuiltInTextsExportedAtStartLoadBack()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                Dim exported As String = ProgramFolder & "languages/default.xml"
                ' The export contains the built-in texts of forms that have not been opened yet,
                ' such as the Options checkbox caption.
                Assert.Contains("Stop alarm on double-click", File.ReadAllText(exported))

                ' The exported file is loaded, then texts are set to "changed" by hand, so
                ' ApplyLanguage must overwrite them. The OptionsForm is never shown and is
                ' disposed at the end.
                LanguageDataManager.LoadLangageXML(exported)
                Dim options As New OptionsForm
                options.uichkStopAlarm.Text = "changed"
                options.ToolTip1.SetToolTip(options.uichkStopAlarm, "changed")
                main.uibtnClearAlerts.Text = "changed"
                LanguageDataManager.ApplyLanguage(options, options.ToolTip1)
                LanguageDataManager.ApplyLanguage(main, main.ToolTip1)
                Assert.Equal("Stop alarm on double-click", options.uichkStopAlarm.Text)
                ' The tooltip's line breaks survive both the export and the load back.
                Assert.Equal("The notify icon stop commands will not" & vbCrLf & "function while the form is hidden using" & vbCrLf & "the option above.",
                             options.ToolTip1.GetToolTip(options.uichkStopAlarm))
                Assert.Equal("&Clear Alerts", main.uibtnClearAlerts.Text)
                options.Dispose()
            End Sub)
    End Sub

    <Fact>
    Public Sub ThemeSelectRestylesMainWindowFillsEditorAndComesBackAtNextStart()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ShowTab(options.FileTabPage)
                        ' At start only Midnight Glow exists. Ocean appears only after MakeTheme
                        ' creates it and Refresh rescans.
                        Assert.Equal({"Midnight Glow"}, options.uicmbThemeList.Items.Cast(Of String)())
                        MakeTheme(ProgramFolder & "themes/Ocean", "#003344")
                        options.uibtnRefreshThemes.PerformClick()
                        options.uicmbThemeList.SelectedItem = "Ocean"
                        Dim iconLoaded As Boolean = False
                        ' The handler records when the main icon finishes loading in the
                        ' background; the wait below depends on it.
                        AddHandler main.uipicIcon.LoadCompleted, Sub() iconLoaded = True
                        ' Select restyles the main window and also fills the editor fields and
                        ' previews from the chosen theme.
                        options.uibtnSelectTheme.PerformClick()

                        Assert.Equal(ColorTranslator.FromHtml("#003344"), main.BackColor)
                        Assert.NotNull(main.BackgroundImage)
                        Assert.Equal("#003344", options.uitxtFormBGColor.Text)
                        Assert.True(options.uichkUseBGImage.Checked)
                        Assert.NotNull(options.uipnlFormPreview.BackgroundImage)
                        Assert.Equal(ColorTranslator.FromHtml("#003344"), options.uibtnStopPreview.BackColor)

                        ' Selecting again frees the preview image it replaces, releasing its file.
                        Dim earlier As Image = options.uipnlFormPreview.BackgroundImage
                        ' A person's pause lets the idle icon's background load finish; Mono's picture box loads one at a time.
                        Assert.True(WaitFor(Function() iconLoaded))
                        options.uibtnSelectTheme.PerformClick()
                        ' Reading Width from a disposed Image throws ArgumentException. This shows
                        ' the earlier preview image was disposed, and the new one is the 40-pixel
                        ' bg.png.
                        Assert.Throws(Of ArgumentException)(Function() earlier.Width)
                        Assert.Equal(40, options.uipnlFormPreview.BackgroundImage.Width)
                    End Sub)
                ' After the dialog closes, the selected theme's name is stored for the next start.
                Assert.Equal("Ocean", Settings.LastKnownThemeName)

                main = StartProgram()
                ' The next start loads Ocean again, background image included.
                Assert.Equal(ColorTranslator.FromHtml("#003344"), main.BackColor)
                Assert.NotNull(main.BackgroundImage)
            End Sub)
    End Sub

    <Fact>
    Public Sub ThemeEditRepaintsPreviewsAndSaveAsWritesWhatSelectLoadsBack()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                ' The save target is Night.xml inside the Night folder. That folder already holds
                ' a theme.xml with background #101010.
                Dim saved As String = MakeTheme(ProgramFolder & "themes/Night", "#101010") & "/Night.xml"
                WithOptions(main,
                    Sub(options)
                        options.uitxtStopTextColor.Text = "Red"
                        ' Each edit repaints its preview at once, without any apply step.
                        Assert.Equal(Color.Red, options.uibtnStopPreview.ForeColor)
                        options.uitxtStopTextColor.Text = "not a colour"
                        ' Text that is not a colour leaves the preview at its last valid colour.
                        Assert.Equal(Color.Red, options.uibtnStopPreview.ForeColor)
                        options.uitxtStopTextColor.Text = "Red"
                        options.uitxtMessagesBGColor.Text = "#204060"
                        Assert.Equal(ColorTranslator.FromHtml("#204060"), options.uitxtMessagesPreview.BackColor)
                        options.uitxtClockSecondsTextColor.Text = "Yellow"
                        Assert.Equal(Color.Yellow, options.uilblClockSecondsPreview.ForeColor)
                        ShowTab(options.ClearAlertsButtonTabPage)
                        options.uinudClearBorderSize.Value = 3
                        ' The border size control is on a nested tab page, and its value is copied
                        ' to the Clear preview button's flat border.
                        Assert.Equal(3, options.uibtnClearAlertsPreview.FlatAppearance.BorderSize)

                        ShowTab(options.FileTabPage)
                        ' ChooseFile fills in the save dialog with the target path and confirms
                        ' it.
                        InDialog(Sub() options.uibtnSaveThemeAs.PerformClick(), Sub(dialog) ChooseFile(dialog, saved))
                        Assert.True(File.Exists(saved))

                        options.uicmbThemeList.SelectedItem = "Night"
                        options.uibtnSelectTheme.PerformClick()
                        Assert.Equal("Red", OptionsForm.WorkingTheme.StopButtonStyle.TextColor)
                        Assert.Equal("#204060", OptionsForm.WorkingTheme.MessagesTextBoxStyle.BackColor)
                        Assert.Equal("Yellow", OptionsForm.WorkingTheme.ClockSecondsColor)
                        Assert.Equal(3, OptionsForm.WorkingTheme.ClearButtonStyle.BorderSize)
                        ' The background is #000040, not MakeTheme's #101010. So Select loaded the
                        ' saved Night.xml, named after its folder, rather than theme.xml in the
                        ' same folder.
                        Assert.Equal("#000040", OptionsForm.WorkingTheme.FormBackgroundColor)
                        Assert.Equal(Color.Red, main.uibtnStop.ForeColor)
                        Assert.Equal(Color.Yellow, main.uilblClockSeconds.ForeColor)
                        ' Select also sets the main Stop button's text to the theme's default
                        ' text.
                        Assert.Equal(main.uibtnStop.Text, OptionsForm.WorkingTheme.StopButtonStyle.DefaultText)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub PreviewShowsMainWindowLayoutInEditedColours()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ' The colours are edited but not saved; Preview must still show them.
                        options.uitxtFormBGColor.Text = "Maroon"
                        options.uitxtAlarmListTextColor.Text = "Lime"
                        ShowTab(options.FileTabPage)
                        InDialog(Sub() options.uibtnPreviewTheme.PerformClick(),
                                 Sub(preview)
                                     Assert.Equal(Color.Maroon, preview.BackColor)
                                     ' The preview window matches the main window's size. Its
                                     ' alarm list button is found by the main window's button text
                                     ' and must sit at the same location.
                                     Assert.Equal(main.Size, preview.Size)
                                     Dim alarmList As Button = FindControls(Of Button)(preview).Single(Function(b) b.Text = main.uibtnAlarmList.Text)
                                     Assert.Equal(Color.Lime, alarmList.ForeColor)
                                     Assert.Equal(main.uibtnAlarmList.Location, alarmList.Location)
                                     ' A text box in the preview holds a sample message.
                                     Assert.Contains(FindControls(Of TextBox)(preview), Function(t) t.Text = "Test alarm message")
                                 End Sub)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub ImportCopiesThemeFolderAndOverwritesOnlyOnYes()
        OnFormsThread(
            Sub()
                ' The source theme is a Forest folder in a new temp location outside
                ' ProgramFolder. Its icons subfolder holds idle.png, so Import must copy
                ' subfolders too.
                Dim source As String = MakeTheme(Path.Combine(Path.GetTempPath(), "darkowl-" & Guid.NewGuid().ToString("N"), "Forest"), "#004000")
                Directory.CreateDirectory(Path.Combine(source, "icons"))
                SavePicture(Path.Combine(source, "icons", "idle.png"), 10, Color.Green)
                Dim imported As String = ProgramFolder & "themes/Forest/theme.xml"
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ShowTab(options.FileTabPage)
                        ' Sets the folder browser to the source and confirms it with OK. When an
                        ' answer is given, a third dialog (the overwrite question) is expected and
                        ' answered with it.
                        Dim import As Action(Of String) =
                            Sub(answer)
                                options.FolderBrowserDialog1.SelectedPath = source
                                Dim pickFolder As Action(Of Form) = Sub(browser) ClickButton(browser, "OK")
                                If answer = "" Then
                                    InDialog(Sub() options.uibtnImportTheme.PerformClick(), pickFolder)
                                Else
                                    InDialog(Sub() options.uibtnImportTheme.PerformClick(), pickFolder, Sub(question) ClickButton(question, answer))
                                End If
                            End Sub
                        ' On the first import nothing exists at the destination, so no question is
                        ' asked.
                        import("")
                        Assert.Contains("#004000", File.ReadAllText(imported))
                        Assert.True(File.Exists(ProgramFolder & "themes/Forest/icons/idle.png"))
                        Assert.Contains("Forest", options.uicmbThemeList.Items.Cast(Of String)())

                        ' The source theme.xml is replaced with a different background colour, so
                        ' an overwrite can be told apart from a kept file.
                        File.WriteAllText(Path.Combine(source, "theme.xml"), "<theme BackgroundColor=""#005000"" />")
                        ' Answering No keeps the imported #004000 file; answering Yes replaces it
                        ' with the #005000 one.
                        import("No")
                        Assert.Contains("#004000", File.ReadAllText(imported))
                        import("Yes")
                        Assert.Contains("#005000", File.ReadAllText(imported))
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionCopyrightAndOpensSiteLink()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithOptions(main,
                    Sub(options)
                        ShowTab(options.AboutTabPage)
                        ' The version text matches the one
                        ' StartsWithDefaultThemeLastAlarmsAndTickingClock finds at the start of
                        ' the startup trace.
                        Assert.Equal("DarkOwl 1.0.0.0", options.uilblAboutVersion.Text)
                        Assert.Equal("Copyright © 2010 Pelrelix", options.uilblAboutCopyright.Text)
                        Assert.Equal("http://www.owl-clock-site.example", options.uilblAboutPelrelixLink.Text)

                        Dim link As LinkLabel = options.uilblAboutPelrelixLink
                        ' LinkLabel raises its click only from the protected OnLinkClicked, so
                        ' reflection calls it with the label's first link.
                        Dim click As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        ' OpenedInShell records the target the click hands to the shell, and
                        ' InDialog is there for any box that appears during the click; the target
                        ' must equal the label's text.
                        Dim opened As String = OpenedInShell(Sub() InDialog(Sub() click.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})))
                        Assert.Equal("http://www.owl-clock-site.example", opened)
                    End Sub)
            End Sub)
    End Sub

End Class

' Runs the main window of an alarm clock: it shows the time, checks the alarm list on each clock
' tick, and plays an alarm's music with its icon and message. At startup, MainForm_Load opens a
' trace log and applies the last theme, or the default one, through LoadTheme. It then applies a
' saved language, loads saved alarms and starts ClockTimer. Each tick updates the clock labels,
' calls PlayAlarm for alarms whose time of day has passed since the previous tick, and steps any
' volume fade that PlayAlarm started. The fade fields and LastClockTick are the state that
' PlayAlarm and the tick handler share, and closing the form saves the alarm list if the settings
' ask for it.
Imports System.IO

Public Class MainForm

    ''' <summary>
    ''' The alarm list, holding Alarm objects. ClockTimer_Tick scans it on each tick and PlayAlarm
    ''' reads an entry by index. It is filled from DefaultAlarmsFile at startup and written back
    ''' there on closing, each when its setting is on.
    ''' </summary>
    Friend Alarms As ArrayList

    Private sPath As String
    Private MusicPath As String
    Private IconsPath As String
    Private ThemesPath As String
    Private LanguagesPath As String
    Private AlarmsPath As String
    Private DefaultAlarmsFile As String

    ''' <summary>
    ''' Candidate idle-icon file names, passed to DataManager.GetAcceptablePath when looking in the
    ''' theme folder and then in the icons folder.
    ''' </summary>
    Private AcceptableIdleIcons() As String

    ''' <summary>
    ''' The theme last applied in full. LoadTheme sets it only after every step succeeds, and
    ''' uibtnStop_Click uses its ThemeName to find the idle icon again.
    ''' </summary>
    Private FormTheme As New Theme
    Const DEFAULT_THEME_NAME As String = "Midnight Glow"
    ''' <summary>
    ''' Holds the designer size, captured in the constructor. LoadTheme falls back to it for a theme
    ''' width or height that is zero or less.
    ''' </summary>
    Private Default_Form_Size As Size

    'Fade Variables
    Private FadeTargetVolume As Integer
    ''' <summary>
    ''' FadeIntervals counts the remaining ticks of a fade. FadeCurrentVolume keeps the fractional
    ''' volume, so rounding errors do not build up over the ticks, and FadeVolumeStep is added to it
    ''' once per tick.
    ''' </summary>
    Private FadeCurrentVolume As Decimal, FadeIntervals As Integer, FadeVolumeStep As Decimal
    ''' <summary>
    ''' The time of the last ClockTimer tick; alarms due after it fire on the next tick.
    ''' </summary>
    Private LastClockTick As Date = Now

    ''' <summary>
    ''' Sets the program's folders after the controls are built. Every folder ends with a
    ''' separator, because file names are joined straight on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Dim separator As Char = Path.DirectorySeparatorChar
        sPath = Application.StartupPath & separator
        MusicPath = sPath & "music" & separator
        IconsPath = sPath & "icons" & separator
        ThemesPath = sPath & "themes" & separator
        LanguagesPath = sPath & "languages" & separator
        AlarmsPath = sPath & "alarms" & separator
        DefaultAlarmsFile = AlarmsPath & "LastKnownAlarms.xml"
        AcceptableIdleIcons = New String() {"idle.png", "idle.jpg", "idle.gif"}
        ' This is read after InitializeComponent, so it is the size laid out in the designer and
        ' not one set by a theme.
        Default_Form_Size = Me.Size
        Alarms = New ArrayList
    End Sub

    Public ReadOnly Property IconsDirectory() As String
        Get
            Return IconsPath
        End Get
    End Property


    Public Sub LoadTheme(ByVal myTheme As Theme)
        Dim sPathToUse As String
        Dim BackgroundImagePath As String, BackgroundImageNames() As String

        Try
            'Load Clock
            uilblClockHoursMinutes.ForeColor = ColorTranslator.FromHtml(myTheme.ClockHoursMinutesColor)
            uilblClockSeconds.ForeColor = ColorTranslator.FromHtml(myTheme.ClockSecondsColor)
            uilblClockAMPM.ForeColor = ColorTranslator.FromHtml(myTheme.ClockAMPMColor)

            uilblClockHoursMinutes.Location = myTheme.ClockLocation
            ' The seconds and AM/PM labels keep the clock's Y and sit at fixed X offsets from it.
            ' For example, a clock at (20, 40) with a seconds offset of 100 puts the seconds at
            ' (120, 40).
            uilblClockSeconds.Location = New Point(myTheme.ClockLocation.X + Theme.ClockSecondsOffsetX, myTheme.ClockLocation.Y)
            uilblClockAMPM.Location = New Point(myTheme.ClockLocation.X + Theme.ClockAMPMOffsetX, myTheme.ClockLocation.Y)

            'Load Icon
            uipicIcon.Size = myTheme.IconSize
            uipicIcon.Location = myTheme.IconLocation

            'Load Buttons
            LoadButtonStyle(uibtnStop, myTheme.StopButtonStyle)
            LoadButtonStyle(uibtnAlarmList, myTheme.AlertsButtonStyle)
            LoadButtonStyle(uibtnOptions, myTheme.OptionsButtonStyle)
            LoadButtonStyle(uibtnClearAlerts, myTheme.ClearButtonStyle)

            'Load TextBoxes
            LoadTextBoxStyle(uitxtMusicName, myTheme.MusicTextBoxStyle)
            LoadTextBoxStyle(uitxtMessages, myTheme.MessagesTextBoxStyle)

            'Load Form
            Me.BackColor = ColorTranslator.FromHtml(myTheme.FormBackgroundColor)

            Dim DefaultWidth As Integer, DefaultHeight As Integer
            DefaultWidth = Default_Form_Size.Width
            DefaultHeight = Default_Form_Size.Height

            ' A theme dimension of zero or less keeps the designer value. That value is also
            ' written back into myTheme.FormSize, so the theme object then holds the size actually
            ' used.
            If myTheme.FormSize.Width > 0 Then
                DefaultWidth = myTheme.FormSize.Width
            Else
                myTheme.FormSize = New Size(DefaultWidth, myTheme.FormSize.Height)
            End If

            If myTheme.FormSize.Height > 0 Then
                DefaultHeight = myTheme.FormSize.Height
            Else
                myTheme.FormSize = New Size(myTheme.FormSize.Width, DefaultHeight)
            End If

            Me.Size = New Size(DefaultWidth, DefaultHeight)

            If myTheme.UseBackgroundImage = True Then
                ' Background images are looked for in the theme's own folder, named after the
                ' theme.
                BackgroundImagePath = Me.ThemesPath & myTheme.ThemeName & Path.DirectorySeparatorChar

                BackgroundImageNames = New String() {"bg.png", "bg.jpg", "bg.gif", _
                                                     "background.png", "background.jpg", "background.gif"}
                ' The first existing name in this order wins. For example, bg.jpg is used before
                ' background.png, and if none exists the current background image is kept.
                For idy As Integer = 0 To BackgroundImageNames.Count - 1
                    Dim sFullImagePath As String
                    sFullImagePath = BackgroundImagePath & BackgroundImageNames(idy)
                    If System.IO.File.Exists(sFullImagePath) Then
                        Me.BackgroundImage = Image.FromFile(sFullImagePath)
                        Exit For
                    End If
                Next
            Else
                Me.BackgroundImage = Nothing
            End If


            sPathToUse = ThemesPath & myTheme.ThemeName
            Dim acceptable As String

            ' The idle icon is looked for in the theme folder first, then in the program's icons
            ' folder. If neither has one, the picture box takes the messages box's back color so
            ' that it blends in.
            acceptable = DataManager.GetAcceptablePath(sPathToUse, AcceptableIdleIcons)
            If acceptable = "" Then
                acceptable = DataManager.GetAcceptablePath(sPath & "icons", AcceptableIdleIcons)
                If acceptable = "" Then
                    uipicIcon.BackColor = uitxtMessages.BackColor
                Else
                    uipicIcon.ImageLocation = acceptable
                End If
            Else
                uipicIcon.ImageLocation = acceptable
            End If

            ' This is reached only if no earlier step threw, so a theme that fails partway leaves
            ' FormTheme and the saved theme name unchanged, even though some controls may already
            ' show it.
            FormTheme = myTheme
            My.Settings.LastKnownThemeName = myTheme.ThemeName

        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Applies one theme button style. Empty text, a zero font size and a -1 in any size or
    ''' location part each mean the button keeps its current value for that part.
    ''' </summary>
    Private Sub LoadButtonStyle(ByVal btn As Button, ByVal style As ButtonStyle)
        If style.DefaultText <> "" Then btn.Text = style.DefaultText

        Dim defaultSize As Double
        ' With no font size in the style, the stop button gets 12 pt and every other button 8.25
        ' pt, whatever its designer font size was.
        If btn.Name = uibtnStop.Name Then defaultSize = 12 Else defaultSize = 8.25
        If style.FontSize <> 0 Then defaultSize = style.FontSize

        btn.Font = New Font(btn.Font.FontFamily, defaultSize, btn.Font.Style, GraphicsUnit.Point)

        btn.ForeColor = ColorTranslator.FromHtml(style.TextColor)
        btn.BackColor = ColorTranslator.FromHtml(style.BackColor)

        btn.FlatAppearance.MouseOverBackColor = ColorTranslator.FromHtml(style.MouseOverBGColor)
        btn.FlatAppearance.BorderColor = ColorTranslator.FromHtml(style.BorderColor)

        btn.FlatAppearance.BorderSize = style.BorderSize

        ' The size is applied only when both dimensions are set. For example, (-1, 30) leaves the
        ' size as it was.
        If style.Size.Width = -1 Or style.Size.Height = -1 Then

        Else
            btn.Size = style.Size
        End If

        If style.Location.X = -1 Or style.Location.Y = -1 Then

        Else
            btn.Location = style.Location
        End If
    End Sub
    ''' <summary>
    ''' Does the same for a text box as LoadButtonStyle does for a button, but always sets
    ''' visibility and the colors, and uses -1 in a size or location part to keep the current value.
    ''' </summary>
    Private Sub LoadTextBoxStyle(ByVal txt As TextBox, ByVal style As TextBoxStyle)
        txt.Visible = style.Visible
        txt.ForeColor = ColorTranslator.FromHtml(style.TextColor)
        txt.BackColor = ColorTranslator.FromHtml(style.BackColor)

        If style.Size.Width = -1 Or style.Size.Height = -1 Then

        Else
            txt.Size = style.Size
        End If

        If style.Location.X = -1 Or style.Location.Y = -1 Then

        Else
            txt.Location = style.Location
        End If
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If My.Settings.SaveAlarmsWhenClosing = True Then
            Dim AlarmDataManager As New AlarmDataManager
            ' The list is saved before the form goes, so the next start can reload it when
            ' LoadAlarmsAtStartup is on.
            AlarmDataManager.SaveAlarmList(Alarms, DefaultAlarmsFile)
        End If
        ' Under Mono a tray icon still shown when DarkOwl ends is taken down by its finalizer after
        ' the display connection is gone, which crashes the exit; it is hidden here instead.
        NotifyIcon1.Visible = False
    End Sub
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLastKnownTheme As String

        ' The log file is created with a relative path, so it lands in the current working
        ' directory and replaces any log from an earlier run.
        Dim DebugStream As Stream = File.Create("log.txt")
        Dim DebugListener As New TextWriterTraceListener(DebugStream)

        Trace.Listeners.Add(DebugListener)

        Trace.WriteLine(Me.ProductName & " " & Me.ProductVersion)
        Trace.Flush()

        uilblClockHoursMinutes.BackColor = Color.Transparent
        uilblClockAMPM.BackColor = Color.Transparent
        uilblClockSeconds.BackColor = Color.Transparent
        ' Mono draws right-aligned text at the label's edge, under the seconds label that overlaps it by 6 px.
        uilblClockHoursMinutes.Padding = New Padding(0, 0, 6, 0)

        sLastKnownTheme = My.Settings.LastKnownThemeName

        ' Theme choice falls back to the default theme when no name is stored, when the stored
        ' theme's folder is gone, or when that folder has none of the three accepted file names.
        If sLastKnownTheme = "" Then
            LoadDefaultTheme()
        Else
            If Directory.Exists(ThemesPath & sLastKnownTheme) Then
                ' The file names are tried in this order: one named after the theme, then
                ' theme.xml, then styles.xml.
                Dim FilesNames() As String = {sLastKnownTheme & ".xml", "theme.xml", "styles.xml"}
                Dim sThemeFilePath As String
                sThemeFilePath = DataManager.GetAcceptablePath(ThemesPath & sLastKnownTheme, FilesNames)

                If File.Exists(sThemeFilePath) Then
                    Dim ThemeDataManager As New ThemeDataManager
                    Dim Theme As Theme = ThemeDataManager.GetThemeFromFile(sThemeFilePath)
                    ' OptionsForm is given the same Theme object, so the options dialog starts
                    ' from the theme that is on screen.
                    OptionsForm.WorkingTheme = Theme
                    Me.LoadTheme(Theme)
                Else
                    LoadDefaultTheme()
                End If
            Else
                LoadDefaultTheme()
            End If
        End If

        ' Sets up the tray icon before alarms can fire, because DisplayMessage may show balloon
        ' tips on it.
        ToggleNotifyIconSettings()

        Dim LastKnownLanguage As String, LastKnownLanguagePath As String
        LastKnownLanguage = My.Settings.LastKnownLanguage

        If LastKnownLanguage = "<default>" Then
            'No language selected. So literal values defined in form designer will remain
            'as the displayed values.

            Trace.WriteLine("[Language=<default>]")
            Trace.Flush()
            ' The built-in texts go to a template of every text a language file can change.
            LanguageDataManager.SaveDefaultLanguageXML(LanguageDataManager.LanguagePath & "default.xml")
        Else
            LastKnownLanguagePath = LanguagesPath & LastKnownLanguage
            If File.Exists(LastKnownLanguagePath) Then
                LanguageDataManager.LoadLangageXML(LastKnownLanguagePath)
                LanguageDataManager.ApplyLanguage(Me, ToolTip1)

                Trace.WriteLine("(Language loaded; MainForm_Load " _
                                & "[Language=" & LastKnownLanguage & "])")
                Trace.Flush()
            Else
                Trace.WriteLine("(Language not found; MainForm_Load" & vbCrLf & _
                                vbTab & "path=" & LastKnownLanguagePath & ")")
                Trace.Flush()
            End If
        End If

        ' Alarms are loaded only when the setting is on and the file exists, so a first run starts
        ' with an empty list.
        If My.Settings.LoadAlarmsAtStartup = True AndAlso File.Exists(DefaultAlarmsFile) Then
            Dim AlarmDataManager As New AlarmDataManager
            AlarmDataManager.OpenAlarmList(Alarms, DefaultAlarmsFile)
        End If

        ' Calling the handler straight after Start fills the clock labels at once instead of after
        ' the first interval. It also makes LastClockTick the load time, so alarms between
        ' construction and load can still fire.
        ClockTimer.Start()
        ClockTimer_Tick(sender, e)

        HardwareManager.PreventMonitorPowerdown()
    End Sub
    ''' <summary>
    ''' Shows or hides the tray icon. In its menu it puts in bold the item that a double-click will
    ''' run, to match NotifyIcon1_MouseDoubleClick.
    ''' </summary>
    Sub ToggleNotifyIconSettings()
        With My.Settings
            If .EnableNotifyIcon = True Then
                Me.NotifyIcon1.Visible = True
                If .StopAlarmOnDoubleClick = True Then
                    Me.StopToolStripMenuItem.Font = New Font(Me.StopToolStripMenuItem.Font, FontStyle.Bold)
                    Me.RestoreToolStripMenuItem.Font = New Font(Me.StopToolStripMenuItem.Font, FontStyle.Regular)
                Else
                    Me.StopToolStripMenuItem.Font = New Font(Me.StopToolStripMenuItem.Font, FontStyle.Regular)
                    Me.RestoreToolStripMenuItem.Font = New Font(Me.StopToolStripMenuItem.Font, FontStyle.Bold)
                End If
            Else
                Me.NotifyIcon1.Visible = False
            End If
        End With
    End Sub
    Private Sub LoadDefaultTheme()
        Dim ThemePath As String

        ' The default theme is read only from a file named after the theme inside its own folder.
        ' If that file is missing, no theme is applied and the designer look remains.
        ThemePath = ThemesPath & DEFAULT_THEME_NAME & Path.DirectorySeparatorChar & DEFAULT_THEME_NAME & ".xml"
        If File.Exists(ThemePath) Then
            Dim ThemeDataManager As New ThemeDataManager
            Dim Theme As Theme = ThemeDataManager.GetThemeFromFile(ThemePath)
            OptionsForm.WorkingTheme = Theme
            Me.LoadTheme(Theme)
        End If
    End Sub
    ''' <summary>
    ''' Stops playback, clears the music name and puts the idle icon back, looked up in the same
    ''' order that LoadTheme uses.
    ''' </summary>
    Private Sub uibtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnStop.Click
        MusicPlayer.Ctlcontrols.stop()
        uitxtMusicName.Clear()

        Dim sPathToUse As String, acceptable As String

        sPathToUse = ThemesPath & FormTheme.ThemeName
        acceptable = DataManager.GetAcceptablePath(sPathToUse, AcceptableIdleIcons)
        If acceptable = "" Then
            acceptable = DataManager.GetAcceptablePath(sPath & "icons", AcceptableIdleIcons)
            If acceptable = "" Then
                uipicIcon.BackColor = uitxtMessages.BackColor
            Else
                uipicIcon.Image = System.Drawing.Image.FromFile(acceptable)
            End If
        Else
            If File.Exists(acceptable) Then uipicIcon.ImageLocation = acceptable
        End If
    End Sub
    Private Sub ClockTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClockTimer.Tick
        Dim TickTime As Date = Now
        uilblClockAMPM.Text = Format(Now, "tt")
        uilblClockHoursMinutes.Text = Format(Now, "h:mm")
        uilblClockSeconds.Text = Format(Now, "ss")

        If Me.Alarms.Count > 0 Then
            For idx As Integer = 0 To Me.Alarms.Count - 1
                Dim UIAlarm As Alarm
                UIAlarm = CType(Alarms.Item(idx), Alarm)
                ' Alarms match on the time of day only, to the second, so the date part of
                ' Alarm.Time is ignored. An alarm fires on the first tick at or after its latest
                ' second, so a second that a late tick passes over still counts. Example: 7:30:00
                ' AM matches every day.
                Dim Due As Date = TickTime.Date.AddSeconds(Int(UIAlarm.Time.TimeOfDay.TotalSeconds))
                ' At midnight the due time is taken from the day before. For example, for an alarm
                ' at 23:59:59 and a tick at 00:00:00.5, Due first falls later that day, so it is
                ' moved back a day, and it still fires if the last tick was before 23:59:59.
                If Due > TickTime Then Due = Due.AddDays(-1)
                If Due > LastClockTick Then
                    PlayAlarm(idx)
                End If
            Next
        End If
        ' This must follow the loop, or each alarm compared against the new time would never fire.
        LastClockTick = TickTime


        ' With no fade running, the volume is held at the target on each tick. This also sets the
        ' exact target once a fade's steps have used up FadeIntervals.
        If FadeIntervals = 0 Then
            If MusicPlayer.settings.volume <> FadeTargetVolume Then MusicPlayer.settings.volume = FadeTargetVolume
        Else
            ' Example: a target of 60 over 10 ticks gives a step of 6, so the volume runs 6, 12
            ' and on up to 60, and it is capped at 100.
            FadeCurrentVolume += FadeVolumeStep
            MusicPlayer.settings.volume = Convert.ToInt32(FadeCurrentVolume)
            If MusicPlayer.settings.volume > 100 Then MusicPlayer.settings.volume = 100

            FadeIntervals -= 1
            If FadeIntervals < 0 Then FadeIntervals = 0
        End If

        HardwareManager.ResetIdleTimer()
    End Sub
    ''' <summary>
    ''' Starts one alarm: it sets the icon, message and loop mode, then starts the music at volume 0
    ''' with a fade, or at full target volume with none. An index past the end of the list does
    ''' nothing.
    ''' </summary>
    Private Sub PlayAlarm(ByVal AlarmIndex As Integer)
        Try
            If AlarmIndex < Me.Alarms.Count Then
                MusicPlayer.Ctlcontrols.stop()
                Dim UIAlarm As Alarm
                UIAlarm = Alarms.Item(AlarmIndex)

                uitxtMusicName.Text = UIAlarm.Music

                If Directory.Exists(IconsPath) = False Then
                    Trace.WriteLine("PlayAlarm; directory doesn't exist" & vbCrLf & _
                                    vbTab & "directory=" & IconsPath)
                    Trace.Flush()
                End If

                If File.Exists(IconsPath & UIAlarm.Icon) Then
                    ' The image it replaces is then freed, which releases its file.
                    Dim previous As Image = uipicIcon.Image
                    uipicIcon.Image = System.Drawing.Image.FromFile(IconsPath & UIAlarm.Icon)
                    If previous IsNot Nothing Then previous.Dispose()
                ElseIf UIAlarm.Icon.Contains("http://") Then
                    uipicIcon.ImageLocation = UIAlarm.Icon
                ElseIf UIAlarm.Icon <> String.Empty Then
                    Me.DisplayMessage("'" & UIAlarm.Icon & "' doesn't exist at '" & Me.IconsPath & "'")

                    Trace.WriteLine("PlayAlarm; icon doesn't exist" & vbCrLf & _
                                    vbTab & "icon=" & UIAlarm.Icon & vbCrLf & _
                                    vbTab & "directory=" & IconsPath)
                    Trace.Flush()
                End If

                DisplayMessage(UIAlarm.Message)
                ' Any repeat mode other than NoRepeat makes the player loop the track.
                If UIAlarm.Repeat = Alarm.RepeatMode.NoRepeat Then
                    MusicPlayer.settings.setMode("loop", False)
                Else
                    MusicPlayer.settings.setMode("loop", True)
                End If

                ' The URL and play are each guarded by the file check, so a missing music file
                ' leaves the player stopped after the stop above.
                If File.Exists(MusicPath & UIAlarm.Music) Then MusicPlayer.URL = MusicPath & UIAlarm.Music

                FadeCurrentVolume = 0
                FadeIntervals = UIAlarm.FadeSeconds
                FadeTargetVolume = UIAlarm.FadeVolume

                If UIAlarm.FadeSeconds = 0 Then
                    MusicPlayer.settings.volume = UIAlarm.FadeVolume
                    FadeIntervals = 0
                Else
                    MusicPlayer.settings.volume = 0
                    ' The step is the target volume spread over FadeSeconds ticks, and
                    ' ClockTimer_Tick adds it once per tick.
                    FadeVolumeStep = CDec(FadeTargetVolume / FadeIntervals)
                End If

                If File.Exists(MusicPath & UIAlarm.Music) Then MusicPlayer.Ctlcontrols.play()
            End If
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the newest message at the top of the messages box. When the setting is on, it also
    ''' shows it as a tray balloon with a 120-second timeout, given in milliseconds.
    ''' </summary>
    Private Sub DisplayMessage(ByVal Message As String)
        If uitxtMessages.Text = "" Then
            uitxtMessages.Text = Message
        Else
            uitxtMessages.Text = Message & vbCrLf & uitxtMessages.Text
        End If

        If My.Settings.DisplayNotifyBubbles = True Then
            Me.NotifyIcon1.BalloonTipTitle = Me.ProductName
            Me.NotifyIcon1.BalloonTipText = Message
            Me.NotifyIcon1.ShowBalloonTip(120 * 1000)
        End If
    End Sub
    Private Sub uibtnAlarmList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnAlarmList.Click
        Dim As_Form As New AlarmsForm
        Dim MusicFiles As ArrayList, IconFiles As ArrayList

        MusicFiles = DataManager.GetFilesFromPath(MusicPath)
        ' The blank first entry in each combo box allows an alarm to have no music or no icon.
        As_Form.uicmbMusic.Items.Add("")
        For idx As Integer = 0 To MusicFiles.Count - 1
            As_Form.uicmbMusic.Items.Add(MusicFiles(idx))
        Next

        IconFiles = DataManager.GetFilesFromPath(IconsPath)
        As_Form.uicmbIcon.Items.Add("")
        For idx As Integer = 0 To IconFiles.Count - 1
            As_Form.uicmbIcon.Items.Add(IconFiles(idx))
        Next

        LanguageDataManager.ApplyLanguage(As_Form, As_Form.ToolTip1)

        ' Forms shown with ShowDialog are not disposed on closing, so they are disposed here, and
        ' the same is done in uibtnOptions_Click.
        As_Form.ShowDialog()
        As_Form.Dispose()
    End Sub
    Private Sub uibtnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnOptions.Click
        Dim O_Form As New OptionsForm
        LanguageDataManager.ApplyLanguage(O_Form, O_Form.ToolTip1)
        O_Form.ShowDialog()
        O_Form.Dispose()
    End Sub
    Private Sub uibtnClearAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnClearAlerts.Click
        uitxtMessages.Clear()
    End Sub
    ''' <summary>
    ''' A double-click on the tray icon goes through the menu items, so it does the same as choosing
    ''' Stop or Restore from the menu.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        If My.Settings.StopAlarmOnDoubleClick = True Then
            StopToolStripMenuItem.PerformClick()
        Else
            RestoreToolStripMenuItem.PerformClick()
        End If
    End Sub
    Private Sub RestoreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreToolStripMenuItem.Click
        ' When the form was hidden on minimize, it has to be shown again before the window state
        ' is reset.
        If My.Settings.HideForm = True Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Show()
            End If
        End If
        Me.WindowState = FormWindowState.Normal
        Me.Visible = True
        Me.Activate()
    End Sub
    Private Sub StopToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        Me.uibtnStop.PerformClick()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim result As DialogResult

        ' Without AskBeforeClosing the form closes at once. A No answer leaves it open.
        If My.Settings.AskBeforeClosing = True Then
            result = MessageBox.Show("Close DarkOwl?", _
                                      Me.ProductName, _
                                      MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Yes Then
                Me.Close()
            Else
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub
    Private Sub MainForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        'Handle hide when minimized
        If My.Settings.HideForm And My.Settings.EnableNotifyIcon Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Hide()
            End If
        End If
    End Sub

End Class

''' <summary>
''' The main window: start, clock, alarms, Stop, Clear Alerts, close and the tray icon.
''' </summary>
<Collection("Program")>
Public Class MainFormTests

    ''' <summary>
    ''' Every test in this class starts from a freshly reset program folder, done on the forms
    ''' thread. Tests in the shared "Program" collection use the same folder and Settings, and xUnit
    ''' does not run tests of one collection in parallel.
    ''' </summary>
    Public Sub New()
        OnFormsThread(AddressOf ResetProgramFolder)
    End Sub

    ''' <summary>
    ''' Builds an alarm that is due the given number of seconds from now and always plays song.mp3.
    ''' Its message is "Wake up " followed by the icon name, so the message text shows which alarm
    ''' fired.
    ''' </summary>
    Private Shared Function AlarmIn(ByVal seconds As Integer, ByVal icon As String, ByVal repeat As Alarm.RepeatMode,
                                    ByVal volume As Integer, ByVal fade As Integer) As Alarm
        Return New Alarm("song.mp3", Now.AddSeconds(seconds), "Wake up " & icon, icon, repeat, volume, fade)
    End Function

    <Fact>
    Public Sub StartsWithDefaultThemeLastAlarmsAndTickingClock()
        OnFormsThread(
            Sub()
                Dim manager As New AlarmDataManager
                ' The alarm list is saved to LastKnownAlarms.xml before start. Finding exactly one
                ' alarm in main.Alarms afterwards shows that startup loads this file.
                manager.SaveAlarmList(New ArrayList From {AlarmIn(3600, "bell.png", Alarm.RepeatMode.NoRepeat, 100, 0)},
                                      ProgramFolder & "alarms/LastKnownAlarms.xml")
                Dim main As MainForm = Nothing
                ' TraceOf records what happens while the program starts; the recorded text must
                ' begin with the program name and version.
                Dim started As String = TraceOf(Sub() main = StartProgram())

                Assert.Equal(New Size(271, 176), main.ClientSize)
                Assert.Equal(ColorTranslator.FromHtml("#000040"), main.BackColor)
                Assert.Equal(Color.RoyalBlue, main.uibtnStop.FlatAppearance.BorderColor)
                Assert.Equal("Midnight Glow", Settings.LastKnownThemeName)
                ' With the default theme, the idle picture is loaded from the icons subfolder of
                ' the program folder, joined with the platform's separator.
                Assert.Equal(ProgramFolder & "icons" & Path.DirectorySeparatorChar & "idle.png", main.uipicIcon.ImageLocation)
                Assert.Equal(1, main.Alarms.Count)
                Assert.True(IO.File.Exists("log.txt"))
                Assert.StartsWith("DarkOwl 1.0.0.0", started)

                Assert.Equal(Format(Now, "tt"), main.uilblClockAMPM.Text)
                Dim seconds As String = main.uilblClockSeconds.Text
                ' Waits up to 3 seconds for the seconds label to change, which shows the clock
                ' timer is ticking. The label must then hold the current two-digit seconds.
                Assert.True(WaitFor(Function() main.uilblClockSeconds.Text <> seconds, 3))
                Assert.Equal(Format(Now, "ss"), main.uilblClockSeconds.Text)

                ' The seconds label lies over the right end of the minutes label: no digit may reach under it.
                Dim clock As Label = main.uilblClockHoursMinutes
                ' With fixed text, the loop scans every column from the seconds label's left edge
                ' (converted to the clock label's coordinates) to the right edge. Every pixel in
                ' that strip must differ from the clock's text colour.
                clock.Text = "9:47"
                Using drawn As New Bitmap(clock.Width, clock.Height)
                    clock.DrawToBitmap(drawn, New Rectangle(Point.Empty, drawn.Size))
                    For x As Integer = main.uilblClockSeconds.Left - clock.Left To clock.Width - 1
                        For y As Integer = 0 To clock.Height - 1
                            Assert.NotEqual(clock.ForeColor.ToArgb(), drawn.GetPixel(x, y).ToArgb())
                        Next
                    Next
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub AlarmShowsMessageAndIconAndFadesMusicIn()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                main.uitxtMessages.Text = "Earlier"
                ' A Continuous alarm due in 1 second, with fade volume 50 over 2 seconds.
                main.Alarms.Add(AlarmIn(1, "bell.png", Alarm.RepeatMode.Continuous, 50, 2))
                ' The trace is recorded while waiting for the music name to appear, since it only
                ' fills in when the alarm fires.
                Dim played As String = TraceOf(Sub() Assert.True(WaitFor(Function() main.uitxtMusicName.Text <> "")))

                Assert.Equal("song.mp3", main.uitxtMusicName.Text)
                Assert.StartsWith("Wake up bell.png" & vbCrLf & "Earlier", main.uitxtMessages.Text)
                ' The picture width tells which image is shown. It is 30 here after the alarm's
                ' icon loads, and 20 in the tests where the icon is missing or the alarm has been
                ' stopped.
                Assert.Equal(30, main.uipicIcon.Image.Width)
                Assert.Equal(ProgramFolder & "music" & Path.DirectorySeparatorChar & "song.mp3", main.MusicPlayer.URL)
                ' Playback starts at volume 0 with looping on, because the repeat mode is
                ' Continuous; the fade then raises the volume.
                Assert.Contains("(MusicPlayer play [URL=" & main.MusicPlayer.URL & "] [volume=0] [loop=True])", played)

                ' For a target of 50 over 2 seconds, the first raised volume seen is 25 (50 / 2),
                ' and within another 2 seconds the volume reaches the full 50.
                Assert.True(WaitFor(Function() main.MusicPlayer.settings.volume > 0, 2))
                Assert.Equal(25, main.MusicPlayer.settings.volume)
                Assert.True(WaitFor(Function() main.MusicPlayer.settings.volume = 50, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub AlarmWithMissingIconSaysSoAndPlaysOnceAtFullFadeVolume()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                ' The icon file does not exist and the fade is 0 seconds.
                main.Alarms.Add(AlarmIn(1, "nothere.png", Alarm.RepeatMode.NoRepeat, 80, 0))
                Dim played As String = TraceOf(Sub() Assert.True(WaitFor(Function() main.uitxtMusicName.Text <> "")))

                ' The message box gets the alarm's message on the first line and a note naming the
                ' missing file and the icons folder on the second.
                Dim lines() As String = Split(main.uitxtMessages.Text, vbCrLf)
                Assert.Equal("Wake up nothere.png", lines(0))
                Assert.Equal("'nothere.png' doesn't exist at '" & ProgramFolder & "icons" & Path.DirectorySeparatorChar & "'", lines(1))
                Assert.Equal(20, main.uipicIcon.Image.Width)
                ' With a fade of 0, playback starts straight at the fade volume of 80. NoRepeat
                ' turns looping off.
                Assert.Contains("[volume=80] [loop=False])", played)
            End Sub)
    End Sub

    <Fact>
    Public Sub AlarmFiresWhenTheClockTicksPastItsSecond()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                main.Alarms.Add(AlarmIn(1, "bell.png", Alarm.RepeatMode.NoRepeat, 100, 0))
                ' The window is busy until after the alarm's second, so no tick falls in it.
                Threading.Thread.Sleep(2500)
                Assert.True(WaitFor(Function() main.uitxtMusicName.Text <> ""))
                Assert.StartsWith("Wake up bell.png", main.uitxtMessages.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsMusicAndBringsBackIdleIcon()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                main.Alarms.Add(AlarmIn(1, "bell.png", Alarm.RepeatMode.Continuous, 100, 0))
                Assert.True(WaitFor(Function() main.uitxtMusicName.Text <> ""))

                ' Clicking Stop must stop the player, clear the music name and put the 20-wide
                ' idle picture back.
                Dim stopped As String = TraceOf(Sub() main.uibtnStop.PerformClick())
                Assert.Contains("(MusicPlayer stop", stopped)
                Assert.Equal("", main.uitxtMusicName.Text)
                Assert.Equal(20, main.uipicIcon.Image.Width)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClearAlertsEmptiesMessages()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                main.uitxtMessages.Text = "Wake up"
                main.uibtnClearAlerts.PerformClick()
                Assert.Equal("", main.uitxtMessages.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingSavesAlarmsOnlyWhenSetAndTheyLoadAtNextStart()
        OnFormsThread(
            Sub()
                Dim file As String = ProgramFolder & "alarms/LastKnownAlarms.xml"
                ' With saving on close turned off, closing must leave no alarm file behind; the
                ' reset folder starts without one.
                Settings.SaveAlarmsWhenClosing = False
                Dim main As MainForm = StartProgram()
                main.Alarms.Add(AlarmIn(3600, "bell.png", Alarm.RepeatMode.NoRepeat, 100, 0))
                main.Close()
                Assert.False(IO.File.Exists(file))

                Settings.SaveAlarmsWhenClosing = True
                main = StartProgram()
                main.Alarms.Add(AlarmIn(3600, "bell.png", Alarm.RepeatMode.NoRepeat, 100, 0))
                ' The second alarm has an empty icon and fade values of 60 and 5, so a saved list
                ' also covers these values.
                main.Alarms.Add(AlarmIn(7200, "", Alarm.RepeatMode.Continuous, 60, 5))
                main.Close()
                Assert.True(IO.File.Exists(file))

                main = StartProgram()
                ' The next start loads both alarms in their saved order, so index 1 is the
                ' 7200-second alarm with fade volume 60.
                Assert.Equal(2, main.Alarms.Count)
                Assert.Equal(60, CType(main.Alarms(1), Alarm).FadeVolume)
            End Sub)
    End Sub

    <Fact>
    Public Sub TrayDoubleClickStopsOrRestoresAsSet()
        OnFormsThread(
            Sub()
                ' The settings are set before StartProgram so that the form picks them up as it
                ' loads.
                Settings.EnableNotifyIcon = True
                Settings.StopAlarmOnDoubleClick = True
                Dim main As MainForm = StartProgram()
                Assert.True(main.NotifyIcon1.Visible)
                ' The bold tray menu item marks the command that a double-click runs: Stop while
                ' StopAlarmOnDoubleClick is set.
                Assert.True(main.StopToolStripMenuItem.Font.Bold)
                Assert.False(main.RestoreToolStripMenuItem.Font.Bold)
                main.uitxtMusicName.Text = "song.mp3"
                DoubleClickTray(main)
                Assert.Equal("", main.uitxtMusicName.Text)

                Settings.StopAlarmOnDoubleClick = False
                ' Changing the setting alone is not enough. ToggleNotifyIconSettings must be
                ' called before the bold moves to Restore.
                main.ToggleNotifyIconSettings()
                Assert.True(main.RestoreToolStripMenuItem.Font.Bold)
                main.uitxtMusicName.Text = "song.mp3"
                main.Hide()
                ' When Restore is the double-click command, the hidden form becomes visible in
                ' Normal state and the music name is left alone.
                DoubleClickTray(main)
                Assert.True(WaitFor(Function() main.Visible, 2))
                Assert.Equal(FormWindowState.Normal, main.WindowState)
                Assert.Equal("song.mp3", main.uitxtMusicName.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' NotifyIcon raises its double-click only from the protected OnMouseDoubleClick. Reflection
    ''' calls it with a left-button event that has a click count of 2.
    ''' </summary>
    Private Shared Sub DoubleClickTray(ByVal main As MainForm)
        GetType(NotifyIcon).GetMethod("OnMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(main.NotifyIcon1, {New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
    End Sub

    <Fact>
    Public Sub TrayExitAsksWhenSetAndNoKeepsTheWindow()
        OnFormsThread(
            Sub()
                Settings.EnableNotifyIcon = True
                Settings.AskBeforeClosing = True
                Dim main As MainForm = StartProgram()
                Dim question As String = ""
                ' InDialog runs the Exit click, and the handler reads the confirmation box's text
                ' and answers No.
                InDialog(Sub() main.ExitToolStripMenuItem.PerformClick(),
                         Sub(dialog)
                             question = MessageText(dialog)
                             ClickButton(dialog, "No")
                         End Sub)
                Assert.Equal("Close DarkOwl?", question)
                ' Answering No keeps the window open and shown.
                Assert.False(main.IsDisposed)
                Assert.True(main.Visible)

                Settings.AskBeforeClosing = False
                ' Without the question, Exit closes at once. A window that is disposed and one
                ' that is merely hidden both pass this check.
                main.ExitToolStripMenuItem.PerformClick()
                Assert.True(main.IsDisposed OrElse Not main.Visible)
            End Sub)
    End Sub

End Class

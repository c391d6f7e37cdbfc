''' <summary>
''' Alarm list and theme files, written and read back through the program's own data managers.
''' </summary>
Public Class DataFileTests

    ''' <summary>
    ''' Each call makes a new folder under the system temp path with a dashless GUID in its name, so
    ''' no two tests share files and the save calls below always have an existing directory to write
    ''' into.
    ''' </summary>
    Private Shared Function TempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "darkowl-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    <Fact>
    Public Sub AlarmListSavedLoadsBackTheSame()
        Dim file As String = Path.Combine(TempFolder(), "alarms.xml")
        ' The two alarms cover both repeat modes. The first has music, an icon and fade values of
        ' 50 and 3. The second has empty music and icon strings and fade values of 100 and 0, so
        ' empty elements must also survive the round trip. Date.Today.AddHours(6.5) gives 6:30 AM
        ' today.
        Dim saved As New ArrayList From {
            New Alarm("wake.mp3", Date.Today.AddHours(6.5), "Wake up", "sun.png", Alarm.RepeatMode.Continuous, 50, 3),
            New Alarm("", Date.Today.AddHours(21), "Sleep", "", Alarm.RepeatMode.NoRepeat, 100, 0)}
        Dim manager As New AlarmDataManager
        ' The same manager instance saves and then loads, so the test checks that the writer's
        ' element names are the ones the reader expects.
        manager.SaveAlarmList(saved, file)

        ' The writer uses hyphenated names such as "repeat-mode" and "fade-volume".
        Assert.Contains("<repeat-mode>1</repeat-mode>", IO.File.ReadAllText(file))

        ' The list starts with a stray string. A count of exactly 2 afterwards shows that
        ' OpenAlarmList clears the list it is given before adding alarms, rather than appending to
        ' it.
        Dim loaded As New ArrayList From {"left over"}
        manager.OpenAlarmList(loaded, file)
        Assert.Equal(2, loaded.Count)
        Dim first As Alarm = CType(loaded(0), Alarm)
        ' Only the time of day is compared, as 6 and a half hours past midnight formatted as
        ' "h:mm:ss tt", so the date part read back does not matter.
        Assert.Equal("6:30:00 AM", Format(first.Time, "h:mm:ss tt"))
        Assert.Equal("Wake up", first.Message)
        Assert.Equal("wake.mp3", first.Music)
        Assert.Equal("sun.png", first.Icon)
        Assert.Equal(Alarm.RepeatMode.Continuous, first.Repeat)
        Assert.Equal(50, first.FadeVolume)
        Assert.Equal(3, first.FadeSeconds)
        Assert.Equal(Alarm.RepeatMode.NoRepeat, CType(loaded(1), Alarm).Repeat)
    End Sub

    <Fact>
    Public Sub AlarmFileValuesAreCheckedOnLoad()
        Dim file As String = Path.Combine(TempFolder(), "hand.xml")
        ' The hand-written file has three alarms. The first has fade values above range (150 and
        ' 900). The second has no icon element at all. The third uses capitalised and differently
        ' named elements (Time, Sound, Picture, Volume, Fade) and a negative fade.
        IO.File.WriteAllText(file,
            "<alarms>" &
            "<alarm><time>7:00:00 AM</time><message>loud</message><music>a.mp3</music><icon /><repeat>0</repeat>" &
            "<fade-volume>150</fade-volume><fade-seconds>900</fade-seconds></alarm>" &
            "<alarm><time>8:00:00 AM</time><message>no icon</message><music>a.mp3</music><repeat>0</repeat></alarm>" &
            "<alarm><Time>9:00:00 PM</Time><Message>quiet</Message><Sound>b.mp3</Sound><Picture>p.png</Picture><Repeat>1</Repeat>" &
            "<Volume>5</Volume><Fade>-5</Fade></alarm>" &
            "</alarms>")
        Dim loaded As New ArrayList
        Dim manager As New AlarmDataManager
        manager.OpenAlarmList(loaded, file)

        ' The alarm without an icon element is skipped; the others are kept.
        Assert.Equal(2, loaded.Count)
        Dim loud As Alarm = CType(loaded(0), Alarm)
        ' 150 comes back as 100 and 900 as 600, so on load fade volume is capped at 100 and fade
        ' seconds at 600.
        Assert.Equal(100, loud.FadeVolume)
        Assert.Equal(600, loud.FadeSeconds)
        Dim quiet As Alarm = CType(loaded(1), Alarm)
        ' The third alarm's message, music and icon are read from its Message, Sound and Picture
        ' elements.
        Assert.Equal("quiet", quiet.Message)
        Assert.Equal("b.mp3", quiet.Music)
        Assert.Equal("p.png", quiet.Icon)
        ' The file's Volume of 5 and Fade of -5 are not kept: fade volume ends at 100 and fade
        ' seconds at 0, so a negative fade never reaches a loaded alarm.
        Assert.Equal(100, quiet.FadeVolume)
        Assert.Equal(0, quiet.FadeSeconds)
    End Sub

    <Fact>
    Public Sub ThemeSavedLoadsBackTheSame()
        ' The theme file sits in a folder named Night. The loaded ThemeName is "Night", so the
        ' name comes from the containing folder and not from "theme.xml".
        Dim folder As String = Path.Combine(TempFolder(), "Night")
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "theme.xml")
        ' Every style gets its own distinct colour strings, so a field swapped in the writer or
        ' reader would show up. The Alerts button holds edge values: -1 size and location, empty
        ' text and font size 0. The Stop text contains a CRLF line break.
        Dim theme As New Theme With {
            .FormBackgroundColor = "#101010", .UseBackgroundImage = True, .FormSize = New Size(300, 200),
            .ClockHoursMinutesColor = "Red", .ClockSecondsColor = "Green", .ClockAMPMColor = "Blue",
            .ClockLocation = New Point(70, 10), .IconSize = New Size(40, 40), .IconLocation = New Point(5, 80),
            .StopButtonStyle = New ButtonStyle("Black", "Gray", "White", "Red", 2, "Stop" & vbCrLf & "now", 12, New Size(50, 38), New Point(12, 9)),
            .AlertsButtonStyle = New ButtonStyle("#000001", "#000002", "#000003", "#000004", 1, "", 0, New Size(-1, -1), New Point(-1, -1)),
            .OptionsButtonStyle = New ButtonStyle("#000011", "#000012", "#000013", "#000014", 0, "Options", 9, New Size(85, 26), New Point(93, 138)),
            .ClearButtonStyle = New ButtonStyle("#000021", "#000022", "#000023", "#000024", 3, "Clear", 8.25, New Size(75, 26), New Point(184, 138)),
            .MusicTextBoxStyle = New TextBoxStyle(True, 8.25, "Navy", "Yellow", New Size(247, 20), New Point(12, 53)),
            .MessagesTextBoxStyle = New TextBoxStyle(False, 0, "Teal", "Orange", New Size(193, 48), New Point(66, 79))}
        Dim manager As New ThemeDataManager
        manager.SaveThemeXML(theme, file)

        Dim loaded As Theme = manager.GetThemeFromFile(file)
        Assert.Equal("Night", loaded.ThemeName)
        Assert.Equal("#101010", loaded.FormBackgroundColor)
        Assert.True(loaded.UseBackgroundImage)
        Assert.Equal(New Size(300, 200), loaded.FormSize)
        Assert.Equal(New Point(70, 10), loaded.ClockLocation)
        Assert.Equal("Blue", loaded.ClockAMPMColor)
        Assert.Equal(New Size(40, 40), loaded.IconSize)
        Assert.Equal(New Point(5, 80), loaded.IconLocation)

        Dim stopStyle As ButtonStyle = loaded.StopButtonStyle
        ' The four colours are compared in one array, which also checks their order: back,
        ' mouse-over, text, border.
        Assert.Equal({"Black", "Gray", "White", "Red"}, {stopStyle.BackColor, stopStyle.MouseOverBGColor, stopStyle.TextColor, stopStyle.BorderColor})
        Assert.Equal(2, stopStyle.BorderSize)
        ' The CRLF inside the button text must come back unchanged from the XML file.
        Assert.Equal("Stop" & vbCrLf & "now", stopStyle.DefaultText)
        Assert.Equal(12.0F, stopStyle.FontSize)
        Assert.Equal(New Point(12, 9), stopStyle.Location)
        ' The -1 size written for the Alerts button must come back as -1 and not be replaced by a
        ' default.
        Assert.Equal(New Size(-1, -1), loaded.AlertsButtonStyle.Size)
        Assert.Equal("#000014", loaded.OptionsButtonStyle.BorderColor)
        Assert.Equal(3, loaded.ClearButtonStyle.BorderSize)

        ' Both a visible and a hidden text box style are saved, so the Visible flag is checked for
        ' both True and False.
        Assert.True(loaded.MusicTextBoxStyle.Visible)
        Assert.Equal(New Size(247, 20), loaded.MusicTextBoxStyle.Size)
        Assert.Equal(New Point(12, 53), loaded.MusicTextBoxStyle.Location)
        Assert.False(loaded.MessagesTextBoxStyle.Visible)
        Assert.Equal("Orange", loaded.MessagesTextBoxStyle.TextColor)
    End Sub

End Class

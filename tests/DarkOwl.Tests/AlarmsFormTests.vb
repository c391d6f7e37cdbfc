''' <summary>
''' The alarm list dialog as the main window opens it: editing the list and its File menu.
''' </summary>
<Collection("Program")>
Public Class AlarmsFormTests

    Public Sub New()
        ' xUnit builds a new instance of this class for each test, so every test starts from a
        ' freshly reset program folder, done on the forms thread like the tests themselves.
        OnFormsThread(AddressOf ResetProgramFolder)
    End Sub

    Private Shared Sub WithAlarmList(ByVal main As MainForm, ByVal body As Action(Of AlarmsForm))
        ' Clicking the main window's alarm list button opens the dialog, and the body runs against
        ' that dialog cast to AlarmsForm, so it sees the same Alarms collection the main window
        ' owns.
        InDialog(Sub() main.uibtnAlarmList.PerformClick(), Sub(dialog) body(CType(dialog, AlarmsForm)))
    End Sub

    ''' <summary>
    ''' Fills the entry fields as a user does; a repeat index of -1 leaves the repeat mode blank.
    ''' </summary>
    Private Shared Sub Enter(ByVal form As AlarmsForm, ByVal time As Date, ByVal message As String, ByVal music As String,
                             ByVal icon As String, ByVal repeat As Integer, ByVal volume As Integer, ByVal fade As Integer)
        ' The "%h" format gives the hour on a 12-hour clock, so 7:30 gives 7, 21:00 gives 9 and
        ' midnight gives 12; the AM/PM choice below carries the half of the day.
        form.uinudHours.Value = CDec(Format(time, "%h"))
        form.uinudMinutes.Value = time.Minute
        form.uinudSeconds.Value = time.Second
        ' Index 1 is chosen before noon and 0 otherwise; the rows later read back as "7:30:00 AM"
        ' for 7.5 hours and "9:00:00 PM" for 21 hours, which matches that order.
        form.uidudAMPM.SelectedIndex = If(time.Hour < 12, 1, 0)
        form.uitxtMessages.Text = message
        form.uicmbMusic.SelectedItem = music
        form.uicmbIcon.SelectedItem = icon
        form.uicmbRepeatMode.SelectedIndex = repeat
        form.uinudFadeVolume.Value = volume
        form.uinudFadeSeconds.Value = fade
    End Sub

    Private Shared Function Row(ByVal form As AlarmsForm, ByVal index As Integer) As String()
        ' Only the first four sub-items are compared: time, message, music and repeat mode, as the
        ' assertions below spell them out.
        Return form.uilstAlarms.Items(index).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).Take(4).ToArray()
    End Function

    ''' <summary>
    ''' One alarm list session covers add, edit, cancel, button delete and Delete key, checking
    ''' after each step that the list view and the main window's Alarms agree.
    ''' </summary>
    <Fact>
    Public Sub AddEditCancelAndDeleteKeepListAndMainWindowInStep()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithAlarmList(main,
                    Sub(form)
                        Assert.Equal({"", "song.mp3"}, form.uicmbMusic.Items.Cast(Of String)())
                        Assert.Equal({"", "bell.png", "idle.png"}, form.uicmbIcon.Items.Cast(Of String)())

                        form.uibtnAdd.PerformClick()
                        Enter(form, Date.Today.AddHours(7.5), "Wake up", "song.mp3", "bell.png", 1, 50, 5)
                        ' Picking bell.png must load it into the preview, which the test expects
                        ' at a width of 30.
                        Assert.Equal(30, form.uipicIcon.Image.Width)
                        form.uibtnSave.PerformClick()
                        form.uibtnAdd.PerformClick()
                        Enter(form, Date.Today.AddHours(21), "Sleep", "", "", 0, 100, 0)
                        form.uibtnSave.PerformClick()
                        ' Repeat index 1 shows as "Continuous" and index 0 as "NoRepeat".
                        Assert.Equal({"7:30:00 AM", "Wake up", "song.mp3", "Continuous"}, Row(form, 0))
                        Assert.Equal({"9:00:00 PM", "Sleep", "", "NoRepeat"}, Row(form, 1))
                        Assert.Equal(2, main.Alarms.Count)
                        Assert.Equal(50, CType(main.Alarms(0), Alarm).FadeVolume)

                        form.uilstAlarms.Items(1).Selected = True
                        form.uibtnEdit.PerformClick()
                        form.uitxtMessages.Text = "Sleep well"
                        form.uibtnSave.PerformClick()
                        Assert.Equal("Sleep well", Row(form, 1)(1))
                        Assert.Equal("Sleep well", CType(main.Alarms(1), Alarm).Message)

                        ' The second alarm is still selected from the edit above, so Edit reloads
                        ' it before the changes that Cancel must undo.
                        form.uibtnEdit.PerformClick()
                        form.uitxtMessages.Text = "Discarded"
                        form.uinudHours.Value = 3
                        form.uibtnCancel.PerformClick()
                        ' Cancel puts back the saved values, so the hours field returns to 9 from
                        ' the 21:00 alarm rather than keeping the 3 typed in.
                        Assert.Equal("Sleep well", form.uitxtMessages.Text)
                        Assert.Equal(9D, form.uinudHours.Value)
                        Assert.Equal("Sleep well", Row(form, 1)(1))

                        form.uibtnDelete.PerformClick()
                        Assert.Equal(1, form.uilstAlarms.Items.Count)
                        Assert.Equal("Wake up", CType(main.Alarms(0), Alarm).Message)
                        form.uilstAlarms.Items(0).Selected = True
                        ' OnKeyDown is protected, so reflection calls it to run the list's Delete
                        ' key handling without a real keystroke.
                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                            .Invoke(form.uilstAlarms, {New KeyEventArgs(Keys.Delete)})
                        Assert.Equal(0, form.uilstAlarms.Items.Count)
                        Assert.Equal(0, main.Alarms.Count)

                        form.uibtnAdd.PerformClick()
                        ' Two seconds ahead lets the alarm come due soon after the dialog closes,
                        ' which the main window then shows.
                        Enter(form, Now.AddSeconds(2), "Added here", "song.mp3", "bell.png", 0, 100, 0)
                        form.uibtnSave.PerformClick()
                        form.ExitToolStripMenuItem.PerformClick()
                    End Sub)
                ' The alarm counts as fired once the main window shows its music name; WaitFor
                ' must report that before the message is checked.
                Assert.True(WaitFor(Function() main.uitxtMusicName.Text = "song.mp3"))
                Assert.StartsWith("Added here", main.uitxtMessages.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithoutRepeatModeIsRefused()
        OnFormsThread(
            Sub()
                Dim main As MainForm = StartProgram()
                WithAlarmList(main,
                    Sub(form)
                        form.uibtnAdd.PerformClick()
                        Enter(form, Date.Today.AddHours(8), "No repeat chosen", "song.mp3", "", -1, 100, 0)
                        Dim message As String = ""
                        ' A save without a repeat mode raises a message box; InDialog answers it
                        ' and keeps its text for the assertion.
                        InDialog(Sub() form.uibtnSave.PerformClick(), Sub(box) message = MessageText(box))
                        Assert.Equal("Repeat mode cannot be blank.", message)
                        Assert.Equal(0, form.uilstAlarms.Items.Count)
                        Assert.Equal(0, main.Alarms.Count)
                        ' The refused save adds nothing and leaves Save enabled, so the user can
                        ' pick a mode and try again.
                        Assert.True(form.uibtnSave.Enabled)
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileMenuSavesListAsSavesAgainOpensAnotherListAndOpensProgramFolder()
        OnFormsThread(
            Sub()
                Dim folder As String = ProgramFolder & "alarms/"
                Dim handWritten As String = folder & "weekend.xml"
                ' The hand-written file sets repeat-mode 0, which the opened list must show as
                ' "NoRepeat", the same mapping as index 0 in the entry fields.
                File.WriteAllText(handWritten,
                    "<alarms><alarm><time>10:15:00 AM</time><message>Brunch</message><music>song.mp3</music>" &
                    "<icon>bell.png</icon><repeat-mode>0</repeat-mode></alarm></alarms>")
                Dim main As MainForm = StartProgram()
                ' Adding straight to the main window's Alarms before opening the dialog makes
                ' "Early" appear in the list and in the file Save As writes.
                main.Alarms.Add(New Alarm("song.mp3", Date.Today.AddHours(6), "Early", "", Alarm.RepeatMode.NoRepeat, 100, 0))
                WithAlarmList(main,
                    Sub(form)
                        InDialog(Sub() form.SaveListAsToolStripMenuItem.PerformClick(), Sub(dialog) ChooseFile(dialog, folder & "week.xml"))
                        Assert.Equal("week.xml", form.FileToolStripStatusLabel.Text)
                        Assert.Contains("<message>Early</message>", File.ReadAllText(folder & "week.xml"))

                        form.uibtnAdd.PerformClick()
                        Enter(form, Date.Today.AddHours(7), "Later", "song.mp3", "", 0, 100, 0)
                        form.uibtnSave.PerformClick()
                        ' Save reuses week.xml, chosen by Save As above, so no file dialog opens
                        ' and "Later" lands in that same file.
                        form.SaveListToolStripMenuItem.PerformClick()
                        Assert.Contains("<message>Later</message>", File.ReadAllText(folder & "week.xml"))

                        ' The buttons follow the list just opened, not the one shown before it.
                        Dim manager As New AlarmDataManager
                        manager.SaveAlarmList(New ArrayList, folder & "empty.xml")
                        InDialog(Sub() form.OpenListToolStripMenuItem.PerformClick(), Sub(dialog) ChooseFile(dialog, folder & "empty.xml"))
                        Assert.Equal(0, form.uilstAlarms.Items.Count)
                        Assert.False(form.uibtnEdit.Enabled)
                        InDialog(Sub() form.OpenListToolStripMenuItem.PerformClick(), Sub(dialog) ChooseFile(dialog, handWritten))
                        Assert.Equal("weekend.xml", form.FileToolStripStatusLabel.Text)
                        Assert.Equal(1, form.uilstAlarms.Items.Count)
                        Assert.True(form.uibtnEdit.Enabled And form.uibtnDelete.Enabled)
                        Assert.Equal({"10:15:00 AM", "Brunch", "song.mp3", "NoRepeat"}, Row(form, 0))
                        Assert.Equal("Brunch", CType(main.Alarms.Item(0), Alarm).Message)

                        ' Opening the program folder must hand Application.StartupPath to the
                        ' shell and leave the dialog open.
                        Dim opened As String = OpenedInShell(Sub() form.OpenDarkOwlDirectoryToolStripMenuItem.PerformClick())
                        Assert.Equal(Application.StartupPath, opened)
                        Assert.True(form.Visible)
                    End Sub)
            End Sub)
    End Sub

End Class

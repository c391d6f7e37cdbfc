''' <summary>
''' Lets the user view, add, edit and delete the alarms in the shared MainForm.Alarms collection,
''' and load or save that collection as XML through AlarmDataManager. Row i of the list view always
''' shows MainForm.Alarms(i), because RefreshAlarmList rebuilds every row in collection order, so
''' SelectedAlarm indexes both at once. The form has three modes set by SetFormForNew,
''' SetFormForEdit and SetFormForIdle, which enable or disable the entry controls, the list and the
''' five buttons. Add and Edit enter edit mode; Save or Cancel returns to idle, with AddingNew
''' deciding whether Save appends or overwrites. Selecting a row copies that alarm into the entry
''' controls.
''' </summary>
Public Class AlarmsForm

  'be careful not to trigger form events and cascade updates while updating form's values in code...

  Private sPath As String = Application.StartupPath
  ''' <summary>
  ''' Set by Add and cleared by Save and Cancel; while True, Save appends a new alarm instead of
  ''' replacing the one at SelectedAlarm.
  ''' </summary>
  Private AddingNew As Boolean = False
    ''' <summary>
    ''' Shared, so the last opened or saved path survives closing and reopening the form; an empty
    ''' value makes Save List go through Save As.
    ''' </summary>
    Private Shared FileName As String = ""
    ''' <summary>
    ''' Index of the selected row and of the matching alarm in MainForm.Alarms; -1 means nothing is
    ''' selected.
    ''' </summary>
    Private SelectedAlarm As Integer = -1

    Private Sub AlarmsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'setup options
        Me.uidudAMPM.SelectedIndex = 1
        ' Rebuilds the rows before the mode is chosen, because the mode depends on whether any
        ' rows exist.
        RefreshAlarmList()
        ' With no alarms only Add is enabled, since Delete and Edit need a row.
        If uilstAlarms.Items.Count = 0 Then
            SetFormForNew()
        Else
            ' Selecting the first row raises SelectedIndexChanged, which loads that alarm into the
            ' entry controls.
            uilstAlarms.Items(0).Selected = True
            uilstAlarms.Select()
            SetFormForIdle()
        End If
        ' Shows the file of an earlier instance of the form, because FileName is shared.
        If FileName <> "" Then FileToolStripStatusLabel.Text = IO.Path.GetFileName(FileName)

    End Sub

    Private Sub uibtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnEdit.Click
        SetFormForEdit()
    End Sub

    ''' <summary>
    ''' Rebuilding the list reselects SelectedAlarm, and that selection reloads the stored values
    ''' into the controls, throwing away unsaved edits.
    ''' </summary>
    Private Sub uibtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnCancel.Click
        SetFormForIdle()
        RefreshAlarmList()
        AddingNew = False
    End Sub

    ''' <summary>
    ''' SetFormForEdit writes "Editing" to the mode label, so the "Adding new" text has to come
    ''' after that call.
    ''' </summary>
    Private Sub uibtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnAdd.Click
        SetFormForEdit()
        AddingNew = True
        ModeToolStripStatusLabel.Text = "Adding new"
        ' Resets the controls to their defaults so the new alarm does not copy the one that was
        ' selected.
        ClearForm()
        Me.uinudHours.Focus()
    End Sub

    Private Sub uibtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnDelete.Click
        Try
            If uilstAlarms.SelectedItems.Count > 0 Then
                ' The same index is removed from the list view and from the collection, which
                ' keeps rows and alarms aligned.
                Dim index As Integer = uilstAlarms.SelectedIndices(0)
                uilstAlarms.Items(index).Remove()
                MainForm.Alarms.RemoveAt(index)
                ' SelectedAlarm still holds the deleted index; EnsureAlarmSelection clamps it, so
                ' deleting row 2 of 3 leaves row 1 selected.
                RefreshAlarmList()
                If uilstAlarms.SelectedItems.Count = 0 Then ClearForm()
                ' Must run before SetFormForIdle: with no rows, EnsureAlarmSelection would
                ' otherwise clamp a non-negative SelectedAlarm to -1 and index Items(-1).
                If uilstAlarms.Items.Count = 0 Then SelectedAlarm = -1
                SetFormForIdle()
            End If
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub uibtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uibtnSave.Click
        Try

            'check for required fields
            If uicmbRepeatMode.SelectedIndex = -1 Then
                MessageBox.Show("Repeat mode cannot be blank.", Application.ProductName)
                uicmbRepeatMode.Focus()
                Exit Sub
            End If

            'assign new values to alarm
            Dim alarmTime As DateTime
            ' Builds a time-only string such as "6:5:0 AM" from hours 6, minutes 5, seconds 0;
            ' DateTime.Parse gives it today's date.
            alarmTime = DateTime.Parse(Me.uinudHours.Value & ":" & Me.uinudMinutes.Value & ":" & Me.uinudSeconds.Value & " " & Me.uidudAMPM.Text)
            Dim alarmCurrent As Alarm
            ' The repeat combo index is cast straight to Alarm.RepeatMode, so the combo's item
            ' order must match the enum order.
            alarmCurrent = New Alarm(uicmbMusic.Text, _
                                     alarmTime, _
                                     Me.uitxtMessages.Text, _
                                     uicmbIcon.Text, _
                                     CType(uicmbRepeatMode.SelectedIndex, Alarm.RepeatMode), _
                                     CInt(Me.uinudFadeVolume.Value), _
                                     CInt(Me.uinudFadeSeconds.Value))

            ' display in listview as string array
            Dim listItemRowArray(4) As String
            listItemRowArray(0) = Format(alarmCurrent.Time, "h:mm:ss tt")
            listItemRowArray(1) = alarmCurrent.Message
            listItemRowArray(2) = alarmCurrent.Music
            listItemRowArray(3) = alarmCurrent.Repeat.ToString
            Dim listItem As ListViewItem
            listItem = New ListViewItem(listItemRowArray)

            'save as new or update current alarm
            If AddingNew Then 'add to alarm list
                ' The appended alarm gets the last index, but SelectedAlarm is unchanged, so the
                ' row selected before Add is reselected.
                MainForm.Alarms.Add(alarmCurrent)
                RefreshAlarmList()
                SetFormForIdle()
                AddingNew = False
            Else 'update selected alarm
                ' SelectedAlarm is still the row picked before Edit, because the list was disabled
                ' during editing.
                MainForm.Alarms(SelectedAlarm) = alarmCurrent
                RefreshAlarmList()
                SetFormForIdle()
            End If

        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the Delete key through the Delete button so both paths run the same removal code.
    ''' </summary>
    Private Sub uilstAlarms_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uilstAlarms.KeyDown
        If e.KeyCode = Keys.Delete Then uibtnDelete.PerformClick()
    End Sub

    Private Sub uilstAlarms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uilstAlarms.SelectedIndexChanged

        'step 1: set SelectedAlarm
        'step 2: display properties
        If uilstAlarms.SelectedIndices.Count > 0 Then

            'step 1:
            'keep track of the selected item
            Me.SelectedAlarm = uilstAlarms.SelectedIndices(0)

            'step 2:
            Dim currentAlarm As Alarm = CType(MainForm.Alarms(SelectedAlarm), Alarm)

            'disply selected alarm
            'display time
            uinudHours.Value = CDec(Format(currentAlarm.Time, "%h"))
            ' Hours use the 12-hour "%h" format, so 18:05:00 shows hours 6, minutes 5, seconds 0,
            ' and "PM" picks index 0 below.
            uinudMinutes.Value = CDec(Format(currentAlarm.Time, "%m"))
            uinudSeconds.Value = CDec(Format(currentAlarm.Time, "%s"))
            ' In the AM/PM control index 1 is AM and index 0 is PM, the same as in ClearForm.
            If Format(currentAlarm.Time, "tt").ToUpper = "AM" Then
                uidudAMPM.SelectedIndex = 1
            Else
                uidudAMPM.SelectedIndex = 0
            End If

            'display other properties
            Me.uitxtMessages.Text = currentAlarm.Message
            ' Assigning the icon text raises uicmbIcon_TextChanged, which reloads the preview
            ' picture.
            Me.uicmbMusic.Text = currentAlarm.Music
            Me.uicmbIcon.Text = currentAlarm.Icon
            ' Reverses the cast made in Save, turning the enum value back into a combo index.
            Me.uicmbRepeatMode.SelectedIndex = CInt(currentAlarm.Repeat)
            Me.uinudFadeVolume.Value = currentAlarm.FadeVolume
            Me.uinudFadeSeconds.Value = currentAlarm.FadeSeconds

        End If

    End Sub

#Region "Form Methods & Properties"

    ''' <summary>
    ''' Rebuilds every row from MainForm.Alarms, then restores a selection through
    ''' EnsureAlarmSelection.
    ''' </summary>
    Private Sub RefreshAlarmList()

        ' An empty collection also resets the entry controls so no deleted alarm stays on screen.
        If MainForm.Alarms.Count = 0 Then

            'no alarms
            Me.uilstAlarms.Items.Clear()
            ClearForm()

        Else

            'remember place in selection list, refresh and reselect
            Me.uilstAlarms.Items.Clear()
            If uilstAlarms.SelectedItems.Count > 0 Then Me.SelectedAlarm = uilstAlarms.SelectedIndices(0)
            With MainForm
                ' Each row has the columns time, message, music and repeat-mode name, in that
                ' order.
                For i As Integer = 0 To .Alarms.Count - 1
                    Dim listAlarm As Alarm = CType(.Alarms(i), Alarm)
                    Dim a_listItemRowArray(4) As String
                    a_listItemRowArray(0) = Format(listAlarm.Time, "h:mm:ss tt")
                    a_listItemRowArray(1) = listAlarm.Message
                    a_listItemRowArray(2) = listAlarm.Music
                    a_listItemRowArray(3) = listAlarm.Repeat.ToString
                    Dim a_listItem As ListViewItem
                    a_listItem = New ListViewItem(a_listItemRowArray)
                    uilstAlarms.Items.Add(a_listItem)
                Next
            End With
            EnsureAlarmSelection()

        End If

    End Sub

    ''' <summary>
    ''' Selects SelectedAlarm, clamped to the last row, or row 0 when nothing was selected and rows
    ''' exist.
    ''' </summary>
    Private Sub EnsureAlarmSelection()
        If SelectedAlarm > -1 Then
            ' With 2 rows and SelectedAlarm 4, the clamp gives 2 - 1 = 1.
            If SelectedAlarm > uilstAlarms.Items.Count - 1 Then SelectedAlarm = uilstAlarms.Items.Count - 1
            uilstAlarms.Items(SelectedAlarm).Selected = True
            uilstAlarms.Select()
        ElseIf uilstAlarms.Items.Count > 0 Then
            SelectedAlarm = 0
            uilstAlarms.Items(SelectedAlarm).Selected = True
            uilstAlarms.Select()
        End If
    End Sub
  
    ''' <summary>
    ''' Used when the list is empty: entry is off and only Add is enabled.
    ''' </summary>
    Private Sub SetFormForNew()
        ToggleEntry(False)
        ToggleButtons(True, False, False, False, False)
        ModeToolStripStatusLabel.Text = ""
    End Sub

    ''' <summary>
    ''' The list is disabled so the selection, and with it SelectedAlarm, cannot change during an
    ''' edit; only Save and Cancel are enabled.
    ''' </summary>
    Private Sub SetFormForEdit()
        ToggleEntry(True)
        uilstAlarms.Enabled = False
        ToggleButtons(False, False, False, True, True)
        ModeToolStripStatusLabel.Text = "Editing"
    End Sub

    ''' <summary>
    ''' With rows, Add, Delete and Edit are enabled; with none, only Add.
    ''' </summary>
    Private Sub SetFormForIdle()
        ToggleEntry(False)
        uilstAlarms.Enabled = True
        If uilstAlarms.Items.Count < 1 Then
            ToggleButtons(True, False, False, False, False)
        Else
            ToggleButtons(True, True, True, False, False)
        End If
        EnsureAlarmSelection()
        ModeToolStripStatusLabel.Text = ""
    End Sub

    Private Sub ToggleEntry(ByVal EntryEnabled As Boolean)
        Me.uinudHours.Enabled = EntryEnabled
        Me.uinudMinutes.Enabled = EntryEnabled
        Me.uinudSeconds.Enabled = EntryEnabled
        Me.uidudAMPM.Enabled = EntryEnabled
        Me.uitxtMessages.Enabled = EntryEnabled
        Me.uicmbIcon.Enabled = EntryEnabled
        Me.uicmbMusic.Enabled = EntryEnabled
        Me.uicmbRepeatMode.Enabled = EntryEnabled
        Me.uinudFadeVolume.Enabled = EntryEnabled
        Me.uinudFadeSeconds.Enabled = EntryEnabled
    End Sub

    ''' <summary>
    ''' Arguments follow the order Add, Delete, Edit, Save, Cancel.
    ''' </summary>
    Private Sub ToggleButtons(ByVal AddEnabled As Boolean, ByVal DeleteEnabled As Boolean, _
                              ByVal EditEnabled As Boolean, ByVal SaveEnabled As Boolean, _
                              ByVal CancelEnabled As Boolean)
        Me.uibtnAdd.Enabled = AddEnabled
        Me.uibtnDelete.Enabled = DeleteEnabled
        Me.uibtnEdit.Enabled = EditEnabled
        Me.uibtnSave.Enabled = SaveEnabled
        Me.uibtnCancel.Enabled = CancelEnabled
    End Sub

    ''' <summary>
    ''' Defaults are 6:00:00 AM, fade volume 100 and fade seconds 0; repeat mode stays blank, so
    ''' Save refuses until one is chosen.
    ''' </summary>
    Private Sub ClearForm()
        Me.uicmbMusic.SelectedIndex = -1
        Me.uinudHours.Value = 6
        Me.uinudMinutes.Value = 0
        Me.uinudSeconds.Value = 0
        Me.uidudAMPM.SelectedIndex = 1
        Me.uitxtMessages.Clear()
        Me.uicmbIcon.SelectedIndex = -1
        Me.uicmbRepeatMode.SelectedIndex = -1
        Me.uinudFadeVolume.Value = 100
        Me.uinudFadeSeconds.Value = 0
    End Sub

#End Region

#Region "File IO"

    Private Sub OpenListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenListToolStripMenuItem.Click
        Try
            With OpenFileDialog1
                ' Starts in the alarms folder under the startup path when it exists, otherwise in
                ' the startup path itself.
                Dim initialPath As String = Me.sPath & "\alarms"
                If IO.Directory.Exists(initialPath) Then
                    .InitialDirectory = initialPath
                Else
                    .InitialDirectory = Me.sPath
                End If
                .FileName = IO.Path.GetFileName(FileName)
                .Filter = "XML Documents (*.xml) |*.xml|All Files (*.*) |*.*"
            End With
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = OpenFileDialog1.FileName
                Dim asdm As New AlarmDataManager
                ' Loads the chosen file into the shared collection, which MainForm and this form
                ' both use.
                asdm.OpenAlarmList(MainForm.Alarms, FileName)
                RefreshAlarmList()
                ' Resets the index for an empty file before SetFormForIdle calls
                ' EnsureAlarmSelection.
                If uilstAlarms.Items.Count = 0 Then SelectedAlarm = -1
                SetFormForIdle()
                If uilstAlarms.Items.Count > 0 Then
                    uilstAlarms.Items(0).Selected = True
                    uilstAlarms.Select()
                End If
                FileToolStripStatusLabel.Text = IO.Path.GetFileName(FileName)
            End If

        Catch ex As Exception
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "file name: " & FileName)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SaveListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveListToolStripMenuItem.Click
        Try
            ' With no file yet, Save List runs Save As so the user picks a path.
            If FileName = "" Then
                SaveListAsToolStripMenuItem.PerformClick()
            Else
                Dim asdm As New AlarmDataManager
                asdm.SaveAlarmList(MainForm.Alarms, FileName)
                FileToolStripStatusLabel.Text = IO.Path.GetFileName(FileName)
            End If
        Catch ex As Exception
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "file name: " & FileName)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SaveListAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveListAsToolStripMenuItem.Click
        Try
            With SaveFileDialog1
                Dim initialPath As String = Me.sPath & "\alarms"
                ' Unlike Open, the initial folder is left as it is when the alarms folder does not
                ' exist.
                If IO.Directory.Exists(initialPath) Then .InitialDirectory = initialPath
                .FileName = IO.Path.GetFileName(FileName)
                .Filter = "XML Documents (*.xml) |*.xml|All Files (*.*) |*.*"
            End With

            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileName = SaveFileDialog1.FileName
                Dim asdm As New AlarmDataManager
                asdm.SaveAlarmList(MainForm.Alarms, FileName)
                FileToolStripStatusLabel.Text = IO.Path.GetFileName(FileName)
            End If
        Catch ex As Exception
            ' Logs the dialog's file name, because FileName may not have been updated when the
            ' error happened.
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "file name: " & SaveFileDialog1.FileName)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

#Region "Icon"

    Private Sub uicmbIcon_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uicmbIcon.TextChanged
        ' Plain concatenation, so IconsDirectory has to end with a path separator for a file name
        ' to resolve.
        Dim imgPath As String = MainForm.IconsDirectory & uicmbIcon.Text
        Try

            ' check for a local icon
            If IO.File.Exists(imgPath) Then

                ' valid local path; the image it replaces is then freed, which releases its file
                Dim previous As Image = uipicIcon.Image
                uipicIcon.Image = Image.FromFile(imgPath)
                If previous IsNot Nothing Then previous.Dispose()

            Else

                ' test for web path
                If uicmbIcon.Text.StartsWith("http://") Then

                    ' valid web path; can throw exception
                    uipicIcon.ImageLocation = uicmbIcon.Text.Trim

                Else
                    ' Neither a local file nor a web address clears the preview.
                    uipicIcon.Image = Nothing
                End If

            End If

        Catch ex As Exception
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "icon path=" & imgPath)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Opens the application's startup directory in the shell, and reports and logs it when the
    ''' directory is missing.
    ''' </summary>
    Private Sub OpenDarkOwlDirectoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDarkOwlDirectoryToolStripMenuItem.Click
        If IO.Directory.Exists(sPath) Then
            ' Starting a folder path opens it in the shell.
            DataManager.OpenInShell(sPath)
        Else
            MessageBox.Show("The directory, " & vbCrLf & sPath & vbCrLf & "does not exist.")
            Trace.WriteLine("(OpenDarkOwlDirectoryToolStripMenuItem_Click; The directory, " & vbCrLf & sPath & vbCrLf & "does not exist.)")
            Trace.Flush()
        End If
    End Sub

End Class

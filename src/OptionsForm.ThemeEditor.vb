' Lets the user edit, preview, import and select visual themes on the options form, and fills in
' its About section. RefreshThemePreviews copies WorkingTheme's colors and border sizes into the
' editor fields. Each field's change event then repaints its preview control, which it finds
' through GetButtonFromSender or GetTextBoxFromSender, so loading a theme and typing a color take
' the same path to the previews. RefreshWorkingTheme goes the other way: it rebuilds
' WorkingTheme's styles from the fields plus MainForm's current captions, font sizes, sizes and
' positions. Selecting a theme reads its XML file into WorkingTheme, applies it to MainForm,
' refreshes the previews and reapplies a stored language.
Imports System.IO

Partial Public Class OptionsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the editors and lists before the form shows. RefreshThemePreviews runs first so the
    ''' field change events paint the previews from WorkingTheme. Both list refreshes keep whatever
    ''' index was selected, clamped to the new item count.
    ''' </summary>
    Private Sub OptionsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RefreshThemePreviews()
        RefreshThemesList()
        RefreshLanguageList()
        ToggleNotifyIconChecks()
        'Find and load DarkOwl logo
        Dim imgPath As String = Application.StartupPath & Path.DirectorySeparatorChar & "DarkOwl.png"
        If File.Exists(imgPath) Then
            ' Image.FromFile keeps the file open for as long as the image lives.
            uipicAboutDarkOwl.Image = Image.FromFile(imgPath)
        Else
            Trace.WriteLine("(OptionsForm_Load; " & Me.ProductName & " image not found" & vbCrLf & _
                            vbTab & "path=" & imgPath & ")")
            Trace.Flush()
        End If
        uilblAboutVersion.Text = Me.ProductName & " " & Me.ProductVersion
        uilblAboutCopyright.Text = My.Application.Info.Copyright & " " & My.Application.Info.CompanyName
        'Site link
        _siteLink = DataManager.GetLinkPatch()(0)
        uilblAboutPelrelixLink.Text = DataManager.GetLinkPatch()(1)
    End Sub

    ''' <summary>
    ''' Pushes WorkingTheme into the editor controls. Each assignment raises that control's
    ''' TextChanged or ValueChanged handler when the value differs, and those handlers recolor the
    ''' previews. The background panel is the only preview this method sets directly. An exception
    ''' stops the remaining assignments, so later fields keep the previous theme's values.
    ''' </summary>
    Public Sub RefreshThemePreviews()

        Try

            uitxtClockHoursMinutesTextColor.Text = WorkingTheme.ClockHoursMinutesColor
            uitxtClockSecondsTextColor.Text = WorkingTheme.ClockSecondsColor
            uitxtClockAMPMTextColor.Text = WorkingTheme.ClockAMPMColor

            ' Each call pairs five editor controls with one style; the argument order must match
            ' LoadButtonStyle's parameters (back, mouse-over, text, border color, border size) or
            ' values land in the wrong fields.
            LoadButtonStyle(uitxtStopBGColor, _
                            uitxtStopMouseOverBGColor, _
                            uitxtStopTextColor, _
                            uitxtStopBorderColor, _
                            uinudStopBorderSize, _
                            WorkingTheme.StopButtonStyle)

            LoadButtonStyle(uitxtAlarmListBGColor, _
                            uitxtAlarmListMouseOverBGColor, _
                            uitxtAlarmListTextColor, _
                            uitxtAlarmListBorderColor, _
                            uinudAlarmListBorderSize, _
                            WorkingTheme.AlertsButtonStyle)

            LoadButtonStyle(uitxtOptionsBGColor, _
                            uitxtOptionsMouseOverBGColor, _
                            uitxtOptionsTextColor, _
                            uitxtOptionsBorderColor, _
                            uinudOptionsBorderSize, _
                            WorkingTheme.OptionsButtonStyle)

            LoadButtonStyle(uitxtClearBGColor, _
                            uitxtClearMouseOverBGColor, _
                            uitxtClearTextColor, _
                            uitxtClearBorderColor, _
                            uinudClearBorderSize, _
                            WorkingTheme.ClearButtonStyle)

            LoadTextBoxStyle(uitxtMusicNameBGColor, _
                             uitxtMusicNameTextColor, _
                             WorkingTheme.MusicTextBoxStyle)

            LoadTextBoxStyle(uitxtMessagesBGColor, _
                             uitxtMessagesTextColor, _
                             WorkingTheme.MessagesTextBoxStyle)

            uitxtFormBGColor.Text = WorkingTheme.FormBackgroundColor

            If WorkingTheme.UseBackgroundImage Then
                ' Setting Checked to True raises uichkUseBGImage_CheckedChanged if it was False,
                ' and that handler may already load a bg.* image; the block below then treats that
                ' image as the previous one and disposes it.
                uichkUseBGImage.Checked = True
                ' ThemesPath is joined to names by plain concatenation throughout this form, so it
                ' has to end with a directory separator for the result to name a subfolder.
                Dim bgPath As String = ThemesPath & WorkingTheme.ThemeName
                ' Unlike the checkbox handler's list, this one also accepts background.* names and
                ' puts .png first; GetAcceptablePath chooses among them.
                Dim bgFiles = New String() {"bg.png", "bg.jpg", "bg.gif", "background.png", "background.jpg", "background.gif"}
                Dim bgFile As String = DataManager.GetAcceptablePath(bgPath, bgFiles)
                ' An empty result means no candidate was found. The preview is cleared so the
                ' previous theme's image does not remain; that image is then freed, releasing its
                ' file.
                Dim previous As Image = uipnlFormPreview.BackgroundImage
                If bgFile = "" Then
                    uipnlFormPreview.BackgroundImage = Nothing
                Else
                    uipnlFormPreview.BackgroundImage = Image.FromFile(bgFile)
                End If
                If previous IsNot Nothing Then previous.Dispose()
            Else
                ' If the box was checked, this raises the checkbox handler, which disposes the
                ' current image before the next line clears the reference again.
                uichkUseBGImage.Checked = False
                uipnlFormPreview.BackgroundImage = Nothing
            End If

        Catch ex As Exception
            ' Errors from any earlier step end here, for example an unreadable image or a border
            ' size outside a NumericUpDown's range.
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Copies one ButtonStyle's four color strings and its border size into the matching editor
    ''' controls.
    ''' </summary>
    Private Sub LoadButtonStyle(ByVal txtBackColor As TextBox,
                                ByVal txtMouseOverBackColor As TextBox,
                                ByVal txtTextColor As TextBox,
                                ByVal txtBorderColor As TextBox,
                                ByVal nudBorderSize As NumericUpDown,
                                ByVal style As ButtonStyle)

        txtBackColor.Text = style.BackColor
        txtMouseOverBackColor.Text = style.MouseOverBGColor
        txtTextColor.Text = style.TextColor
        txtBorderColor.Text = style.BorderColor
        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside
        ' Minimum..Maximum; RefreshThemePreviews catches it.
        nudBorderSize.Value = style.BorderSize

    End Sub

    ''' <summary>
    ''' Same as LoadButtonStyle, for the two colors a TextBoxStyle carries; its visibility, font
    ''' size, size and location are not edited on this form.
    ''' </summary>
    Private Sub LoadTextBoxStyle(ByVal txtBackColor As TextBox,
                                 ByVal txtTextColor As TextBox,
                                 ByVal style As TextBoxStyle)

        txtBackColor.Text = style.BackColor
        txtTextColor.Text = style.TextColor

    End Sub

    ''' <summary>
    ''' Reverse of RefreshThemePreviews: builds new style objects from the editor fields and
    ''' replaces WorkingTheme's existing ones wholesale. Captions, font sizes, sizes and positions
    ''' come from MainForm's live controls, so the theme keeps whatever MainForm shows at call time.
    ''' ThemeName is left unchanged.
    ''' </summary>
    Private Sub RefreshWorkingTheme()

        ' ButtonStyle takes the four colors and border size first, then the caption, font size,
        ' size and location.
        Dim stopBtnStyle As New ButtonStyle(uitxtStopBGColor.Text, _
                                            uitxtStopMouseOverBGColor.Text, _
                                            uitxtStopTextColor.Text, _
                                            uitxtStopBorderColor.Text, _
                                            uinudStopBorderSize.Value, _
                                            MainForm.uibtnStop.Text, _
                                            MainForm.uibtnStop.Font.SizeInPoints, _
                                            MainForm.uibtnStop.Size, _
                                            MainForm.uibtnStop.Location)
        Dim alertsBtnStyle As New ButtonStyle(uitxtAlarmListBGColor.Text, _
                                              uitxtAlarmListMouseOverBGColor.Text, _
                                              uitxtAlarmListTextColor.Text, _
                                              uitxtAlarmListBorderColor.Text, _
                                              uinudAlarmListBorderSize.Value, _
                                              MainForm.uibtnAlarmList.Text, _
                                              MainForm.uibtnAlarmList.Font.SizeInPoints, _
                                              MainForm.uibtnAlarmList.Size, _
                                              MainForm.uibtnAlarmList.Location)
        Dim optionsBtnStyle As New ButtonStyle(uitxtOptionsBGColor.Text, _
                                               uitxtOptionsMouseOverBGColor.Text, _
                                               uitxtOptionsTextColor.Text, _
                                               uitxtOptionsBorderColor.Text, _
                                               uinudOptionsBorderSize.Value, _
                                               MainForm.uibtnOptions.Text, _
                                               MainForm.uibtnOptions.Font.SizeInPoints, _
                                               MainForm.uibtnOptions.Size, _
                                               MainForm.uibtnOptions.Location)
        Dim clearBtnStyle As New ButtonStyle(uitxtClearBGColor.Text, _
                                             uitxtClearMouseOverBGColor.Text, _
                                             uitxtClearTextColor.Text, _
                                             uitxtClearBorderColor.Text, _
                                             uinudClearBorderSize.Value, _
                                             MainForm.uibtnClearAlerts.Text, _
                                             MainForm.uibtnClearAlerts.Font.SizeInPoints, _
                                             MainForm.uibtnClearAlerts.Size, _
                                             MainForm.uibtnClearAlerts.Location)
        ' TextBoxStyle takes visibility and font size before the two colors, in a different order
        ' from ButtonStyle.
        Dim musicTextBoxStyle As New TextBoxStyle(MainForm.uitxtMusicName.Visible, _
                                                  MainForm.uitxtMusicName.Font.SizeInPoints, _
                                                  uitxtMusicNameBGColor.Text, _
                                                  uitxtMusicNameTextColor.Text, _
                                                  MainForm.uitxtMusicName.Size, _
                                                  MainForm.uitxtMusicName.Location)
        Dim messagesTextBoxStyle As New TextBoxStyle(MainForm.uitxtMessages.Visible, _
                                                     MainForm.uitxtMessages.Font.SizeInPoints, _
                                                     uitxtMessagesBGColor.Text, _
                                                     uitxtMessagesTextColor.Text, _
                                                     MainForm.uitxtMessages.Size, _
                                                     MainForm.uitxtMessages.Location)
        WorkingTheme.StopButtonStyle = stopBtnStyle
        WorkingTheme.AlertsButtonStyle = alertsBtnStyle
        WorkingTheme.OptionsButtonStyle = optionsBtnStyle
        WorkingTheme.ClearButtonStyle = clearBtnStyle
        WorkingTheme.MusicTextBoxStyle = musicTextBoxStyle
        WorkingTheme.MessagesTextBoxStyle = messagesTextBoxStyle
        ' Only the flag is stored; on this form the image file is found again in the theme folder
        ' by RefreshThemePreviews or the checkbox handler.
        WorkingTheme.UseBackgroundImage = uichkUseBGImage.Checked
        WorkingTheme.FormBackgroundColor = uitxtFormBGColor.Text
        WorkingTheme.ClockHoursMinutesColor = uitxtClockHoursMinutesTextColor.Text
        WorkingTheme.ClockSecondsColor = uitxtClockSecondsTextColor.Text
        WorkingTheme.ClockAMPMColor = uitxtClockAMPMTextColor.Text

    End Sub

    ' PREVIEW BUTTON EVENTS
#Region "Theme Preview Button Events"

    ''' <summary>
    ''' Copies a folder the user chooses into ThemesPath under the same folder name, which is the
    ''' name the theme list and uibtnSelectTheme_Click use later. If that name already exists, the
    ''' user picks Yes (CopyDirectory gets True), No (it gets False) or Cancel (no copy).
    ''' </summary>
    Private Sub uibtnImport_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles uibtnImportTheme.Click

        Try
            With FolderBrowserDialog1
                .RootFolder = Environment.SpecialFolder.Desktop
                If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' GetFileName gives the last folder name of the selection, e.g. a path ending
                    ' in \MyTheme gives ThemesPath & "MyTheme". A drive root such as C:\ gives an
                    ' empty name, so themePath is ThemesPath itself and the existing-folder branch
                    ' runs.
                    Dim themePath As String = ThemesPath & IO.Path.GetFileName(.SelectedPath)
                    If Directory.Exists(themePath) Then
                        Dim question As String = IO.Path.GetFileName(.SelectedPath) & _
                                                 " already exists in your \themes folder. Overwrite existing files?"
                        Dim result = MessageBox.Show(question, _
                                                     "Overwrite Files", _
                                                     MessageBoxButtons.YesNoCancel, _
                                                     MessageBoxIcon.Question)
                        ' The third argument carries the user's answer to the overwrite question;
                        ' Cancel falls through to the empty Else.
                        If result = Windows.Forms.DialogResult.Yes Then
                            DataManager.CopyDirectory(.SelectedPath, themePath, True)
                        ElseIf result = Windows.Forms.DialogResult.No Then
                            DataManager.CopyDirectory(.SelectedPath, themePath, False)
                        Else
                            'Do nothing
                        End If
                    Else
                        ' Only a newly created folder adds a name, so the list is refreshed only
                        ' in this branch.
                        DataManager.CopyDirectory(.SelectedPath, themePath, False)
                        RefreshThemesList()
                    End If
                End If
            End With

        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, _
                            Application.ProductName, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the combo from the subfolder names of ThemesPath and restores the old selection by
    ''' position, not by name. A theme added or removed ahead of the old one therefore shifts which
    ''' theme ends up selected.
    ''' </summary>
    Private Sub RefreshThemesList()

        ' Read before Clear, because Clear resets the selection.
        Dim index = uicmbThemeList.SelectedIndex
        uicmbThemeList.Items.Clear()
        Dim themeNames As String() = Directory.GetDirectories(ThemesPath)
        For Each p As String In themeNames
            uicmbThemeList.Items.Add(Path.GetFileName(p))
        Next
        ' Clamps to the last item: an index of 4 with three folders becomes 2, and with no folders
        ' it becomes -1, which leaves nothing selected.
        If index > (uicmbThemeList.Items.Count - 1) Then index = (uicmbThemeList.Items.Count - 1)
        uicmbThemeList.SelectedIndex = index

    End Sub

    ''' <summary>
    ''' Lists "&lt;default&gt;" first, then each .xml file in LanguagePath by its base name, so a
    ''' file fr.xml appears as fr. The previous index is read before Clear and clamped as in
    ''' RefreshThemesList. Because "&lt;default&gt;" is always item 0, the clamp never goes below 0;
    ''' a previous -1 stays -1.
    ''' </summary>
    Private Sub RefreshLanguageList()

        Dim index As Integer = uilstLanguages.SelectedIndex
        Dim langFiles As String()
        uilstLanguages.Items.Clear()
        uilstLanguages.Items.Add("<default>")
        langFiles = Directory.GetFiles(LanguagePath, "*.xml")
        For Each p As String In langFiles
            uilstLanguages.Items.Add(Path.GetFileNameWithoutExtension(p))
        Next
        If index > (uilstLanguages.Items.Count - 1) Then index = (uilstLanguages.Items.Count - 1)
        uilstLanguages.SelectedIndex = index

    End Sub

    ''' <summary>
    ''' Loads the theme named by the combo text from its folder. The candidate files are
    ''' "&lt;name&gt;.xml", theme.xml and styles.xml, passed to GetAcceptablePath, whose empty
    ''' result means none matched.
    ''' </summary>
    Private Sub uibtnSelectTheme_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles uibtnSelectTheme.Click

        If uicmbThemeList.SelectedIndex > -1 Then
            Try
                ' The name is set before any check, so it keeps the selected name even when the
                ' folder or file is missing and nothing else in the theme changes.
                WorkingTheme.ThemeName = uicmbThemeList.Text
                Dim filePaths = New String() {WorkingTheme.ThemeName & ".xml", "theme.xml", "styles.xml"}
                Dim manager As New ThemeDataManager
                Dim themePath As String = ThemesPath & WorkingTheme.ThemeName
                ' The lookup runs before the folder check; its result is used only when the folder
                ' exists.
                Dim filePath As String = DataManager.GetAcceptablePath(themePath, filePaths)
                If Directory.Exists(themePath) Then
                    If filePath = "" Then
                        ' The error text lists every candidate name, one per line, so the user can
                        ' see which file names would have been accepted.
                        Dim acceptableNames As String = vbCrLf & "Searched-for files:"
                        For i As Integer = 0 To filePaths.Count - 1
                            acceptableNames &= vbCrLf & filePaths(i)
                        Next
                        MessageBox.Show("No theme files found in this directory:" & vbCrLf & _
                                         themePath & vbCrLf & acceptableNames, _
                                         Application.ProductName, _
                                         MessageBoxButtons.OK, _
                                         MessageBoxIcon.Error)
                    Else
                        ' WorkingTheme is replaced by a new object read from the file. MainForm
                        ' then applies it, and RefreshThemePreviews copies it into the editors,
                        ' whose change events repaint the previews. Refreshing before the
                        ' replacement would show the old theme.
                        WorkingTheme = manager.GetThemeFromFile(filePath)
                        MainForm.LoadTheme(WorkingTheme)
                        RefreshThemePreviews()
                        Trace.WriteLine("(Theme Loaded; uibtnSelectTheme_Click [ThemeName=" & WorkingTheme.ThemeName & "])")
                        Trace.Flush()
                        ' A stored language other than "<default>" is applied after the theme to
                        ' both this form and MainForm, so its texts are the last ones set on them.
                        If Not My.Settings.LastKnownLanguage = "<default>" Then
                            LanguageDataManager.ApplyLanguage(Me, ToolTip1)
                            LanguageDataManager.ApplyLanguage(MainForm, MainForm.ToolTip1)
                            Trace.WriteLine("(Language reapplied; uibtnSelectTheme_Click [Language=" & My.Settings.LastKnownLanguage & "])")
                            Trace.Flush()
                        End If
                    End If
                Else
                    MessageBox.Show("The directory, '" & WorkingTheme.ThemeName & "' was not found at" & _
                                    vbCrLf & _
                                    ThemesPath, _
                                    Application.ProductName, _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                ' Unlike the other handlers, this trace line holds only the message, not the full
                ' exception text.
                Trace.WriteLine("(uibtnSelectTheme_Click; error:" & ex.Message & "")
                Trace.Flush()
                MessageBox.Show("Error: " & ex.Message, _
                                Application.ProductName, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            End Try
        Else
            ' With nothing selected the name is cleared, so uichkUseBGImage_CheckedChanged skips
            ' its image lookup.
            WorkingTheme.ThemeName = ""
        End If

    End Sub

    Private Sub uibtnRefresh_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles uibtnRefreshThemes.Click

        RefreshThemesList()

    End Sub

    ''' <summary>
    ''' FromHtml accepts forms such as "#RRGGBB" or a named color like "Red". Partial or invalid
    ''' text while typing throws and is swallowed, so the panel keeps its last valid color.
    ''' </summary>
    Private Sub uitxtFormBGColor_TextChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles uitxtFormBGColor.TextChanged

        Try
            uipnlFormPreview.BackColor = ColorTranslator.FromHtml(uitxtFormBGColor.Text)
        Catch
            'Do nothing
        End Try

    End Sub

    ''' <summary>
    ''' When checked, loads a bg.gif, bg.jpg or bg.png from the current theme's folder. The loop
    ''' does not stop at a match, so when several exist the last one in the list wins: with bg.gif
    ''' and bg.png present, the gif is loaded, then replaced and disposed by the png. If none
    ''' exists, the current image stays.
    ''' </summary>
    Private Sub uichkUseBGImage_CheckedChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles uichkUseBGImage.CheckedChanged

        Try
            If uichkUseBGImage.Checked Then
                If Not WorkingTheme.ThemeName = "" Then
                    Dim imgFiles = New String() {"bg.gif", "bg.jpg", "bg.png"}
                    For i = 0 To imgFiles.Count - 1
                        ' This path adds the separator itself between the theme name and the file name.
                        Dim bgPath As String = ThemesPath & _
                                               WorkingTheme.ThemeName & _
                                               Path.DirectorySeparatorChar & _
                                               imgFiles(i)
                        If File.Exists(bgPath) Then
                            ' The image it replaces is then freed, which releases its file.
                            Dim previous As Image = uipnlFormPreview.BackgroundImage
                            uipnlFormPreview.BackgroundImage = Image.FromFile(bgPath)
                            If previous IsNot Nothing Then previous.Dispose()
                        End If
                    Next
                End If
            Else
                ' The reference is cleared before disposing so the panel never holds a disposed
                ' image.
                Dim previous As Image = uipnlFormPreview.BackgroundImage
                uipnlFormPreview.BackgroundImage = Nothing
                If previous IsNot Nothing Then previous.Dispose()
            End If
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error loading image preview: " & vbCrLf & _
                            ex.Message, _
                            Application.ProductName, _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

    ' COLOR FLASH EVENTS
#Region "Color Flash Events"

    ''' <summary>
    ''' Applies one parsed color to the property of btn that Button_Property names. Unparsable text
    ''' and a Nothing btn (a sender that GetButtonFromSender does not recognise) both throw and are
    ''' swallowed, so the preview keeps its previous look.
    ''' </summary>
    Private Sub RefreshButtonColors(ByVal btn As Button, _
                                    ByVal New_Color As String, _
                                    ByVal Button_Property As ButtonColorProperty)

        Try
            Select Case Button_Property
                Case ButtonColorProperty.BackColor
                    btn.BackColor = ColorTranslator.FromHtml(New_Color)
                Case ButtonColorProperty.MouseOverBGColor
                    btn.FlatAppearance.MouseOverBackColor = ColorTranslator.FromHtml(New_Color)
                Case ButtonColorProperty.TextColor
                    btn.ForeColor = ColorTranslator.FromHtml(New_Color)
                Case ButtonColorProperty.BorderColor
                    btn.FlatAppearance.BorderColor = ColorTranslator.FromHtml(New_Color)
            End Select
        Catch
            'Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same routing as RefreshButtonColors for the two text-box color properties, with the same
    ''' parse-or-ignore handling.
    ''' </summary>
    Private Sub RefreshTextBoxColors(ByVal txt As TextBox, _
                                     ByVal New_Color As String, _
                                     ByVal TextBox_Property As TextBoxColorProperty)

        Try
            Select Case TextBox_Property
                Case TextBoxColorProperty.BackColor
                    txt.BackColor = ColorTranslator.FromHtml(New_Color)
                Case TextBoxColorProperty.TextColor
                    txt.ForeColor = ColorTranslator.FromHtml(New_Color)
            End Select
        Catch
            'Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' FlatAppearance.BorderSize throws for negative values, and a Nothing btn throws as well; both
    ''' are swallowed, leaving the border as it was.
    ''' </summary>
    Private Sub RefreshButtonBorderSize(ByVal btn As Button, _
                                        ByVal New_Size As Integer)

        Try
            btn.FlatAppearance.BorderSize = New_Size
        Catch
            'Do Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Maps any of a group's four color text boxes or its border-size NumericUpDown to that group's
    ''' preview button by comparing control names, so names must stay unique across groups. The
    ''' sender is cast to Control so both kinds work; an unknown name returns Nothing.
    ''' </summary>
    Private Function GetButtonFromSender(ByVal sender As Object) As Button

        Dim btn As Button
        Select Case CType(sender, Control).Name
            Case uitxtStopBGColor.Name, _
                 uitxtStopBorderColor.Name, _
                 uitxtStopMouseOverBGColor.Name, _
                 uitxtStopTextColor.Name, _
                 uinudStopBorderSize.Name
                btn = uibtnStopPreview
            Case uitxtAlarmListBGColor.Name, _
                 uitxtAlarmListBorderColor.Name, _
                 uitxtAlarmListMouseOverBGColor.Name, _
                 uitxtAlarmListTextColor.Name, _
                 uinudAlarmListBorderSize.Name
                btn = uibtnAlarmListPreview
            Case uitxtOptionsBGColor.Name, _
                 uitxtOptionsBorderColor.Name, _
                 uitxtOptionsMouseOverBGColor.Name, _
                 uitxtOptionsTextColor.Name, _
                 uinudOptionsBorderSize.Name
                btn = uibtnOptionsPreview
            Case uitxtClearBGColor.Name, _
                 uitxtClearBorderColor.Name, _
                 uitxtClearMouseOverBGColor.Name, _
                 uitxtClearTextColor.Name, _
                 uinudClearBorderSize.Name
                btn = uibtnClearAlertsPreview
            Case Else
                Return Nothing
        End Select
        Return btn

    End Function

    ''' <summary>
    ''' Casts sender to TextBox rather than Control, which holds because only the two text-box
    ''' handlers below call it; any other sender would throw InvalidCastException with no Try around
    ''' it.
    ''' </summary>
    Private Function GetTextBoxFromSender(ByVal sender As Object) As TextBox

        Dim txt As TextBox
        Select Case CType(sender, TextBox).Name
            Case uitxtMusicNameTextColor.Name, _
                 uitxtMusicNameBGColor.Name
                txt = uitxtMusicNamePreview
            Case uitxtMessagesBGColor.Name, _
                 uitxtMessagesTextColor.Name
                txt = uitxtMessagesPreview
            Case Else
                Return Nothing
        End Select
        Return txt

    End Function

    ''' <summary>
    ''' Each handler in this region serves one property across all groups: the sender picks the
    ''' preview control and the enum value picks the property.
    ''' </summary>
    Private Sub ButtonBGColor_TextChanged(ByVal sender As Object, _
                                          ByVal e As System.EventArgs) Handles _
                                          uitxtStopBGColor.TextChanged, _
                                          uitxtAlarmListBGColor.TextChanged, _
                                          uitxtOptionsBGColor.TextChanged, _
                                          uitxtClearBGColor.TextChanged

        RefreshButtonColors(GetButtonFromSender(sender), CType(sender, TextBox).Text, ButtonColorProperty.BackColor)

    End Sub

    Private Sub ButtonMouseOverBGColor_TextChanged(ByVal sender As Object, _
                                                   ByVal e As System.EventArgs) Handles _
                                                   uitxtStopMouseOverBGColor.TextChanged, _
                                                   uitxtAlarmListMouseOverBGColor.TextChanged, _
                                                   uitxtOptionsMouseOverBGColor.TextChanged, _
                                                   uitxtClearMouseOverBGColor.TextChanged

        RefreshButtonColors(GetButtonFromSender(sender), CType(sender, TextBox).Text, ButtonColorProperty.MouseOverBGColor)

    End Sub

    Private Sub ButtonTextColor_TextChanged(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) Handles _
                                            uitxtStopTextColor.TextChanged, _
                                            uitxtAlarmListTextColor.TextChanged, _
                                            uitxtOptionsTextColor.TextChanged, _
                                            uitxtClearTextColor.TextChanged

        RefreshButtonColors(GetButtonFromSender(sender), CType(sender, TextBox).Text, ButtonColorProperty.TextColor)

    End Sub

    Private Sub ButtonBorderColor_TextChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles _
                                              uitxtStopBorderColor.TextChanged, _
                                              uitxtAlarmListBorderColor.TextChanged, _
                                              uitxtOptionsBorderColor.TextChanged, _
                                              uitxtClearBorderColor.TextChanged

        RefreshButtonColors(GetButtonFromSender(sender), CType(sender, TextBox).Text, ButtonColorProperty.BorderColor)

    End Sub

    Private Sub ButtonBorderSize_ValueChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles _
                                              uinudStopBorderSize.ValueChanged, _
                                              uinudAlarmListBorderSize.ValueChanged, _
                                              uinudOptionsBorderSize.ValueChanged, _
                                              uinudClearBorderSize.ValueChanged

        ' NumericUpDown.Value is a Decimal and is converted implicitly to Integer, which rounds
        ' half to even, so a fractional value such as 2.5 would become 2.
        RefreshButtonBorderSize(GetButtonFromSender(sender), CType(sender, NumericUpDown).Value)

    End Sub

    Private Sub TextBoxBGColor_TextChanged(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) Handles _
                                           uitxtMusicNameBGColor.TextChanged, _
                                           uitxtMessagesBGColor.TextChanged

        ' Handles the two text-box previews, paired with TextBoxTextColor_TextChanged below.
        RefreshTextBoxColors(GetTextBoxFromSender(sender), CType(sender, TextBox).Text, TextBoxColorProperty.BackColor)

    End Sub

    Private Sub TextBoxTextColor_TextChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles _
                                             uitxtMusicNameTextColor.TextChanged, _
                                             uitxtMessagesTextColor.TextChanged

        RefreshTextBoxColors(GetTextBoxFromSender(sender), CType(sender, TextBox).Text, TextBoxColorProperty.TextColor)

    End Sub

    ''' <summary>
    ''' The clock labels use the same parse-or-ignore pattern, with each field tied directly to its
    ''' own label instead of being routed through a lookup.
    ''' </summary>
    Private Sub uitxtClockHoursMinutesTextColor_TextChanged(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) Handles _
                                                            uitxtClockHoursMinutesTextColor.TextChanged

        Try
            uilblClockHoursMinutesPreview.ForeColor = ColorTranslator.FromHtml(uitxtClockHoursMinutesTextColor.Text)
        Catch
            'Do nothing
        End Try

    End Sub

    Private Sub uitxtClockSecondsTextColor_TextChanged(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles _
                                                       uitxtClockSecondsTextColor.TextChanged

        Try
            uilblClockSecondsPreview.ForeColor = ColorTranslator.FromHtml(uitxtClockSecondsTextColor.Text)
        Catch
            'Do nothing
        End Try

    End Sub

    Private Sub uitxtClockAMPMTextColor_TextChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles _
                                                    uitxtClockAMPMTextColor.TextChanged

        Try
            uilblClockAMPMPreview.ForeColor = ColorTranslator.FromHtml(uitxtClockAMPMTextColor.Text)
        Catch
            'Do nothing
        End Try

    End Sub

#End Region


End Class

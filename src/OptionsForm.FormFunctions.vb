' Holds the options form's event handlers for theme saving, theme preview, notify-icon options,
' the site link and language loading, plus the plain data classes that describe a theme. The
' preview copies layout (font, text, size, location, flat style, alignment) from MainForm's live
' controls and copies colors from this form's own preview controls. SetGeneralPreview does the
' layout copy for every kind of control. Loading a language resets this form, AlarmsForm and
' MainForm before applying the new file. Most handlers catch every exception, write it to Trace
' and show a message box; the language loader only writes to Trace.
Imports System.IO

Partial Public Class OptionsForm
    Inherits Form

#Region "Form Functions"
    ''' <summary>
    ''' Saves WorkingTheme as XML only after the user confirms a file name. Any exception from the
    ''' dialog, the refresh or the save is traced and shown to the user, not rethrown.
    ''' </summary>
    Private Sub uibtnSaveThemeAs_Click(sender As Object, e As EventArgs) Handles uibtnSaveThemeAs.Click
        Try
            With SaveFileDialog1
                .InitialDirectory = ThemesPath
                .Filter = "XML Documents (*.xml) |*.xml"
                ' Clearing FileName keeps the name from an earlier save in this reused dialog from
                ' being offered again.
                .FileName = ""
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    ' RefreshWorkingTheme runs just before the save, so the file holds
                    ' WorkingTheme as it is at that moment.
                    RefreshWorkingTheme()
                    Dim saving As New ThemeDataManager
                    saving.SaveThemeXML(WorkingTheme, .FileName)
                End If
            End With
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a separate modal window with new control instances instead of reparenting MainForm's
    ''' controls. In WinForms a control has only one parent, so adding MainForm's own controls here
    ''' would take them off the main form.
    ''' </summary>
    Private Sub uibtnPreviewTheme_Click(sender As Object, e As EventArgs) Handles uibtnPreviewTheme.Click
        Dim PreviewForm As New Form
        Try
            With PreviewForm
                ' Border style, size and icon match MainForm, so control locations copied from
                ' MainForm land in the same places here.
                .FormBorderStyle = MainForm.FormBorderStyle
                .Size = MainForm.Size
                .Icon = MainForm.Icon
                .MinimizeBox = False
                .MaximizeBox = False
                .StartPosition = FormStartPosition.CenterScreen
                .Text = Me.ProductName & " - Theme Preview"
                ' Form.BackColor does not accept Color.Transparent and throws if given it, so a
                ' transparent panel color leaves the preview form's default color in place.
                If uipnlFormPreview.BackColor <> Color.Transparent Then
                    .BackColor = uipnlFormPreview.BackColor
                End If
                .BackgroundImage = uipnlFormPreview.BackgroundImage

                'Create buttons
                Dim newBtnStop As New Button, newBtnAlarmList As New Button, newBtnOptions As New Button, newBtnClearAlerts As New Button
                ' Each helper takes the new control, then MainForm's matching control as the
                ' layout source, then this form's preview control as the color source.
                CreateButtonPreview(newBtnStop, MainForm.uibtnStop, uibtnStopPreview)
                CreateButtonPreview(newBtnAlarmList, MainForm.uibtnAlarmList, uibtnAlarmListPreview)
                CreateButtonPreview(newBtnOptions, MainForm.uibtnOptions, uibtnOptionsPreview)
                CreateButtonPreview(newBtnClearAlerts, MainForm.uibtnClearAlerts, uibtnClearAlertsPreview)

                'Create textboxes
                Dim newTxtMusicName As New TextBox, newTxtMessages As New TextBox
                CreateTextBoxPreview(newTxtMusicName, MainForm.uitxtMusicName, uitxtMusicNamePreview)
                ' Set after CreateTextBoxPreview, because SetGeneralPreview has already copied
                ' MainForm's current text and this sample text replaces it.
                newTxtMusicName.Text = "TestMusicName.mp3"
                CreateTextBoxPreview(newTxtMessages, MainForm.uitxtMessages, uitxtMessagesPreview)
                newTxtMessages.Text = "Test alarm message"

                'Create labels
                Dim newLblHoursMinutes As New Label, newLblSeconds As New Label, newLblAMPM As New Label
                ' Labels take only TextAlign and the common layout from MainForm; their colors
                ' come from the preview labels on this form.
                CreateLabelPreview(newLblHoursMinutes, MainForm.uilblClockHoursMinutes, uilblClockHoursMinutesPreview)
                CreateLabelPreview(newLblSeconds, MainForm.uilblClockSeconds, uilblClockSecondsPreview)
                CreateLabelPreview(newLblAMPM, MainForm.uilblClockAMPM, uilblClockAMPMPreview)

                'Create picture icon
                Dim picActive As New PictureBox
                ' The icon copies everything from MainForm's picture box, so no theme color from
                ' this form affects it in the preview.
                With picActive
                    .BorderStyle = MainForm.uipicIcon.BorderStyle
                    .Location = MainForm.uipicIcon.Location
                    .BackColor = MainForm.uipicIcon.BackColor
                    .Image = MainForm.uipicIcon.Image
                    .Size = MainForm.uipicIcon.Size
                End With

                .Controls.Add(newBtnStop)
                .Controls.Add(newBtnAlarmList)
                .Controls.Add(newBtnOptions)
                .Controls.Add(newBtnClearAlerts)
                .Controls.Add(newTxtMusicName)
                .Controls.Add(newTxtMessages)
                .Controls.Add(newLblHoursMinutes)
                .Controls.Add(newLblSeconds)
                .Controls.Add(newLblAMPM)
                .Controls.Add(picActive)
                ' ShowDialog blocks until the user closes the preview, so Dispose runs only
                ' afterwards and releases the form together with the controls added to it.
                .ShowDialog()
                .Dispose()
            End With
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The parameter order matters: FlatStyle and TextAlign come from the first source and the
    ''' colors from the second. MouseOverBackColor and the border settings only show when FlatStyle
    ''' is Flat, so their effect depends on MainForm's button.
    ''' </summary>
    Private Sub CreateButtonPreview(NewButton As Button, GeneralSourceButton As Button, StyleSourceButton As Button)
        NewButton.FlatStyle = GeneralSourceButton.FlatStyle
        NewButton.TextAlign = GeneralSourceButton.TextAlign
        SetGeneralPreview(NewButton, GeneralSourceButton)

        'Style
        NewButton.BackColor = StyleSourceButton.BackColor
        NewButton.FlatAppearance.MouseOverBackColor = StyleSourceButton.FlatAppearance.MouseOverBackColor
        NewButton.ForeColor = StyleSourceButton.ForeColor
        NewButton.FlatAppearance.BorderColor = StyleSourceButton.FlatAppearance.BorderColor
        NewButton.FlatAppearance.BorderSize = StyleSourceButton.FlatAppearance.BorderSize
    End Sub

    ''' <summary>
    ''' Multiline and ScrollBars are copied before SetGeneralPreview sets Size. A single-line
    ''' TextBox can ignore a height that a multiline one would accept.
    ''' </summary>
    Private Sub CreateTextBoxPreview(NewTextBox As TextBox, GeneralSourceTextBox As TextBox, StyleSourceTextBox As TextBox)
        NewTextBox.TextAlign = GeneralSourceTextBox.TextAlign
        NewTextBox.BorderStyle = GeneralSourceTextBox.BorderStyle
        NewTextBox.Multiline = GeneralSourceTextBox.Multiline
        NewTextBox.ScrollBars = GeneralSourceTextBox.ScrollBars
        SetGeneralPreview(NewTextBox, GeneralSourceTextBox)

        'Style
        NewTextBox.BackColor = StyleSourceTextBox.BackColor
        NewTextBox.ForeColor = StyleSourceTextBox.ForeColor
    End Sub

    ''' <summary>
    ''' Uses the same split as the button and text box helpers: alignment and layout from the
    ''' general source, back and fore color from the style source.
    ''' </summary>
    Private Sub CreateLabelPreview(NewLabel As Label, GeneralSourceLabel As Label, StyleSourceLabel As Label)
        NewLabel.TextAlign = GeneralSourceLabel.TextAlign
        SetGeneralPreview(NewLabel, GeneralSourceLabel)

        'Style
        NewLabel.BackColor = StyleSourceLabel.BackColor
        NewLabel.ForeColor = StyleSourceLabel.ForeColor
    End Sub

    ''' <summary>
    ''' Location is relative to the parent's client area. A preview form of the same size and border
    ''' style therefore places the control exactly where it sits on MainForm. Font is assigned by
    ''' reference, so no new Font object is created.
    ''' </summary>
    Private Sub SetGeneralPreview(PreviewControl As Control, source As Control)
        PreviewControl.Font = source.Font
        PreviewControl.Text = source.Text
        PreviewControl.Size = source.Size
        PreviewControl.Location = source.Location
    End Sub

    Private Sub uichkEnableNotifyIcon_CheckedChanged(sender As Object, e As EventArgs) Handles uichkEnableNotifyIcon.CheckedChanged
        ToggleNotifyIconChecks()
    End Sub

    ''' <summary>
    ''' Only Enabled changes. The four dependent checkboxes keep their Checked values while the
    ''' notify icon is turned off.
    ''' </summary>
    Private Sub ToggleNotifyIconChecks()
        uichkHideForm.Enabled = uichkEnableNotifyIcon.Checked
        uichkStopAlarm.Enabled = uichkEnableNotifyIcon.Checked
        uichkAskBeforeClosing.Enabled = uichkEnableNotifyIcon.Checked
        uichkDisplayBubbles.Enabled = uichkEnableNotifyIcon.Checked
    End Sub

    ''' <summary>
    ''' Wired to uibtnApplyGeneralOptions. It hands the work to MainForm.ToggleNotifyIconSettings
    ''' and does nothing on this form itself.
    ''' </summary>
    Private Sub uibtnApply_Click(sender As Object, e As EventArgs) Handles uibtnApplyGeneralOptions.Click
        MainForm.ToggleNotifyIconSettings()
    End Sub

    Private Sub uilblAboutPelrelixLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles uilblAboutPelrelixLink.LinkClicked
        Try
            ' Failures to open _siteLink through DataManager.OpenInShell are traced and shown to
            ' the user rather than left to end the handler.
            DataManager.OpenInShell(_siteLink)
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub uibtnLoadLanguage_Click(sender As Object, e As EventArgs) Handles uibtnLoadLanguage.Click
        ' With nothing selected the handler returns before any reset, so the current language
        ' stays as it is.
        If uilstLanguages.SelectedIndex = -1 Then
            Return
        End If

        Try
            ' All three forms are reset and Modifications is cleared before the selection is read.
            ' Every later branch, including a missing file, therefore starts from the reset state.
            LanguageDataManager.ResetLanguage(Me, ToolTip1)
            LanguageDataManager.ResetLanguage(AlarmsForm, AlarmsForm.ToolTip1)
            LanguageDataManager.ResetLanguage(MainForm, MainForm.ToolTip1)
            LanguageDataManager.Modifications.Clear()

            Trace.WriteLine("(Language reset; uibtnLoadLanguage_Click)")
            Trace.Flush()

            ' SelectedItem is non-null here because the early return has already ruled out
            ' SelectedIndex = -1.
            Dim language As String = uilstLanguages.SelectedItem.ToString

            If language = "<default>" Then
                ' LastKnownLanguage is changed but My.Settings.Save is not called in this branch;
                ' Save runs only after a successful file load.
                My.Settings.LastKnownLanguage = language
            Else
                ' A list entry named Name becomes Name.xml. The path is LanguagePath followed
                ' directly by that name, so LanguagePath must already end with a separator. The
                ' stored setting keeps the .xml extension.
                language += ".xml"

                Dim path As String = LanguagePath & language
                If File.Exists(path) Then
                    ' The file is loaded once and then applied to each form, so this form and
                    ' MainForm share the same loaded data.
                    LanguageDataManager.LoadLangageXML(path)
                    LanguageDataManager.ApplyLanguage(Me, ToolTip1)
                    ' The alarm list dialog takes the language each time it opens.
                    LanguageDataManager.ApplyLanguage(MainForm, MainForm.ToolTip1)
                    My.Settings.LastKnownLanguage = language
                    My.Settings.Save()

                    Trace.WriteLine("(Language loaded; uibtnLoadLanguage_Click [Language=" & language & "])")
                    Trace.Flush()
                Else
                    ' A missing file leaves the forms reset and records the default language,
                    ' again without calling Save.
                    My.Settings.LastKnownLanguage = "<default>"
                End If
            End If
        Catch ex As Exception
            ' Unlike the other handlers, this error is only traced and no message box is shown.
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
        End Try
    End Sub

    Private Sub uibtnRefreshLanguageList_Click(sender As Object, e As EventArgs) Handles uibtnRefreshLanguageList.Click
        RefreshLanguageList()
    End Sub
#End Region

    ''' <summary>
    ''' Lists the four button colors that ButtonStyle stores as strings: back, mouse-over
    ''' background, text and border.
    ''' </summary>
    Public Enum ButtonColorProperty
        BackColor
        MouseOverBGColor
        TextColor
        BorderColor
    End Enum
    ''' <summary>
    ''' Only two text box colors exist, matching TextBoxStyle's BackColor and TextColor.
    ''' </summary>
    Public Enum TextBoxColorProperty
        BackColor
        TextColor
    End Enum

End Class

#Region "Objects"
''' <summary>
''' Plain data for one themed text box. Colors are kept as strings rather than Color values. The
''' empty constructor lets an instance be created first and filled one property at a time.
''' </summary>
Public Class TextBoxStyle
    Public Property Visible As Boolean
    Public Property FontSize As Single
    Public Property BackColor As String
    Public Property TextColor As String
    Public Property Size As Size
    Public Property Location As Point

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Assigns every property exactly as given, with no checks, so invalid strings or sizes are
    ''' carried through unchanged.
    ''' </summary>
    Public Sub New(visible As Boolean, fontSize As Single, backColor As String, textColor As String, size As Size, location As Point)
        Me.Visible = visible
        Me.FontSize = fontSize
        Me.BackColor = backColor
        Me.TextColor = textColor
        Me.Size = size
        Me.Location = location
    End Sub
End Class

''' <summary>
''' Colors are stored as strings like TextBoxStyle's. A -1 in Size or Location means "not set", and
''' the button keeps its designer value.
''' </summary>
Public Class ButtonStyle
    Public Property BackColor As String
    Public Property MouseOverBGColor As String
    Public Property TextColor As String
    Public Property BorderColor As String
    Public Property BorderSize As Integer
    Public Property DefaultText As String
    Public Property FontSize As Single
    Public Property Size As Size
    Public Property Location As Point

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Arguments follow the property order and are stored as given, so -1 in size or location
    ''' passes through untouched to mean "not set".
    ''' </summary>
    Public Sub New(backColor As String, mouseOverBGColor As String, textColor As String, borderColor As String, borderSize As Integer,
                   defaultText As String, fontSize As Single, size As Size, location As Point)
        Me.BackColor = backColor
        Me.MouseOverBGColor = mouseOverBGColor
        Me.TextColor = textColor
        Me.BorderColor = borderColor
        Me.BorderSize = borderSize
        Me.DefaultText = defaultText
        Me.FontSize = fontSize
        Me.Size = size
        Me.Location = location
    End Sub
End Class

''' <summary>
''' Whole-window theme: four button styles, two text box styles, form background and size, icon
''' placement, and clock colors and position. Each property is a plain get and set over a private
''' field with no checks. The style properties store object references, so two themes given the same
''' ButtonStyle share it.
''' </summary>
Public Class Theme
    Private ThemeNameValue As String
    Public Property ThemeName As String
        Get
            Return ThemeNameValue
        End Get
        Set(value As String)
            ThemeNameValue = value
        End Set
    End Property

    Private StopButtonStyleValue As ButtonStyle
    Public Property StopButtonStyle As ButtonStyle
        Get
            Return StopButtonStyleValue
        End Get
        Set(value As ButtonStyle)
            StopButtonStyleValue = value
        End Set
    End Property

    Private AlertsButtonStyleValue As ButtonStyle
    Public Property AlertsButtonStyle As ButtonStyle
        Get
            Return AlertsButtonStyleValue
        End Get
        Set(value As ButtonStyle)
            AlertsButtonStyleValue = value
        End Set
    End Property

    Private OptionsButtonStyleValue As ButtonStyle
    Public Property OptionsButtonStyle As ButtonStyle
        Get
            Return OptionsButtonStyleValue
        End Get
        Set(value As ButtonStyle)
            OptionsButtonStyleValue = value
        End Set
    End Property

    Private ClearButtonStyleValue As ButtonStyle
    Public Property ClearButtonStyle As ButtonStyle
        Get
            Return ClearButtonStyleValue
        End Get
        Set(value As ButtonStyle)
            ClearButtonStyleValue = value
        End Set
    End Property

    Private MusicTextBoxStyleValue As TextBoxStyle
    Public Property MusicTextBoxStyle As TextBoxStyle
        Get
            Return MusicTextBoxStyleValue
        End Get
        Set(value As TextBoxStyle)
            MusicTextBoxStyleValue = value
        End Set
    End Property

    Private MessagesTextBoxStyleValue As TextBoxStyle
    Public Property MessagesTextBoxStyle As TextBoxStyle
        Get
            Return MessagesTextBoxStyleValue
        End Get
        Set(value As TextBoxStyle)
            MessagesTextBoxStyleValue = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from FormBackgroundColor, so a theme can hold a color and this flag together.
    ''' </summary>
    Private UseBackgroundImageValue As Boolean
    Public Property UseBackgroundImage As Boolean
        Get
            Return UseBackgroundImageValue
        End Get
        Set(value As Boolean)
            UseBackgroundImageValue = value
        End Set
    End Property

    Private FormBackgroundColorValue As String
    Public Property FormBackgroundColor As String
        Get
            Return FormBackgroundColorValue
        End Get
        Set(value As String)
            FormBackgroundColorValue = value
        End Set
    End Property

    Private FormSizeValue As Size
    Public Property FormSize As Size
        Get
            Return FormSizeValue
        End Get
        Set(value As Size)
            FormSizeValue = value
        End Set
    End Property

    Private IconSizeValue As Size
    Public Property IconSize As Size
        Get
            Return IconSizeValue
        End Get
        Set(value As Size)
            IconSizeValue = value
        End Set
    End Property

    Private IconLocationValue As Point
    Public Property IconLocation As Point
        Get
            Return IconLocationValue
        End Get
        Set(value As Point)
            IconLocationValue = value
        End Set
    End Property

    Private ClockHoursMinutesColorValue As String
    Public Property ClockHoursMinutesColor As String
        Get
            Return ClockHoursMinutesColorValue
        End Get
        Set(value As String)
            ClockHoursMinutesColorValue = value
        End Set
    End Property

    Private ClockSecondsColorValue As String
    Public Property ClockSecondsColor As String
        Get
            Return ClockSecondsColorValue
        End Get
        Set(value As String)
            ClockSecondsColorValue = value
        End Set
    End Property

    Private ClockAMPMColorValue As String
    Public Property ClockAMPMColor As String
        Get
            Return ClockAMPMColorValue
        End Get
        Set(value As String)
            ClockAMPMColorValue = value
        End Set
    End Property

    ''' <summary>
    ''' A single point holds the clock position. The seconds and AM/PM labels are not stored per
    ''' theme.
    ''' </summary>
    Private ClockLocationValue As Point
    Public Property ClockLocation As Point
        Get
            Return ClockLocationValue
        End Get
        Set(value As Point)
            ClockLocationValue = value
        End Set
    End Property

    ''' <summary>
    ''' Shared and ReadOnly: these values belong to the class, not to any theme instance, and they
    ''' cannot differ between themes or be saved with one.
    ''' </summary>
    Public Shared ReadOnly ClockSecondsOffsetX As Integer = 97
    Public Shared ReadOnly ClockAMPMOffsetX As Integer = 131
End Class
#End Region

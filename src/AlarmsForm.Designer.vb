<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlarmsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlarmsForm))
        Me.uibtnAdd = New System.Windows.Forms.Button()
        Me.uibtnSave = New System.Windows.Forms.Button()
        Me.uibtnDelete = New System.Windows.Forms.Button()
        Me.uilstAlarms = New System.Windows.Forms.ListView()
        Me.TimeColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.MessageColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.MusicColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.RepeatColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.uilblMusic = New System.Windows.Forms.Label()
        Me.uicmbMusic = New System.Windows.Forms.ComboBox()
        Me.uilblTime = New System.Windows.Forms.Label()
        Me.uinudHours = New System.Windows.Forms.NumericUpDown()
        Me.uinudMinutes = New System.Windows.Forms.NumericUpDown()
        Me.uinudSeconds = New System.Windows.Forms.NumericUpDown()
        Me.uidudAMPM = New System.Windows.Forms.DomainUpDown()
        Me.uilblTimeHours = New System.Windows.Forms.Label()
        Me.uilblTimeMinutes = New System.Windows.Forms.Label()
        Me.uilblTimeSeconds = New System.Windows.Forms.Label()
        Me.uitxtMessages = New System.Windows.Forms.TextBox()
        Me.uilblMessage = New System.Windows.Forms.Label()
        Me.uilblIcon = New System.Windows.Forms.Label()
        Me.uicmbIcon = New System.Windows.Forms.ComboBox()
        Me.uilblRepeat = New System.Windows.Forms.Label()
        Me.uicmbRepeatMode = New System.Windows.Forms.ComboBox()
        Me.uibtnCancel = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ModeToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FileToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.uibtnEdit = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveListAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenDarkOwlDirectoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uipicIcon = New System.Windows.Forms.PictureBox()
        Me.uinudFadeVolume = New System.Windows.Forms.NumericUpDown()
        Me.uilblFadeVolume = New System.Windows.Forms.Label()
        Me.uinudFadeSeconds = New System.Windows.Forms.NumericUpDown()
        Me.uilblFadeSeconds = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.uinudHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uinudMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uinudSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.uipicIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uinudFadeVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uinudFadeSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uibtnAdd
        '
        Me.uibtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uibtnAdd.Location = New System.Drawing.Point(12, 239)
        Me.uibtnAdd.Name = "uibtnAdd"
        Me.uibtnAdd.Size = New System.Drawing.Size(75, 23)
        Me.uibtnAdd.TabIndex = 22
        Me.uibtnAdd.Tag = "&Add New`"
        Me.uibtnAdd.Text = "&Add New"
        Me.uibtnAdd.UseVisualStyleBackColor = True
        '
        'uibtnSave
        '
        Me.uibtnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uibtnSave.Location = New System.Drawing.Point(362, 176)
        Me.uibtnSave.Name = "uibtnSave"
        Me.uibtnSave.Size = New System.Drawing.Size(75, 23)
        Me.uibtnSave.TabIndex = 24
        Me.uibtnSave.Tag = "&Save`"
        Me.uibtnSave.Text = "&Save"
        Me.uibtnSave.UseVisualStyleBackColor = True
        '
        'uibtnDelete
        '
        Me.uibtnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uibtnDelete.Location = New System.Drawing.Point(174, 239)
        Me.uibtnDelete.Name = "uibtnDelete"
        Me.uibtnDelete.Size = New System.Drawing.Size(75, 23)
        Me.uibtnDelete.TabIndex = 24
        Me.uibtnDelete.Tag = "&Delete`"
        Me.uibtnDelete.Text = "&Delete"
        Me.uibtnDelete.UseVisualStyleBackColor = True
        '
        'uilstAlarms
        '
        Me.uilstAlarms.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uilstAlarms.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TimeColumnHeader, Me.MessageColumnHeader, Me.MusicColumnHeader, Me.RepeatColumnHeader})
        Me.uilstAlarms.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.uilstAlarms.Location = New System.Drawing.Point(12, 268)
        Me.uilstAlarms.MultiSelect = False
        Me.uilstAlarms.Name = "uilstAlarms"
        Me.uilstAlarms.Size = New System.Drawing.Size(464, 152)
        Me.uilstAlarms.TabIndex = 26
        Me.uilstAlarms.UseCompatibleStateImageBehavior = False
        Me.uilstAlarms.View = System.Windows.Forms.View.Details
        '
        'TimeColumnHeader
        '
        Me.TimeColumnHeader.Tag = "Time`"
        Me.TimeColumnHeader.Text = "Time"
        Me.TimeColumnHeader.Width = 71
        '
        'MessageColumnHeader
        '
        Me.MessageColumnHeader.Tag = "Message`"
        Me.MessageColumnHeader.Text = "Message"
        Me.MessageColumnHeader.Width = 200
        '
        'MusicColumnHeader
        '
        Me.MusicColumnHeader.Tag = "Music`"
        Me.MusicColumnHeader.Text = "Music"
        Me.MusicColumnHeader.Width = 120
        '
        'RepeatColumnHeader
        '
        Me.RepeatColumnHeader.Tag = "Repeat`"
        Me.RepeatColumnHeader.Text = "Repeat"
        Me.RepeatColumnHeader.Width = 68
        '
        'uilblMusic
        '
        Me.uilblMusic.AutoSize = True
        Me.uilblMusic.Location = New System.Drawing.Point(12, 157)
        Me.uilblMusic.Name = "uilblMusic"
        Me.uilblMusic.Size = New System.Drawing.Size(38, 13)
        Me.uilblMusic.TabIndex = 9
        Me.uilblMusic.Tag = "M&usic:`"
        Me.uilblMusic.Text = "M&usic:"
        '
        'uicmbMusic
        '
        Me.uicmbMusic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uicmbMusic.FormattingEnabled = True
        Me.uicmbMusic.Location = New System.Drawing.Point(75, 154)
        Me.uicmbMusic.Name = "uicmbMusic"
        Me.uicmbMusic.Size = New System.Drawing.Size(280, 21)
        Me.uicmbMusic.TabIndex = 10
        '
        'uilblTime
        '
        Me.uilblTime.AutoSize = True
        Me.uilblTime.Location = New System.Drawing.Point(12, 49)
        Me.uilblTime.Name = "uilblTime"
        Me.uilblTime.Size = New System.Drawing.Size(33, 13)
        Me.uilblTime.TabIndex = 0
        Me.uilblTime.Tag = "&Time:`"
        Me.uilblTime.Text = "&Time:"
        '
        'uinudHours
        '
        Me.uinudHours.Location = New System.Drawing.Point(76, 47)
        Me.uinudHours.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.uinudHours.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.uinudHours.Name = "uinudHours"
        Me.uinudHours.Size = New System.Drawing.Size(48, 20)
        Me.uinudHours.TabIndex = 1
        Me.uinudHours.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'uinudMinutes
        '
        Me.uinudMinutes.Location = New System.Drawing.Point(130, 47)
        Me.uinudMinutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.uinudMinutes.Name = "uinudMinutes"
        Me.uinudMinutes.Size = New System.Drawing.Size(49, 20)
        Me.uinudMinutes.TabIndex = 2
        '
        'uinudSeconds
        '
        Me.uinudSeconds.Location = New System.Drawing.Point(185, 47)
        Me.uinudSeconds.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.uinudSeconds.Name = "uinudSeconds"
        Me.uinudSeconds.Size = New System.Drawing.Size(49, 20)
        Me.uinudSeconds.TabIndex = 3
        '
        'uidudAMPM
        '
        Me.uidudAMPM.Items.Add("PM")
        Me.uidudAMPM.Items.Add("AM")
        Me.uidudAMPM.Location = New System.Drawing.Point(240, 47)
        Me.uidudAMPM.Name = "uidudAMPM"
        Me.uidudAMPM.Size = New System.Drawing.Size(49, 20)
        Me.uidudAMPM.TabIndex = 4
        Me.uidudAMPM.Text = "AM"
        '
        'uilblTimeHours
        '
        Me.uilblTimeHours.AutoSize = True
        Me.uilblTimeHours.Location = New System.Drawing.Point(73, 31)
        Me.uilblTimeHours.Name = "uilblTimeHours"
        Me.uilblTimeHours.Size = New System.Drawing.Size(35, 13)
        Me.uilblTimeHours.TabIndex = 11
        Me.uilblTimeHours.Tag = "Hours`"
        Me.uilblTimeHours.Text = "Hours"
        '
        'uilblTimeMinutes
        '
        Me.uilblTimeMinutes.AutoSize = True
        Me.uilblTimeMinutes.Location = New System.Drawing.Point(127, 31)
        Me.uilblTimeMinutes.Name = "uilblTimeMinutes"
        Me.uilblTimeMinutes.Size = New System.Drawing.Size(44, 13)
        Me.uilblTimeMinutes.TabIndex = 12
        Me.uilblTimeMinutes.Tag = "Minutes`"
        Me.uilblTimeMinutes.Text = "Minutes"
        '
        'uilblTimeSeconds
        '
        Me.uilblTimeSeconds.AutoSize = True
        Me.uilblTimeSeconds.Location = New System.Drawing.Point(182, 31)
        Me.uilblTimeSeconds.Name = "uilblTimeSeconds"
        Me.uilblTimeSeconds.Size = New System.Drawing.Size(49, 13)
        Me.uilblTimeSeconds.TabIndex = 13
        Me.uilblTimeSeconds.Tag = "Seconds`"
        Me.uilblTimeSeconds.Text = "Seconds"
        '
        'uitxtMessages
        '
        Me.uitxtMessages.BackColor = System.Drawing.SystemColors.Window
        Me.uitxtMessages.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uitxtMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.uitxtMessages.Location = New System.Drawing.Point(130, 73)
        Me.uitxtMessages.Multiline = True
        Me.uitxtMessages.Name = "uitxtMessages"
        Me.uitxtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uitxtMessages.Size = New System.Drawing.Size(193, 48)
        Me.uitxtMessages.TabIndex = 6
        '
        'uilblMessage
        '
        Me.uilblMessage.AutoSize = True
        Me.uilblMessage.Location = New System.Drawing.Point(13, 77)
        Me.uilblMessage.Name = "uilblMessage"
        Me.uilblMessage.Size = New System.Drawing.Size(53, 13)
        Me.uilblMessage.TabIndex = 5
        Me.uilblMessage.Tag = "&Message:`"
        Me.uilblMessage.Text = "&Message:"
        '
        'uilblIcon
        '
        Me.uilblIcon.AutoSize = True
        Me.uilblIcon.Location = New System.Drawing.Point(12, 130)
        Me.uilblIcon.Name = "uilblIcon"
        Me.uilblIcon.Size = New System.Drawing.Size(31, 13)
        Me.uilblIcon.TabIndex = 7
        Me.uilblIcon.Tag = "&Icon:`"
        Me.uilblIcon.Text = "&Icon:"
        '
        'uicmbIcon
        '
        Me.uicmbIcon.FormattingEnabled = True
        Me.uicmbIcon.Location = New System.Drawing.Point(76, 127)
        Me.uicmbIcon.Name = "uicmbIcon"
        Me.uicmbIcon.Size = New System.Drawing.Size(279, 21)
        Me.uicmbIcon.TabIndex = 8
        '
        'uilblRepeat
        '
        Me.uilblRepeat.AutoSize = True
        Me.uilblRepeat.Location = New System.Drawing.Point(12, 184)
        Me.uilblRepeat.Name = "uilblRepeat"
        Me.uilblRepeat.Size = New System.Drawing.Size(45, 13)
        Me.uilblRepeat.TabIndex = 18
        Me.uilblRepeat.Tag = "&Repeat:`"
        Me.uilblRepeat.Text = "&Repeat:"
        '
        'uicmbRepeatMode
        '
        Me.uicmbRepeatMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uicmbRepeatMode.FormattingEnabled = True
        Me.uicmbRepeatMode.Items.AddRange(New Object() {"No repeat", "Continuous"})
        Me.uicmbRepeatMode.Location = New System.Drawing.Point(76, 181)
        Me.uicmbRepeatMode.Name = "uicmbRepeatMode"
        Me.uicmbRepeatMode.Size = New System.Drawing.Size(279, 21)
        Me.uicmbRepeatMode.TabIndex = 19
        '
        'uibtnCancel
        '
        Me.uibtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uibtnCancel.Location = New System.Drawing.Point(362, 205)
        Me.uibtnCancel.Name = "uibtnCancel"
        Me.uibtnCancel.Size = New System.Drawing.Size(75, 23)
        Me.uibtnCancel.TabIndex = 25
        Me.uibtnCancel.Tag = "&Cancel`"
        Me.uibtnCancel.Text = "&Cancel"
        Me.uibtnCancel.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeToolStripStatusLabel, Me.FileToolStripStatusLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 430)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(488, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 25
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ModeToolStripStatusLabel
        '
        Me.ModeToolStripStatusLabel.Name = "ModeToolStripStatusLabel"
        Me.ModeToolStripStatusLabel.Size = New System.Drawing.Size(38, 17)
        Me.ModeToolStripStatusLabel.Text = "Mode"
        Me.ModeToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FileToolStripStatusLabel
        '
        Me.FileToolStripStatusLabel.Name = "FileToolStripStatusLabel"
        Me.FileToolStripStatusLabel.Size = New System.Drawing.Size(435, 17)
        Me.FileToolStripStatusLabel.Spring = True
        Me.FileToolStripStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'uibtnEdit
        '
        Me.uibtnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uibtnEdit.Location = New System.Drawing.Point(93, 239)
        Me.uibtnEdit.Name = "uibtnEdit"
        Me.uibtnEdit.Size = New System.Drawing.Size(75, 23)
        Me.uibtnEdit.TabIndex = 23
        Me.uibtnEdit.Tag = "&Edit`"
        Me.uibtnEdit.Text = "&Edit"
        Me.uibtnEdit.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(488, 24)
        Me.MenuStrip1.TabIndex = 26
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenListToolStripMenuItem, Me.SaveListToolStripMenuItem, Me.SaveListAsToolStripMenuItem, Me.ToolStripSeparator1, Me.OpenDarkOwlDirectoryToolStripMenuItem, Me.ToolStripSeparator2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Tag = "&File`"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenListToolStripMenuItem
        '
        Me.OpenListToolStripMenuItem.Name = "OpenListToolStripMenuItem"
        Me.OpenListToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OpenListToolStripMenuItem.Tag = "&Open List...`"
        Me.OpenListToolStripMenuItem.Text = "&Open List..."
        '
        'SaveListToolStripMenuItem
        '
        Me.SaveListToolStripMenuItem.Name = "SaveListToolStripMenuItem"
        Me.SaveListToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.SaveListToolStripMenuItem.Tag = "&SaveList..."
        Me.SaveListToolStripMenuItem.Text = "&SaveList..."
        '
        'SaveListAsToolStripMenuItem
        '
        Me.SaveListAsToolStripMenuItem.Name = "SaveListAsToolStripMenuItem"
        Me.SaveListAsToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.SaveListAsToolStripMenuItem.Tag = "Save List &As...`"
        Me.SaveListAsToolStripMenuItem.Text = "Save List &As..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(199, 6)
        '
        'OpenDarkOwlDirectoryToolStripMenuItem
        '
        Me.OpenDarkOwlDirectoryToolStripMenuItem.Name = "OpenDarkOwlDirectoryToolStripMenuItem"
        Me.OpenDarkOwlDirectoryToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OpenDarkOwlDirectoryToolStripMenuItem.Tag = "Open DarkOwl &Directory`"
        Me.OpenDarkOwlDirectoryToolStripMenuItem.Text = "Open DarkOwl &Directory"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(199, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uipicIcon
        '
        Me.uipicIcon.Location = New System.Drawing.Point(76, 73)
        Me.uipicIcon.Name = "uipicIcon"
        Me.uipicIcon.Size = New System.Drawing.Size(48, 48)
        Me.uipicIcon.TabIndex = 27
        Me.uipicIcon.TabStop = False
        '
        'uinudFadeVolume
        '
        Me.uinudFadeVolume.Location = New System.Drawing.Point(76, 208)
        Me.uinudFadeVolume.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.uinudFadeVolume.Name = "uinudFadeVolume"
        Me.uinudFadeVolume.Size = New System.Drawing.Size(54, 20)
        Me.uinudFadeVolume.TabIndex = 20
        Me.uinudFadeVolume.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'uilblFadeVolume
        '
        Me.uilblFadeVolume.AutoSize = True
        Me.uilblFadeVolume.Location = New System.Drawing.Point(133, 210)
        Me.uilblFadeVolume.Name = "uilblFadeVolume"
        Me.uilblFadeVolume.Size = New System.Drawing.Size(63, 13)
        Me.uilblFadeVolume.TabIndex = 21
        Me.uilblFadeVolume.Tag = "% volume in`"
        Me.uilblFadeVolume.Text = "% volume in"
        '
        'uinudFadeSeconds
        '
        Me.uinudFadeSeconds.Location = New System.Drawing.Point(214, 208)
        Me.uinudFadeSeconds.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.uinudFadeSeconds.Name = "uinudFadeSeconds"
        Me.uinudFadeSeconds.Size = New System.Drawing.Size(54, 20)
        Me.uinudFadeSeconds.TabIndex = 22
        '
        'uilblFadeSeconds
        '
        Me.uilblFadeSeconds.AutoSize = True
        Me.uilblFadeSeconds.Location = New System.Drawing.Point(274, 210)
        Me.uilblFadeSeconds.Name = "uilblFadeSeconds"
        Me.uilblFadeSeconds.Size = New System.Drawing.Size(47, 13)
        Me.uilblFadeSeconds.TabIndex = 23
        Me.uilblFadeSeconds.Tag = "seconds`"
        Me.uilblFadeSeconds.Text = "seconds"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'AlarmsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 452)
        Me.Controls.Add(Me.uilblFadeSeconds)
        Me.Controls.Add(Me.uinudFadeSeconds)
        Me.Controls.Add(Me.uilblFadeVolume)
        Me.Controls.Add(Me.uinudFadeVolume)
        Me.Controls.Add(Me.uipicIcon)
        Me.Controls.Add(Me.uibtnEdit)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.uibtnCancel)
        Me.Controls.Add(Me.uicmbRepeatMode)
        Me.Controls.Add(Me.uilblRepeat)
        Me.Controls.Add(Me.uicmbIcon)
        Me.Controls.Add(Me.uilblIcon)
        Me.Controls.Add(Me.uilblMessage)
        Me.Controls.Add(Me.uitxtMessages)
        Me.Controls.Add(Me.uilblTimeSeconds)
        Me.Controls.Add(Me.uilblTimeMinutes)
        Me.Controls.Add(Me.uilblTimeHours)
        Me.Controls.Add(Me.uidudAMPM)
        Me.Controls.Add(Me.uinudSeconds)
        Me.Controls.Add(Me.uinudMinutes)
        Me.Controls.Add(Me.uinudHours)
        Me.Controls.Add(Me.uilblTime)
        Me.Controls.Add(Me.uicmbMusic)
        Me.Controls.Add(Me.uilblMusic)
        Me.Controls.Add(Me.uilstAlarms)
        Me.Controls.Add(Me.uibtnDelete)
        Me.Controls.Add(Me.uibtnSave)
        Me.Controls.Add(Me.uibtnAdd)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlarmsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alarms"
        CType(Me.uinudHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uinudMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uinudSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.uipicIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uinudFadeVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uinudFadeSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uibtnAdd As System.Windows.Forms.Button
    Friend WithEvents uibtnSave As System.Windows.Forms.Button
    Friend WithEvents uibtnDelete As System.Windows.Forms.Button
    Friend WithEvents uilstAlarms As System.Windows.Forms.ListView
    Friend WithEvents TimeColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents MessageColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents uilblMusic As System.Windows.Forms.Label
    Friend WithEvents uicmbMusic As System.Windows.Forms.ComboBox
    Friend WithEvents uilblTime As System.Windows.Forms.Label
    Friend WithEvents uinudHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents uinudMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents uinudSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents uidudAMPM As System.Windows.Forms.DomainUpDown
    Friend WithEvents uilblTimeHours As System.Windows.Forms.Label
    Friend WithEvents uilblTimeMinutes As System.Windows.Forms.Label
    Friend WithEvents uilblTimeSeconds As System.Windows.Forms.Label
    Friend WithEvents uitxtMessages As System.Windows.Forms.TextBox
    Friend WithEvents uilblMessage As System.Windows.Forms.Label
    Friend WithEvents uilblIcon As System.Windows.Forms.Label
    Friend WithEvents uicmbIcon As System.Windows.Forms.ComboBox
    Friend WithEvents uilblRepeat As System.Windows.Forms.Label
    Friend WithEvents uicmbRepeatMode As System.Windows.Forms.ComboBox
    Friend WithEvents uibtnCancel As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ModeToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents uibtnEdit As System.Windows.Forms.Button
    Friend WithEvents MusicColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents RepeatColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveListAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uipicIcon As System.Windows.Forms.PictureBox
    Friend WithEvents FileToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenDarkOwlDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents uinudFadeVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents uilblFadeVolume As System.Windows.Forms.Label
    Friend WithEvents uinudFadeSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents uilblFadeSeconds As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class

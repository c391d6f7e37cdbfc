<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MusicPlayer = New AxWMPLib.AxWindowsMediaPlayer
        Me.uibtnStop = New System.Windows.Forms.Button
        Me.ClockTimer = New System.Windows.Forms.Timer(Me.components)
        Me.uilblClockHoursMinutes = New System.Windows.Forms.Label
        Me.uilblClockSeconds = New System.Windows.Forms.Label
        Me.uilblClockAMPM = New System.Windows.Forms.Label
        Me.uibtnAlarmList = New System.Windows.Forms.Button
        Me.uitxtMusicName = New System.Windows.Forms.TextBox
        Me.uibtnOptions = New System.Windows.Forms.Button
        Me.uipicIcon = New System.Windows.Forms.PictureBox
        Me.uitxtMessages = New System.Windows.Forms.TextBox
        Me.uibtnClearAlerts = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyIconMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MusicPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uipicIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NotifyIconMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MusicPlayer
        '
        Me.MusicPlayer.Enabled = True
        Me.MusicPlayer.Location = New System.Drawing.Point(220, 96)
        Me.MusicPlayer.Name = "MusicPlayer"
        Me.MusicPlayer.OcxState = CType(resources.GetObject("MusicPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MusicPlayer.Size = New System.Drawing.Size(39, 32)
        Me.MusicPlayer.TabIndex = 0
        Me.MusicPlayer.Visible = False
        '
        'uibtnStop
        '
        Me.uibtnStop.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.uibtnStop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnStop.Font = New System.Drawing.Font("Lucida Sans Unicode", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uibtnStop.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnStop.Location = New System.Drawing.Point(12, 9)
        Me.uibtnStop.Name = "uibtnStop"
        Me.uibtnStop.Size = New System.Drawing.Size(50, 38)
        Me.uibtnStop.TabIndex = 1
        Me.uibtnStop.Tag = "∎`"
        Me.uibtnStop.Text = "∎"
        Me.uibtnStop.UseVisualStyleBackColor = False
        '
        'ClockTimer
        '
        Me.ClockTimer.Interval = 1000
        '
        'uilblClockHoursMinutes
        '
        Me.uilblClockHoursMinutes.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockHoursMinutes.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockHoursMinutes.Location = New System.Drawing.Point(68, 9)
        Me.uilblClockHoursMinutes.Name = "uilblClockHoursMinutes"
        Me.uilblClockHoursMinutes.Size = New System.Drawing.Size(103, 38)
        Me.uilblClockHoursMinutes.TabIndex = 2
        Me.uilblClockHoursMinutes.Text = "00:00"
        Me.uilblClockHoursMinutes.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'uilblClockSeconds
        '
        Me.uilblClockSeconds.Font = New System.Drawing.Font("Lucida Sans Unicode", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockSeconds.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockSeconds.Location = New System.Drawing.Point(165, 9)
        Me.uilblClockSeconds.Name = "uilblClockSeconds"
        Me.uilblClockSeconds.Size = New System.Drawing.Size(38, 38)
        Me.uilblClockSeconds.TabIndex = 3
        Me.uilblClockSeconds.Text = "00"
        Me.uilblClockSeconds.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'uilblClockAMPM
        '
        Me.uilblClockAMPM.Font = New System.Drawing.Font("Lucida Sans Unicode", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uilblClockAMPM.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uilblClockAMPM.Location = New System.Drawing.Point(199, 9)
        Me.uilblClockAMPM.Name = "uilblClockAMPM"
        Me.uilblClockAMPM.Size = New System.Drawing.Size(67, 38)
        Me.uilblClockAMPM.TabIndex = 4
        Me.uilblClockAMPM.Text = "AM"
        Me.uilblClockAMPM.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'uibtnAlarmList
        '
        Me.uibtnAlarmList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnAlarmList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnAlarmList.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uibtnAlarmList.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnAlarmList.Location = New System.Drawing.Point(12, 138)
        Me.uibtnAlarmList.Name = "uibtnAlarmList"
        Me.uibtnAlarmList.Size = New System.Drawing.Size(75, 26)
        Me.uibtnAlarmList.TabIndex = 5
        Me.uibtnAlarmList.Tag = "&Alarm List`"
        Me.uibtnAlarmList.Text = "&Alarm List"
        Me.uibtnAlarmList.UseVisualStyleBackColor = True
        '
        'uitxtMusicName
        '
        Me.uitxtMusicName.BackColor = System.Drawing.Color.MidnightBlue
        Me.uitxtMusicName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uitxtMusicName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uitxtMusicName.Location = New System.Drawing.Point(12, 53)
        Me.uitxtMusicName.Name = "uitxtMusicName"
        Me.uitxtMusicName.ReadOnly = True
        Me.uitxtMusicName.Size = New System.Drawing.Size(247, 20)
        Me.uitxtMusicName.TabIndex = 6
        Me.uitxtMusicName.TabStop = False
        Me.uitxtMusicName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uibtnOptions
        '
        Me.uibtnOptions.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnOptions.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnOptions.Location = New System.Drawing.Point(93, 138)
        Me.uibtnOptions.Name = "uibtnOptions"
        Me.uibtnOptions.Size = New System.Drawing.Size(85, 26)
        Me.uibtnOptions.TabIndex = 7
        Me.uibtnOptions.Tag = "&Options/Info`"
        Me.uibtnOptions.Text = "&Options/Info"
        Me.uibtnOptions.UseVisualStyleBackColor = True
        '
        'uipicIcon
        '
        Me.uipicIcon.BackColor = System.Drawing.Color.MidnightBlue
        Me.uipicIcon.Location = New System.Drawing.Point(12, 79)
        Me.uipicIcon.Name = "uipicIcon"
        Me.uipicIcon.Size = New System.Drawing.Size(48, 48)
        Me.uipicIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.uipicIcon.TabIndex = 9
        Me.uipicIcon.TabStop = False
        '
        'uitxtMessages
        '
        Me.uitxtMessages.BackColor = System.Drawing.Color.MidnightBlue
        Me.uitxtMessages.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uitxtMessages.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uitxtMessages.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uitxtMessages.Location = New System.Drawing.Point(66, 79)
        Me.uitxtMessages.Multiline = True
        Me.uitxtMessages.Name = "uitxtMessages"
        Me.uitxtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uitxtMessages.Size = New System.Drawing.Size(193, 48)
        Me.uitxtMessages.TabIndex = 10
        Me.uitxtMessages.TabStop = False
        '
        'uibtnClearAlerts
        '
        Me.uibtnClearAlerts.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkBlue
        Me.uibtnClearAlerts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.uibtnClearAlerts.ForeColor = System.Drawing.Color.RoyalBlue
        Me.uibtnClearAlerts.Location = New System.Drawing.Point(184, 138)
        Me.uibtnClearAlerts.Name = "uibtnClearAlerts"
        Me.uibtnClearAlerts.Size = New System.Drawing.Size(75, 26)
        Me.uibtnClearAlerts.TabIndex = 11
        Me.uibtnClearAlerts.Tag = "&Clear Alerts`"
        Me.uibtnClearAlerts.Text = "&Clear Alerts"
        Me.uibtnClearAlerts.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.NotifyIconMenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DarkOwl"
        '
        'NotifyIconMenu
        '
        Me.NotifyIconMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreToolStripMenuItem, Me.StopToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.NotifyIconMenu.Name = "NotifyIconMenu"
        Me.NotifyIconMenu.Size = New System.Drawing.Size(119, 76)
        '
        'RestoreToolStripMenuItem
        '
        Me.RestoreToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.RestoreToolStripMenuItem.Text = "R&estore"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.StopToolStripMenuItem.Text = "&Stop"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(115, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(271, 176)
        Me.Controls.Add(Me.uibtnClearAlerts)
        Me.Controls.Add(Me.uitxtMessages)
        Me.Controls.Add(Me.uipicIcon)
        Me.Controls.Add(Me.uibtnOptions)
        Me.Controls.Add(Me.uitxtMusicName)
        Me.Controls.Add(Me.uibtnAlarmList)
        Me.Controls.Add(Me.uilblClockSeconds)
        Me.Controls.Add(Me.uilblClockHoursMinutes)
        Me.Controls.Add(Me.uibtnStop)
        Me.Controls.Add(Me.uilblClockAMPM)
        Me.Controls.Add(Me.MusicPlayer)
        Me.ForeColor = System.Drawing.Color.MidnightBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DarkOwl"
        CType(Me.MusicPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uipicIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NotifyIconMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MusicPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents uibtnStop As System.Windows.Forms.Button
    Friend WithEvents ClockTimer As System.Windows.Forms.Timer
    Friend WithEvents uilblClockHoursMinutes As System.Windows.Forms.Label
    Friend WithEvents uilblClockSeconds As System.Windows.Forms.Label
    Friend WithEvents uilblClockAMPM As System.Windows.Forms.Label
    Friend WithEvents uibtnAlarmList As System.Windows.Forms.Button
    Friend WithEvents uitxtMusicName As System.Windows.Forms.TextBox
    Friend WithEvents uibtnOptions As System.Windows.Forms.Button
    Friend WithEvents uipicIcon As System.Windows.Forms.PictureBox
    Friend WithEvents uitxtMessages As System.Windows.Forms.TextBox
    Friend WithEvents uibtnClearAlerts As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotifyIconMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class

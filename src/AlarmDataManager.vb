' Loads and saves the alarm list as an XML file. OpenAlarmList empties the caller's list, then
' builds an Alarm from each "alarm" element under the root, accepts several alternative child
' names, and clamps the fade values. It keeps an alarm only if time, message, sound, icon and
' repeat mode were all present. SaveAlarmList writes each alarm as a flat element with its fields
' in a fixed order. Both methods report an error through Trace and a message box instead of
' throwing it to the caller.
Imports System.Xml

Public Class AlarmDataManager

    ''' <summary>
    ''' The list is cleared first, so after an error it holds only the alarms added before the
    ''' failure.
    ''' </summary>
    Public Sub OpenAlarmList(ByRef AlarmList As ArrayList, ByVal sPath As String)
        AlarmList.Clear()
        Dim x_node As XmlNode

        Try
            Dim x_doc As New XmlDocument
            ' With no resolver, loading does not fetch external resources such as DTDs.
            x_doc.XmlResolver = Nothing
            x_doc.Load(sPath)
            x_node = x_doc.DocumentElement

            ' Only direct children of the root are scanned, and names are compared in lower case,
            ' so "Alarm" also matches.
            For a As Integer = 0 To x_node.ChildNodes.Count - 1
                If x_node.ChildNodes(a).Name.ToLower() = "alarm" Then
                    ' child node is an "alarm" node
                    ' time, message, sound, icon, repeat
                    Dim new_alarm As New Alarm
                    Dim hasTime As Boolean = False
                    Dim hasMessage As Boolean = False
                    Dim hasSound As Boolean = False
                    Dim hasIcon As Boolean = False
                    Dim hasRepeat As Boolean = False
                    ' These defaults of full volume and no fade apply when the fade elements are
                    ' absent. Fade values are not required for an alarm to be kept.
                    Dim intFadeVolume As Integer = 100
                    Dim intFadeSeconds As Integer = 0

                    For b As Integer = 0 To x_node.ChildNodes(a).ChildNodes.Count - 1
                        Dim alarmChildNode As XmlNode = x_node.ChildNodes(a).ChildNodes(b)
                        Dim sChildNodeName As String = alarmChildNode.Name.ToLower()
                        DataManager.RemoveSpecialCharacters(sChildNodeName)

                        ' Unknown names are ignored. A repeated element overwrites the value from
                        ' an earlier one.
                        Select Case sChildNodeName

                            Case "time" ' time
                                ' Text that cannot be parsed throws and ends the whole load
                                ' through the Catch, not just this alarm.
                                new_alarm.Time = DateTime.Parse(alarmChildNode.InnerText)
                                hasTime = True

                            Case "message" ' message
                                new_alarm.Message = alarmChildNode.InnerText
                                hasMessage = True

                            Case "music", "sound" ' sound
                                new_alarm.Music = alarmChildNode.InnerText
                                hasSound = True

                            Case "icon", "image", "picture" ' icon
                                new_alarm.Icon = alarmChildNode.InnerText
                                hasIcon = True

                            Case "repeatmode", "repeat" ' repeat mode
                                ' Non-numeric text makes CInt throw, which also ends the load.
                                new_alarm.Repeat = CType(CInt(alarmChildNode.InnerText), Alarm.RepeatMode)
                                hasRepeat = True

                            Case "fadevolume", "volume" ' fade to volume
                                ' A failed TryParse leaves 0, which the range check turns into
                                ' 100. For example, "60" stays 60, while "5" and "abc" both become
                                ' 100.
                                Integer.TryParse(alarmChildNode.InnerText, intFadeVolume)
                                If (intFadeVolume < 10) Or (intFadeVolume > 100) Then _
                                    intFadeVolume = 100

                            Case "fadeseconds", "fadetime", "fade" ' fade seconds duration
                                ' A failed parse gives 0, and the result is clamped to 0..600. For
                                ' example, "900" becomes 600 and "-5" becomes 0.
                                Integer.TryParse(alarmChildNode.InnerText, intFadeSeconds)
                                If (intFadeSeconds < 0) Then
                                    intFadeSeconds = 0
                                ElseIf (intFadeSeconds > 600) Then
                                    intFadeSeconds = 600
                                End If

                        End Select
                    Next

                    new_alarm.FadeVolume = intFadeVolume
                    new_alarm.FadeSeconds = intFadeSeconds

                    ' If any of the five flags is false, the alarm is dropped and the trace
                    ' records which elements were missing.
                    If hasTime And hasMessage And hasSound And hasIcon And hasRepeat Then
                        AlarmList.Add(new_alarm) ' add alarm to collection
                    Else
                        Trace.WriteLine("(OpenAlarmList; alarm not added" & vbCrLf & _
                                        vbTab & "HasTime = " & hasTime.ToString() & vbCrLf & _
                                        vbTab & "HasMessage = " & hasMessage.ToString() & vbCrLf & _
                                        vbTab & "HasMusic = " & hasSound.ToString() & vbCrLf & _
                                        vbTab & "HasIcon = " & hasIcon.ToString() & vbCrLf & _
                                        vbTab & "HasRepeat = " & hasRepeat.ToString() & ")")
                        Trace.Flush()
                    End If
                End If

            Next a

        Catch ex As Exception
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "path=" & sPath)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try

    End Sub

    Public Sub SaveAlarmList(ByVal AlarmList As ArrayList, ByVal sPath As String)
        Dim settings As New XmlWriterSettings
        Dim current_alarm As Alarm
        settings.Indent = True
        settings.NewLineOnAttributes = True

        '  create/overwrite xml file

        Try
            ' Create replaces any existing file at sPath.
            Using writer As XmlWriter = XmlWriter.Create(sPath, settings)
                With writer
                    .WriteStartDocument()
                    .WriteStartElement("alarm-list")

                    ' An empty list still produces the root element, so the file loads back as an
                    ' empty list.
                    If AlarmList.Count > 0 Then

                        For a As Integer = 0 To AlarmList.Count - 1
                            ' An item that is not an Alarm makes CType throw, and the Catch below
                            ' handles it.
                            current_alarm = CType(AlarmList(a), Alarm)
                            .WriteStartElement("alarm")
                            ' Only the time of day is written, so the date is lost. For example,
                            ' 14:05:09 is saved as "2:05:09 PM", and DateTime.Parse on reload
                            ' attaches the current date.
                            .WriteElementString("time", Format(current_alarm.Time, "h:mm:ss tt"))
                            .WriteElementString("message", current_alarm.Message)
                            .WriteElementString("music", current_alarm.Music)
                            .WriteElementString("icon", current_alarm.Icon)
                            ' The enum is written as its integer, 0 or 1, which matches the
                            ' loader's CInt cast.
                            .WriteElementString("repeat-mode", CStr(CInt(current_alarm.Repeat)))
                            .WriteElementString("fade-volume", CStr(current_alarm.FadeVolume))
                            .WriteElementString("fade-seconds", CStr(current_alarm.FadeSeconds))
                            .WriteEndElement()
                        Next a

                    End If

                    .WriteEndElement()
                    .WriteEndDocument()
                    .Flush()
                End With
            End Using

        Catch ex As Exception
            Trace.WriteLine(ex.ToString & vbCrLf & vbTab & "path=" & sPath)
            Trace.Flush()
            ' The caller is not told that the save failed; only the trace and this dialog show it.
            System.Windows.Forms.MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End Try

    End Sub

End Class

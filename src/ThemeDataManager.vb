' Loads a Theme from an XML file and writes one back out. GetThemeFromFile reads form size and
' colors from the root element's attributes, then walks its child elements by name to fill the
' clock, icon, button and textbox settings of a single Theme object. SaveThemeXML writes the same
' layout through the two private writer helpers, using attribute and Name values that the reader
' matches. In both directions, errors go to Trace and a message box and are not passed to the
' caller.
Imports System.Xml
Imports System.IO

Public Class ThemeDataManager
    ''' <summary>
    ''' Returns the filled Theme only when the whole load succeeds. On any exception, including the
    ''' missing-file case thrown below, the Catch shows the error and the function ends without
    ''' assigning its result, so the caller receives the default value of Theme.
    ''' </summary>
    Public Function GetThemeFromFile(ByVal sPath As String) As Theme
        Try
            ' Check to see if the file exists
            If File.Exists(sPath) = False Then
                Trace.WriteLine("(GetTHemeFromFile; XMLPath doesn't exist)")
                Trace.Flush()
                ' Thrown inside the Try, so the caller sees this only as a message box, not as an
                ' exception.
                Throw New FileNotFoundException("The XML file wasn't found. Path:" & vbNewLine & sPath)
            End If
            Dim myTheme As New Theme
            Dim theXMLDoc As New XmlDocument
            ' With no resolver, the loader does not fetch external DTDs or entities that the file
            ' refers to.
            theXMLDoc.XmlResolver = Nothing
            theXMLDoc.Load(sPath)
            ' If the file has no root element, this is Nothing and the next line fails, which
            ' lands in the Catch.
            Dim theElement As XmlNode = theXMLDoc.DocumentElement
            ' Width and height stay 0 when the root has no size attributes.
            Dim width As Integer = 0
            Dim height As Integer = 0
            If theElement.Attributes.Count > 0 Then
                For i As Integer = 0 To theElement.Attributes.Count - 1
                    Dim current As XmlAttribute = theElement.Attributes(i)
                    ' Names are lowercased and passed through DataManager.RemoveSpecialCharacters
                    ' before matching, so case does not matter. When two aliases of one setting
                    ' both appear, the later attribute wins.
                    Dim sVarName As String = current.Name.ToLower
                    DataManager.RemoveSpecialCharacters(sVarName)
                    Select Case sVarName
                        Case "backgroundcolor", "background-color", "background_color", "bgcolor", "bg-color", "bg_color"
                            myTheme.FormBackgroundColor = current.InnerText
                        Case "usebackgroundimage", "use-background-image", "use_background_image", "usebgimage", "use-bg-image", "use_bg_image"
                            ' A property passed to TryParse is written back, so text other than
                            ' true or false leaves UseBackgroundImage False.
                            Boolean.TryParse(current.InnerText, myTheme.UseBackgroundImage)
                        Case "formwidth", "form-width", "form_width", "width"
                            ' A non-numeric value sets width to 0, because TryParse writes 0 when
                            ' it fails.
                            Integer.TryParse(current.InnerText, width)
                        Case "formheight", "form-height", "form_height", "height"
                            Integer.TryParse(current.InnerText, height)
                    End Select
                Next
            End If
            ' Negative sizes are clamped to 0; for example, width="-50" height="300" gives a
            ' FormSize of 0 by 300.
            If width <= 0 Then width = 0
            If height <= 0 Then height = 0
            myTheme.FormSize = New Size(width, height)


            ' Only child nodes whose names match a case below are used; comments, text and unknown
            ' elements fall through untouched. Repeated elements of the same kind are applied in
            ' document order, each starting from what the earlier one left.
            For i As Integer = 0 To theElement.ChildNodes.Count - 1
                Dim sChildName As String = theElement.ChildNodes(i).Name.ToLower
                DataManager.RemoveSpecialCharacters(sChildName)
                Select Case sChildName
                    Case "clock"
                        ' The clock position starts from the Theme's current location, so an
                        ' omitted or unparseable coordinate keeps that value instead of becoming
                        ' 0.
                        Dim iClockX As Integer = myTheme.ClockLocation.X
                        Dim iClockY As Integer = myTheme.ClockLocation.Y
                        For j As Integer = 0 To theElement.ChildNodes(i).Attributes.Count - 1
                            Dim current As XmlAttribute = theElement.ChildNodes(i).Attributes(j)
                            Dim sVarName As String = current.Name.ToLower
                            DataManager.RemoveSpecialCharacters(sVarName)
                            Select Case sVarName
                                Case "hoursminutescolor"
                                    ' Colors are stored as the raw attribute text; nothing here
                                    ' checks that they name valid colors.
                                    myTheme.ClockHoursMinutesColor = current.InnerText
                                Case "secondscolor", "secondscolour"
                                    myTheme.ClockSecondsColor = current.InnerText
                                Case "ampmcolor", "ampmcolour"
                                    myTheme.ClockAMPMColor = current.InnerText
                                Case "locationx", "x"
                                    If Integer.TryParse(current.InnerText, iClockX) = False Then iClockX = myTheme.ClockLocation.X
                                Case "locationy", "y"
                                    If Integer.TryParse(current.InnerText, iClockY) = False Then iClockY = myTheme.ClockLocation.Y
                            End Select
                        Next
                        myTheme.ClockLocation = New Point(iClockX, iClockY)
                    Case "icon", "iconbox", "picture", "picturebox"
                        ' Icon size and position also start from the Theme's current values, so
                        ' omitted attributes leave them unchanged.
                        Dim width_, height_, x_, y_ As Integer
                        With myTheme
                            width_ = .IconSize.Width
                            height_ = .IconSize.Height
                            x_ = .IconLocation.X
                            y_ = .IconLocation.Y
                        End With
                        For j As Integer = 0 To theElement.ChildNodes(i).Attributes.Count - 1
                            Dim current As XmlAttribute = theElement.ChildNodes(i).Attributes(j)
                            Dim sVarName As String = current.Name.ToLower
                            DataManager.RemoveSpecialCharacters(sVarName)
                            Select Case sVarName
                                Case "width"
                                    If Integer.TryParse(current.InnerText, width_) = False Then width_ = myTheme.IconSize.Width
                                Case "height"
                                    If Integer.TryParse(current.InnerText, height_) = False Then height_ = myTheme.IconSize.Height
                                Case "locationx", "x"
                                    If Integer.TryParse(current.InnerText, x_) = False Then x_ = myTheme.IconLocation.X
                                Case "locationy", "y"
                                    If Integer.TryParse(current.InnerText, y_) = False Then y_ = myTheme.IconLocation.Y
                            End Select
                        Next
                        ' A negative width or height reverts to the current icon size, while 0 is
                        ' accepted; for example, width="-3" height="0" keeps the old width and
                        ' sets the height to 0. Negative coordinates are kept as given.
                        If width_ <= -1 Then width_ = myTheme.IconSize.Width
                        If height_ <= -1 Then height_ = myTheme.IconSize.Height
                        myTheme.IconSize = New Size(width_, height_)
                        myTheme.IconLocation = New Point(x_, y_)
                    Case "button"
                        ' Each button element builds a fresh ButtonStyle; -1 marks a size or
                        ' coordinate that the file did not give.
                        Dim button As New ButtonStyle
                        Dim sName As String = ""
                        ' Set the "not set" numbers to -1
                        Dim x = -1, y = -1, width_ = -1, height_ = -1
                        For j As Integer = 0 To theElement.ChildNodes(i).Attributes.Count - 1
                            Dim current = theElement.ChildNodes(i).Attributes(j)
                            Dim sAttribName As String = current.Name.ToLower
                            DataManager.RemoveSpecialCharacters(sAttribName)
                            Select Case sAttribName
                                Case "name", "id" : sName = current.InnerText.ToLower
                                Case "backcolor", "bgcolor", "backcolour", "bgcolour" : button.BackColor = current.InnerText
                                Case "mouseoverbackcolor", "mouseoverbgcolor", "mouseoverbackcolour", "mouseoverbgcolour" : button.MouseOverBGColor = current.InnerText
                                Case "textcolor", "textcolour" : button.TextColor = current.InnerText
                                Case "bordercolor", "bordercolour" : button.BorderColor = current.InnerText
                                Case "bordersize" : Integer.TryParse(current.InnerText, button.BorderSize)
                                Case "defaulttext", "text" : button.DefaultText = DataManager.ReplaceEscapedCharacters(current.InnerText, False)
                                Case "fontsize", "pt" : Single.TryParse(current.InnerText, button.FontSize)
                                ' A non-numeric width or height becomes 0 rather than -1, since
                                ' TryParse writes 0 on failure, whereas x and y are reset to -1
                                ' explicitly in that case.
                                Case "width" : Integer.TryParse(current.InnerText, width_)
                                Case "height" : Integer.TryParse(current.InnerText, height_)
                                Case "locationx", "x" : If Integer.TryParse(current.InnerText, x) = False Then x = -1
                                Case "locationy", "y" : If Integer.TryParse(current.InnerText, y) = False Then y = -1
                            End Select
                        Next
                        ' Any negative size collapses to -1, so width="-20" is stored the same as
                        ' an omitted width.
                        If width_ <= -1 Then width_ = -1
                        If height_ <= -1 Then height_ = -1
                        button.Size = New Size(width_, height_)
                        button.Location = New Point(x, y)
                        ' The cleaned name picks which Theme slot receives the style. An
                        ' unrecognized or missing name drops the style, and a later button with
                        ' the same name replaces an earlier one.
                        DataManager.RemoveSpecialCharacters(sName)
                        Select Case sName
                            Case "stop" : myTheme.StopButtonStyle = button
                            Case "alarms", "alarm", "alarmslist", "alarmlist" : myTheme.AlertsButtonStyle = button
                            Case "options", "option", "settings" : myTheme.OptionsButtonStyle = button
                            Case "clear" : myTheme.ClearButtonStyle = button
                        End Select
                    Case "textbox"
                        ' Textbox elements follow the same -1 convention for unset sizes and
                        ' coordinates as buttons.
                        Dim textbox As New TextBoxStyle
                        Dim sName As String = ""
                        ' Set the "not set" numbers to -1
                        Dim x = -1, y = -1, width_ = -1, height_ = -1
                        For j As Integer = 0 To theElement.ChildNodes(i).Attributes.Count - 1
                            Dim current As XmlAttribute = theElement.ChildNodes(i).Attributes(j)
                            Dim sAttribName As String = current.Name.ToLower
                            DataManager.RemoveSpecialCharacters(sAttribName)
                            Select Case sAttribName
                                Case "name", "id" : sName = current.InnerText.ToLower
                                ' Visible also accepts the aliases show and enabled; unparseable
                                ' text leaves it False, because the property is written back from
                                ' TryParse.
                                Case "visible", "show", "enabled" : Boolean.TryParse(current.InnerText, textbox.Visible)
                                Case "fontsize", "pt" : Single.TryParse(current.InnerText, textbox.FontSize)
                                Case "backcolor", "backcolour" : textbox.BackColor = current.InnerText
                                Case "textcolor", "textcolour" : textbox.TextColor = current.InnerText
                                Case "width" : Integer.TryParse(current.InnerText, width_)
                                Case "height" : Integer.TryParse(current.InnerText, height_)
                                Case "locationx", "x" : If Integer.TryParse(current.InnerText, x) = False Then x = -1
                                Case "locationy", "y" : If Integer.TryParse(current.InnerText, y) = False Then y = -1
                            End Select
                        Next
                        If width_ <= -1 Then width_ = -1
                        If height_ <= -1 Then height_ = -1
                        textbox.Size = New Size(width_, height_)
                        textbox.Location = New Point(x, y)
                        ' Here the name is only lowercased, not passed through
                        ' RemoveSpecialCharacters, before choosing the slot; unmatched names drop
                        ' the style.
                        Select Case sName
                            Case "music", "musicname", "uitxtmusicname" : myTheme.MusicTextBoxStyle = textbox
                            Case "messages", "uitxtmessages" : myTheme.MessagesTextBoxStyle = textbox
                        End Select
                End Select
            Next

            ' The theme takes its name from the folder holding the file; for example, a file
            ' inside a folder named Dark gives the ThemeName Dark.
            Dim info As New IO.FileInfo(sPath)
            myTheme.ThemeName = info.Directory.Name
            GetThemeFromFile = myTheme
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    ''' <summary>
    ''' Writes one root element carrying the form attributes, followed by Clock, Icon, four button
    ''' and two textbox children. XmlWriter.Create overwrites any existing file at sPath. Failures
    ''' are traced and shown but not rethrown, so the caller cannot tell whether the save succeeded.
    ''' </summary>
    Public Sub SaveThemeXML(ByVal myTheme As Theme, ByVal sPath As String)
        Dim oSettings As New Xml.XmlWriterSettings
        oSettings.Indent = True
        ' Each attribute goes on its own line, which keeps the long button and textbox elements
        ' readable.
        oSettings.NewLineOnAttributes = True
        Try
            Using myWriter As XmlWriter = XmlWriter.Create(sPath, oSettings)
                myWriter.WriteStartDocument()
                myWriter.WriteStartElement("theme")
                myWriter.WriteAttributeString("BackgroundColor", myTheme.FormBackgroundColor)
                myWriter.WriteAttributeString("UseBackgroundImage", myTheme.UseBackgroundImage.ToString)
                ' Numbers are passed straight to WriteAttributeString and turned into text by
                ' Visual Basic's implicit conversion.
                myWriter.WriteAttributeString("FormWidth", myTheme.FormSize.Width)
                myWriter.WriteAttributeString("FormHeight", myTheme.FormSize.Height)

                myWriter.WriteStartElement("Clock")
                myWriter.WriteAttributeString("HoursMinutesColor", myTheme.ClockHoursMinutesColor)
                myWriter.WriteAttributeString("SecondsColor", myTheme.ClockSecondsColor)
                myWriter.WriteAttributeString("AMPMColor", myTheme.ClockAMPMColor)
                ' The reader lowercases these names and passes them through
                ' RemoveSpecialCharacters before comparing them with its locationx and x cases, so
                ' any renamed attribute must still match after that step.
                myWriter.WriteAttributeString("Location-X", myTheme.ClockLocation.X)
                myWriter.WriteAttributeString("Location-Y", myTheme.ClockLocation.Y)
                myWriter.WriteEndElement()

                myWriter.WriteStartElement("Icon")
                myWriter.WriteAttributeString("Width", myTheme.IconSize.Width)
                myWriter.WriteAttributeString("Height", myTheme.IconSize.Height)
                myWriter.WriteAttributeString("Location-X", myTheme.IconLocation.X)
                myWriter.WriteAttributeString("Location-Y", myTheme.IconLocation.Y)
                myWriter.WriteEndElement()


                ' These names are among the aliases that the reader maps to the same Theme slots,
                ' so a saved file loads back into the same buttons.
                WriteButtonStyle(myWriter, myTheme.StopButtonStyle, "stop")
                WriteButtonStyle(myWriter, myTheme.AlertsButtonStyle, "alarms")
                WriteButtonStyle(myWriter, myTheme.OptionsButtonStyle, "options")
                WriteButtonStyle(myWriter, myTheme.ClearButtonStyle, "clear")

                WriteTextBoxStyle(myWriter, myTheme.MusicTextBoxStyle, "music")
                WriteTextBoxStyle(myWriter, myTheme.MessagesTextBoxStyle, "messages")

                ' Closes the root theme element opened above; the Using block then disposes the
                ' writer.
                myWriter.WriteEndElement()
                myWriter.WriteEndDocument()
                myWriter.Flush()
            End Using
        Catch ex As Exception
            Trace.WriteLine(ex.ToString)
            Trace.Flush()
            MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one button element for a style. The caller supplies the Name that GetThemeFromFile
    ''' uses to route the style back to its slot.
    ''' </summary>
    Private Sub WriteButtonStyle(ByVal writer As Xml.XmlWriter, ByVal style As ButtonStyle, ByVal sName As String)
        With writer
            .WriteStartElement("button")
            .WriteAttributeString("Name", sName)
            ' Empty text is omitted. Otherwise the text is escaped with ReplaceEscapedCharacters
            ' and True, the counterpart of the False call that the reader applies when loading.
            If style.DefaultText <> "" Then .WriteAttributeString("DefaultText", DataManager.ReplaceEscapedCharacters(style.DefaultText, True))
            ' A font size of 0 or less is left out, so loading keeps the ButtonStyle's initial
            ' font size.
            If style.FontSize > 0 Then .WriteAttributeString("FontSize", style.FontSize)
            .WriteAttributeString("BackColor", style.BackColor)
            .WriteAttributeString("MouseOverBackColor", style.MouseOverBGColor)
            .WriteAttributeString("TextColor", style.TextColor)
            .WriteAttributeString("BorderColor", style.BorderColor)
            .WriteAttributeString("BorderSize", style.BorderSize.ToString)
            ' A size or location of -1 is written as -1, which the reader again treats as not set.
            .WriteAttributeString("Width", style.Size.Width)
            .WriteAttributeString("Height", style.Size.Height)
            .WriteAttributeString("Location-X", style.Location.X)
            .WriteAttributeString("Location-Y", style.Location.Y)
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Writes one textbox element. Visible is always written, and its True or False text parses
    ''' back with Boolean.TryParse.
    ''' </summary>
    Private Sub WriteTextBoxStyle(ByVal writer As Xml.XmlWriter, ByVal style As TextBoxStyle, ByVal sName As String)
        With writer
            .WriteStartElement("textbox")
            .WriteAttributeString("Name", sName)
            .WriteAttributeString("Visible", style.Visible.ToString)
            ' As for buttons, a font size of 0 or less is omitted, so it is not written as an
            ' explicit value.
            If style.FontSize > 0 Then .WriteAttributeString("FontSize", style.FontSize)
            .WriteAttributeString("BackColor", style.BackColor)
            .WriteAttributeString("TextColor", style.TextColor)

            .WriteAttributeString("Width", style.Size.Width)
            .WriteAttributeString("Height", style.Size.Height)
            .WriteAttributeString("Location-X", style.Location.X)
            .WriteAttributeString("Location-Y", style.Location.Y)
            .WriteEndElement()
        End With
    End Sub
End Class

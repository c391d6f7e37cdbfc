' Localizes Windows Forms by replacing the Text and tooltips of tagged controls, menu items and
' toolbar buttons. LoadLangageXML parses a language file into the shared Modifications list.
' ApplyLanguage then walks a form's controls and main menu and looks up each tagged item by form
' name and control name. ResetLanguage walks the same tree and restores the text kept in each Tag
' as "text`tooltip". SaveDefaultLanguageXML writes the text currently shown on three forms in the
' layout the loader reads. All three walks skip items with no Tag, and per-item errors go to the
' trace log.
Imports System.Xml


Public Class LanguageDataManager
  ''' <summary>
  ''' Holds boxed Modification values in file order, filled by LoadLangageXML and read by
  ''' GetModification. It is shared by all forms, so loading a new file replaces the entries for
  ''' every form at once.
  ''' </summary>
  Public Shared Modifications As New ArrayList
  ''' <summary>
  ''' Folder of language files beside the executable. It ends in a backslash, so a file name can be
  ''' appended directly.
  ''' </summary>
  Private Shared _languagePath As String = Application.StartupPath & "\languages\"
  ''' <summary>
  ''' One translation entry: the form and control name it applies to, plus the replacement text and
  ''' tooltip. As a value type, a failed lookup returns an instance whose fields are all Nothing
  ''' rather than a null reference.
  ''' </summary>
  Public Structure Modification
    Private _form As String, _target As String, _text As String, _tip As String
    Public Sub New(ByVal formName As String, ByVal modificationTarget As String, ByVal newText As String, ByVal tip As String)
      _form = formName
      _target = modificationTarget
      _text = newText
      _tip = tip
    End Sub
    Public ReadOnly Property Form() As String
      Get
        Return _form
      End Get
    End Property
    Public ReadOnly Property Target() As String
      Get
        Return _target
      End Get
    End Property
    Public ReadOnly Property NewText() As String
      Get
        Return _text
      End Get
    End Property
    Public ReadOnly Property ToolTip() As String
      Get
        Return _tip
      End Get
    End Property
  End Structure 'Modification
  Public Shared ReadOnly Property LanguagePath() As String
    Get
      Return _languagePath
    End Get
  End Property
  ''' <summary>
  ''' Restores each tagged item's default text from its Tag. Tooltips are cleared first, so
  ''' afterwards only controls whose Tag carries a non-empty tooltip part have one. Menu entries are
  ''' reached through MainMenuStrip, because ToolStrip items are not child controls and the control
  ''' recursion never meets them.
  ''' </summary>
  Public Shared Sub ResetLanguage(ByVal frm As Form, ByVal tip As ToolTip)
    Try
      'reset ToolTips
      tip.RemoveAll()
      For i As Integer = 0 To frm.Controls.Count - 1
        ResetControlLanguage(frm.Controls.Item(i), tip)
      Next
      If frm.MainMenuStrip IsNot Nothing Then
        For i As Integer = 0 To frm.MainMenuStrip.Items.Count - 1
          ' Types are compared by full name, so only exact ToolStripMenuItem and ToolStripButton
          ' entries are handled; other item kinds, such as separators, match no case and are
          ' skipped.
          Select Case frm.MainMenuStrip.Items(i).GetType.ToString
            Case GetType(ToolStripMenuItem).ToString
              Dim s As ToolStripMenuItem = CType(frm.MainMenuStrip.Items(i), ToolStripMenuItem)
              ResetControlLanguage(s)
            Case GetType(ToolStripButton).ToString
              ResetControlLanguage(CType(frm.MainMenuStrip.Items(i), ToolStripButton))
          End Select
        Next
      End If
    Catch ex As Exception
      ' Only exceptions not caught by the per-item overloads reach this handler; they are logged
      ' with the form name and also shown to the user.
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "form=" & frm.Name)
      System.Diagnostics.Trace.Flush()
      MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Tag must hold the default text and tooltip separated by a backtick. For example, "Open`Open a
  ''' file" sets Text to "Open" and the tooltip to "Open a file", while "Close`" sets Text to
  ''' "Close" and sets no tooltip. A Tag without a backtick leaves the control unchanged, but its
  ''' children are still visited.
  ''' </summary>
  Private Shared Sub ResetControlLanguage(ByVal ctrl As Control, ByVal tip As ToolTip)
    Try
      If Not ctrl.Tag = Nothing Then
        If ctrl.Tag.ToString.Contains("`") Then
          ' Splitting a string that contains the separator yields at least two parts, so sp(1)
          ' exists. For "a`b`c", the text is "a", the tooltip is "b" and "c" is dropped.
          Dim sp() As String = Split(ctrl.Tag.ToString, "`")
          Dim t As String = DataManager.ReplaceEscapedCharacters(sp(0), False)
          Dim n As String = DataManager.ReplaceEscapedCharacters(sp(1), False)
          ctrl.Text = t
          If n <> "" Then tip.SetToolTip(ctrl, n)
        End If
      End If
      ' A ToolStrip's buttons are items, not child controls, so they are reset here. Only an exact
      ' ToolStrip matches, so a MenuStrip or StatusStrip is not expanded in this branch.
      Select Case ctrl.GetType.ToString
        Case GetType(ToolStrip).ToString
          Dim ts As ToolStrip = CType(ctrl, ToolStrip)
          If ts.Items.Count > 0 Then
            For i As Integer = 0 To ts.Items.Count - 1
              Select Case ts.Items(i).GetType.ToString
                Case GetType(ToolStripButton).ToString
                  Dim tb As ToolStripButton = CType(ts.Items(i), ToolStripButton)
                  ResetControlLanguage(tb)
              End Select
            Next
          End If
      End Select
      ' Recursion covers nested containers at any depth. Each call catches its own exceptions, so
      ' a failing child is logged and the loop moves on to its siblings.
      If ctrl.HasChildren Then
        For i As Integer = 0 To ctrl.Controls.Count - 1
          ResetControlLanguage(ctrl.Controls.Item(i), tip)
        Next
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "control=" & ctrl.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Uses the same Tag format as the control overload, but the tooltip goes to ToolTipText. When
  ''' the tooltip part is empty, ToolTipText keeps the value it already had.
  ''' </summary>
  Private Shared Sub ResetControlLanguage(ByVal item As ToolStripMenuItem)
    Try
      If Not item.Tag = Nothing Then
        If item.Tag.ToString.Contains("`") Then
          Dim sp() As String = Split(item.Tag.ToString, "`")
          Dim t As String = DataManager.ReplaceEscapedCharacters(sp(0), False)
          Dim n As String = DataManager.ReplaceEscapedCharacters(sp(1), False)
          item.Text = t
          If n <> "" Then item.ToolTipText = n
        End If
      End If
      ' Only submenu entries that are exactly ToolStripMenuItem are visited, which covers nested
      ' menus of any depth.
      If item.HasDropDownItems Then
        For s As Integer = 0 To item.DropDownItems.Count - 1
          Select Case item.DropDownItems(s).GetType.ToString
            Case GetType(ToolStripMenuItem).ToString
              Dim i As ToolStripMenuItem = CType(item.DropDownItems(s), ToolStripMenuItem)
              ResetControlLanguage(i)
          End Select
        Next
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "menuitem=" & item.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Leaf case for toolbar and menu-bar buttons, which have no drop-down items to visit.
  ''' </summary>
  Private Shared Sub ResetControlLanguage(ByVal item As ToolStripButton)
    Try
      If Not item.Tag = Nothing Then
        If item.Tag.ToString.Contains("`") Then
          Dim sp() As String = Split(item.Tag.ToString, "`")
          Dim t As String = DataManager.ReplaceEscapedCharacters(sp(0), False)
          Dim n As String = DataManager.ReplaceEscapedCharacters(sp(1), False)
          item.Text = t
          If n <> "" Then item.ToolTipText = n
        End If
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "toolbutton=" & item.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Applies to frm the loaded entries whose form name matches frm.Name. Tagged items with no
  ''' matching entry, or whose entry has empty text or an empty tooltip, keep their current value
  ''' for that part. With an empty list it only logs.
  ''' </summary>
  Public Shared Sub ApplyLanguage(ByVal frm As Form, ByVal tip As ToolTip)
    If Modifications.Count = 0 Then
      ' no modifications
      System.Diagnostics.Trace.WriteLine("(ApplyLanguage; No language modifications found." & vbNewLine & _
                                         vbTab & "form=" & frm.Name & ")")
      System.Diagnostics.Trace.Flush()
    Else
      For i As Integer = 0 To frm.Controls.Count - 1
        Dim c As Control = frm.Controls.Item(i)
        ' A ToolStrip placed directly on the form is handled only through its ToolStripButton
        ' items; the strip itself is not looked up. Every other control, including a MenuStrip,
        ' takes the Control overload.
        Select Case c.GetType.ToString
          Case GetType(ToolStrip).ToString
            Dim ts As ToolStrip = CType(c, ToolStrip)
            If ts.Items.Count > 0 Then
              For t As Integer = 0 To ts.Items.Count - 1
                Select Case ts.Items(t).GetType.ToString
                  Case GetType(ToolStripButton).ToString
                    Dim tb As ToolStripButton = CType(ts.Items(t), ToolStripButton)
                    ApplyToControl(frm.Name, tb)
                End Select
              Next
            End If
          Case Else
            ApplyToControl(frm.Name, c, tip)
        End Select
      Next
      ' ToolStripMenuItem and ToolStripButton entries of the main menu are handled here. Menu
      ' items' drop-down items are handled recursively.
      If frm.MainMenuStrip IsNot Nothing Then
        For i As Integer = 0 To frm.MainMenuStrip.Items.Count - 1
          Select Case frm.MainMenuStrip.Items(i).GetType.ToString
            Case GetType(ToolStripMenuItem).ToString
              Dim t As ToolStripMenuItem = CType(frm.MainMenuStrip.Items(i), ToolStripMenuItem)
              ApplyToControl(frm.Name, t)
            Case GetType(ToolStripButton).ToString
              ApplyToControl(frm.Name, CType(frm.MainMenuStrip.Items(i), ToolStripButton))
          End Select
        Next
      End If
    End If
  End Sub
  ''' <summary>
  ''' Looks up one entry per tagged control, then recurses into children with the same ToolStrip
  ''' split as ApplyLanguage. FormName stays the top-level form's name throughout, so a nested
  ''' control is matched by that form plus its own Name, whatever its parent is.
  ''' </summary>
  Private Shared Sub ApplyToControl(ByVal FormName As String, ByVal ctrl As Control, ByVal tip As ToolTip)
    Try
      If Not ctrl.Tag Is Nothing Then
        Dim mod1 As Modification = GetModification(FormName, ctrl.Name)
        ' Form is Nothing in the not-found result of GetModification. VB string comparison treats
        ' Nothing and "" as equal, so a matched entry with an empty form name is handled the same
        ' way.
        If mod1.Form <> Nothing Then
          ' An empty text keeps the current Text, so a language file can change only a tooltip by
          ' giving an element with no content.
          If mod1.NewText <> "" Then ctrl.Text = DataManager.ReplaceEscapedCharacters(mod1.NewText, False)
          If mod1.ToolTip <> "" Then tip.SetToolTip(ctrl, DataManager.ReplaceEscapedCharacters(mod1.ToolTip, False))
        End If
      End If
      If ctrl.HasChildren Then
        For i As Integer = 0 To ctrl.Controls.Count - 1
          Dim c As Control = ctrl.Controls.Item(i)
          Select Case c.GetType.ToString
            Case GetType(ToolStrip).ToString
              Dim ts As ToolStrip = CType(c, ToolStrip)
              If ts.Items.Count > 0 Then
                For t As Integer = 0 To ts.Items.Count - 1
                  Select Case ts.Items(t).GetType.ToString
                    Case GetType(ToolStripButton).ToString
                      Dim tb As ToolStripButton = CType(ts.Items(t), ToolStripButton)
                      ApplyToControl(FormName, tb)
                  End Select
                Next
              End If
            Case Else
              ApplyToControl(FormName, c, tip)
          End Select
        Next
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & _
                                         "form=" & FormName & vbNewLine & _
                                         vbTab & "control=" & ctrl.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Menu entries are looked up like controls; submenus are reached recursively through
  ''' DropDownItems.
  ''' </summary>
  Private Shared Sub ApplyToControl(ByVal formName As String, ByVal item As ToolStripMenuItem)
    Try
      If Not item.Tag Is Nothing Then
        Dim mod1 As Modification = GetModification(formName, item.Name)
        If mod1.Form <> Nothing Then
          If mod1.NewText <> "" Then item.Text = DataManager.ReplaceEscapedCharacters(mod1.NewText, False)
          If mod1.ToolTip <> "" Then item.ToolTipText = DataManager.ReplaceEscapedCharacters(mod1.ToolTip, False)
        End If
      End If
      If item.HasDropDownItems Then
        For s As Integer = 0 To item.DropDownItems.Count - 1
          Select Case item.DropDownItems(s).GetType.ToString
            Case GetType(ToolStripMenuItem).ToString
              Dim i As ToolStripMenuItem = CType(item.DropDownItems(s), ToolStripMenuItem)
              ApplyToControl(formName, i)
          End Select
        Next
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & _
                                         "form=" & formName & vbNewLine & _
                                         vbTab & "control=" & item.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  Private Shared Sub ApplyToControl(ByVal formName As String, ByVal item As ToolStripButton)
    Try
      If Not item.Tag Is Nothing Then
        Dim mod1 As Modification = GetModification(formName, item.Name)
        If mod1.Form <> Nothing Then
          If mod1.NewText <> "" Then item.Text = DataManager.ReplaceEscapedCharacters(mod1.NewText, False)
          If mod1.ToolTip <> "" Then item.ToolTipText = DataManager.ReplaceEscapedCharacters(mod1.ToolTip, False)
        End If
      End If
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & _
                                         "form=" & formName & vbNewLine & _
                                         vbTab & "control=" & item.Name)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Linear scan of Modifications comparing lowercased names. For example, an entry for form
  ''' "mainform" and target "BTNOK" matches a call with "MainForm" and "btnOk". And does not
  ''' short-circuit, so both comparisons run for each entry.
  ''' </summary>
  Private Shared Function GetModification(ByVal FormName As String, ByVal Target As String) As Modification
    For x As Integer = 0 To Modifications.Count - 1
      Dim mod1 As Modification = CType(Modifications.Item(x), Modification)
      ' The entry's target must equal the control name, ignoring case, and the first such entry in
      ' file order wins.
      If mod1.Target.ToLower = Target.ToLower And mod1.Form.ToLower = FormName.ToLower Then
        Return mod1
      End If
    Next
    ' Not-found result with all four fields Nothing, which callers detect through the Form check.
    Return New Modification(Nothing, Nothing, Nothing, Nothing)
  End Function
  ''' <summary>
  ''' Parses a language file into Modifications. The root's child elements are forms with a name
  ''' attribute, and each holds control, menuitem or toolbutton elements. The element kind only
  ''' decides whether an entry is read, since lookup uses form and target alone. For example,
  ''' &lt;control Name="btnOK" ToolTip="Confirm"&gt;OK&lt;/control&gt; inside form "MainForm" yields
  ''' (MainForm, btnOK, OK, Confirm).
  ''' </summary>
  Public Shared Sub LoadLangageXML(ByVal sPath As String)
    ' Cleared before the Try, so a file that fails to load leaves the list empty or holding only
    ' the entries read before the error.
    Modifications.Clear()
    Try
      Dim xml As New XmlDocument
      ' With no resolver, external DTDs and entities referenced by the file are not fetched during
      ' Load.
      xml.XmlResolver = Nothing
      xml.Load(sPath)
      Dim node As XmlNode = xml.DocumentElement

      For i As Integer = 0 To node.ChildNodes.Count - 1
        ' A comment under the root has no attributes and holds no form.
        If node.ChildNodes(i).NodeType <> XmlNodeType.Element Then Continue For
        Dim formName, target, text, tip As String
        ' Reset for each form element, so a form without a name attribute gets an empty form name
        ' rather than the previous form's name.
        formName = "" : target = "" : text = "" : tip = ""

        'tag attributes
        For a As Integer = 0 To node.ChildNodes(i).Attributes.Count - 1
          Dim xa = node.ChildNodes(i).Attributes(a)
          ' Attribute names are lowercased before matching, so Name, NAME and name are all
          ' accepted; this is how the writer's capitalized attributes load back.
          Dim xatt As String = xa.Name.ToLower
          DataManager.RemoveSpecialCharacters(xatt)
          Select Case xatt
            Case "name"
              formName = xa.InnerText
            Case Else : Continue For
          End Select
        Next
        For n As Integer = 0 To node.ChildNodes(i).ChildNodes.Count - 1
          Dim entry As XmlNode = node.ChildNodes(i).ChildNodes(n)
          Dim entryName As String = entry.Name.ToLower
          DataManager.RemoveSpecialCharacters(entryName)
          Select Case entryName 'element
            Case "control", "menuitem", "toolbutton" 'tag element
              '  <control>, <menuitem>, <toolbutton>
              ' An element with no name or tooltip attribute leaves them empty.
              target = "" : tip = ""
              For a As Integer = 0 To entry.Attributes.Count - 1 'tag attributes
                Dim xa = entry.Attributes(a)
                Dim att As String = xa.Name.ToLower
                DataManager.RemoveSpecialCharacters(att)
                Select Case att
                  Case "name", "id"
                    ' element attributes
                    ' name=
                    target = xa.InnerText
                  Case "tooltip", "tool", "tip"
                    ' tooltip=
                    tip = xa.InnerText
                  Case Else : Continue For
                End Select
              Next
              ' element
              text = entry.InnerText
              ' InnerText joins all text inside the element, so an empty element gives empty text,
              ' which the apply step treats as keeping the current Text.
              Modifications.Add(New Modification(formName, target, text, tip))
            Case Else 'element
              ' <!--commented-->
              Continue For
          End Select
        Next
      Next
    Catch ex As Exception
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "path=" & sPath)
      System.Diagnostics.Trace.Flush()
      MessageBox.Show("Error: " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub
  ''' <summary>
  ''' Writes the text and tooltips currently shown on MainForm, AlarmsForm and OptionsForm in the
  ''' layout LoadLangageXML reads. It reads live values, so calling it after ApplyLanguage writes
  ''' the applied translation rather than the default text.
  ''' </summary>
  Public Shared Sub SaveDefaultLanguageXML(ByVal sPath As String)
    Dim xws As New XmlWriterSettings
    xws.Indent = True
    xws.NewLineOnAttributes = False
    Try
      Using writer As XmlWriter = XmlWriter.Create(sPath, xws)
        With writer
          .WriteStartDocument()
          .WriteStartElement("language")
          .WriteStartElement("form")
          .WriteAttributeString("name", "MainForm")
          WriteLanguageModifications(writer, MainForm, MainForm.ToolTip1)
          .WriteEndElement()
          .WriteStartElement("form")
          .WriteAttributeString("name", "AlarmsForm")
          WriteLanguageModifications(writer, AlarmsForm, AlarmsForm.ToolTip1)
          .WriteEndElement()
          .WriteStartElement("form")
          .WriteAttributeString("name", "OptionsForm")
          WriteLanguageModifications(writer, OptionsForm, OptionsForm.ToolTip1)
          .WriteEndElement()
          .WriteEndElement()
          .WriteEndDocument()
          .Flush()
        End With
      End Using
    Catch ex As Exception
      ' Errors here go to the log. The caller gets no message and may be left with a partial file.
      System.Diagnostics.Trace.WriteLine(ex.ToString & vbNewLine & vbTab & "path=" & sPath)
      System.Diagnostics.Trace.Flush()
    End Try
  End Sub
  ''' <summary>
  ''' Follows the same order as ApplyLanguage: controls from the Controls tree first, then main-menu
  ''' entries, so entries appear in the file in that order.
  ''' </summary>
  Private Shared Sub WriteLanguageModifications(ByVal writer As XmlWriter, ByVal frm As Form, ByVal tip As ToolTip)
    For i As Integer = 0 To frm.Controls.Count - 1
      WriteLanguageModification(writer, frm.Controls.Item(i), tip)
    Next
    If frm.MainMenuStrip IsNot Nothing Then
      For i As Integer = 0 To frm.MainMenuStrip.Items.Count - 1
        Select Case frm.MainMenuStrip.Items(i).GetType.ToString
          Case GetType(ToolStripMenuItem).ToString
            Dim m As ToolStripMenuItem = CType(frm.MainMenuStrip.Items(i), ToolStripMenuItem)
            WriteLanguageModification(writer, m)
          Case GetType(ToolStripButton).ToString
            Dim t As ToolStripButton = CType(frm.MainMenuStrip.Items(i), ToolStripButton)
            WriteLanguageModification(writer, t)
        End Select
      Next
    End If
  End Sub
  ''' <summary>
  ''' Writes an element only for a tagged control, but visits the children of every control, so
  ''' tagged controls inside untagged containers are still written.
  ''' </summary>
  Private Shared Sub WriteLanguageModification(ByVal writer As XmlWriter, ByVal ctrl As Control, ByVal tip As ToolTip)
    If ctrl.Tag IsNot Nothing Then
      With writer
        .WriteStartElement("control")
        .WriteAttributeString("Name", ctrl.Name)
        ' GetToolTip returns an empty string for a control with no tooltip, so the attribute is
        ' always written. ReplaceEscapedCharacters is called with True here, while the load and
        ' apply paths call it with False.
        .WriteAttributeString("ToolTip", DataManager.ReplaceEscapedCharacters(tip.GetToolTip(ctrl), True))
        .WriteString(DataManager.ReplaceEscapedCharacters(ctrl.Text, True))
        .WriteEndElement()
      End With
    End If
    ' Only an exact ToolStrip has its buttons written here. A ToolStrip met in the child loop
    ' below has its buttons written, but is not itself passed to this overload.
    Select Case ctrl.GetType.ToString
      Case GetType(ToolStrip).ToString
        Dim s As ToolStrip = CType(ctrl, ToolStrip)
        If s.Items.Count > 0 Then
          For i As Integer = 0 To s.Items.Count - 1
            Select Case s.Items(i).GetType.ToString
              Case GetType(ToolStripButton).ToString
                Dim t As ToolStripButton = CType(s.Items(i), ToolStripButton)
                WriteLanguageModification(writer, t)
            End Select
          Next
        End If
    End Select
    If ctrl.HasChildren Then
      For i As Integer = 0 To ctrl.Controls.Count - 1
        Dim c As Control = ctrl.Controls(i)
        Select Case c.GetType.ToString
          Case GetType(ToolStrip).ToString
            Dim ts As ToolStrip = CType(c, ToolStrip)
            If ts.Items.Count > 0 Then
              For t As Integer = 0 To ts.Items.Count - 1
                Select Case ts.Items(t).GetType.ToString
                  Case GetType(ToolStripButton).ToString
                    Dim tb As ToolStripButton = CType(ts.Items(t), ToolStripButton)
                    WriteLanguageModification(writer, tb)
                End Select
              Next
            End If
          Case Else
            WriteLanguageModification(writer, c, tip)
        End Select
      Next
    End If
  End Sub
  Private Shared Sub WriteLanguageModification(ByVal writer As XmlWriter, ByVal item As ToolStripMenuItem)
    If Not item.Tag Is Nothing Then
      With writer
        .WriteStartElement("menuitem")
        .WriteAttributeString("Name", item.Name)
        Dim t As String
        ' A Nothing ToolTipText is written as an empty attribute value.
        If Not item.ToolTipText Is Nothing Then
          t = item.ToolTipText
        Else : t = ""
        End If
        .WriteAttributeString("ToolTip", DataManager.ReplaceEscapedCharacters(t, True))
        .WriteString(DataManager.ReplaceEscapedCharacters(item.Text, True))
        .WriteEndElement()
      End With
    End If
    If item.HasDropDownItems Then
      For i As Integer = 0 To item.DropDownItems.Count - 1
        Select Case item.DropDownItems(i).GetType.ToString
          Case GetType(ToolStripMenuItem).ToString
            Dim m As ToolStripMenuItem = CType(item.DropDownItems(i), ToolStripMenuItem)
            WriteLanguageModification(writer, m)
        End Select
      Next
    End If
  End Sub
  ''' <summary>
  ''' Toolbar buttons are written as toolbutton elements, which the loader reads into the same kind
  ''' of entry as control elements.
  ''' </summary>
  Private Shared Sub WriteLanguageModification(ByVal writer As XmlWriter, ByVal item As ToolStripButton)
    If Not item.Tag Is Nothing Then
      With writer
        .WriteStartElement("toolbutton")
        .WriteAttributeString("Name", item.Name)
        Dim t As String
        If Not item.ToolTipText Is Nothing Then
          t = item.ToolTipText
        Else : t = ""
        End If
        .WriteAttributeString("ToolTip", DataManager.ReplaceEscapedCharacters(t, True))
        .WriteString(DataManager.ReplaceEscapedCharacters(item.Text, True))
        .WriteEndElement()
      End With
    End If
  End Sub
End Class

' Runs a tabbed editor in which each tab pairs a rich text box with a web browser preview, and
' every edit is written straight to disk before the HTML preview reloads. Four public lists
' (Files, RichTextBoxes, WebBrowsers, SplitContainers) run parallel to the tab pages, so index i
' in each list refers to the same tab. CurrentIndex chooses the entry that SaveText, the click and
' key handlers and the context menu act on. NewDoc and OpenDoc add the path to Files first and
' then build the page through NewPage, whose text box builders read the last entry of Files.
' Settings are read from a text file at load, pushed to existing boxes by SettingsChanged and
' written back on close, while typing "<" starts a tag completion mode shared with a separate
' autocomplete form.
Imports System.IO
Public Class TabControlForm

#Region "Variables"
    ''' <summary>
    ''' Full paths, one per tab in tab order. NewTextBox and OpenTextBox read the last entry, so a
    ''' path must be added before its page is built.
    ''' </summary>
    Public Files As New List(Of String)
    ''' <summary>
    ''' These three lists are filled by NewPage and its helpers in the same order as the tab pages.
    ''' CloseTab removes the same index from all of them, and CloseAll clears them together.
    ''' </summary>
    Public RichTextBoxes As New List(Of RichTextBox)
    Public WebBrowsers As New List(Of WebBrowser)
    Public SplitContainers As New List(Of SplitContainer)


    Public ListClass As New FilesListClass()
    ''' <summary>
    ''' Index into the four lists and the tab pages. Tab selection sets it, and NewDoc and OpenDoc
    ''' move it across every box while saving.
    ''' </summary>
    Public CurrentIndex As Integer
    ''' <summary>
    ''' Starts True and is cleared by the first NewDoc or OpenDoc. Until then, SaveText writes
    ''' nothing.
    ''' </summary>
    Dim IsLoading As Boolean = True

    Public Settings As New ProgramSettingsClass()
    ''' <summary>
    ''' Completion state: on from a typed "&lt;" until cancelled. The length and the char list both
    ''' count characters typed since then, and TurnOffAutoComplete resets all three together.
    ''' </summary>
    Public AutoCompleteOn As Boolean = False
    Public AutoCompleteTypedTextLength As Integer = 0
    Public AutoCompleteTypedCharList As New List(Of Char)

    Dim FileTypes As Array = {".css", ".txt"}
#End Region

#Region "Settings"
    ''' <summary>
    ''' Reads ProgramSettings.txt from the working directory, one value per line: back color name
    ''' (or hex ARGB), fore color name (or hex ARGB), word wrap, font family, font size,
    ''' refresh-on-css, reload-on-click, save settings, vertical split. A missing line or a bad
    ''' value drops every setting back to the defaults.
    ''' </summary>
    Private Sub LoadSettings()
        ' When the file is missing, Settings keeps its defaults, and the window title is still set
        ' below.
        If File.Exists("ProgramSettings.txt") Then
            Try
                Dim StrRead As New StreamReader("ProgramSettings.txt")
                ' Every line is read first, so a file with fewer than nine lines throws on the
                ' first missing index, and the Catch below resets to defaults.
                Dim TextOflines As New List(Of String)

                While StrRead.EndOfStream = False
                    TextOflines.Add(StrRead.ReadLine())
                End While
                StrRead.Close()

                ' A name that Color.FromName knows, such as "Black", is used as a named color.
                ' Anything else is parsed as base-16 ARGB, so "FFFFFFFF" gives -1, which is opaque
                ' white. Text that is neither throws a FormatException.
                Dim ToColor = Function(Name As String) If(Color.FromName(Name).IsKnownColor, Color.FromName(Name), Color.FromArgb(Convert.ToInt32(Name, 16)))
                Settings.BackColor = ToColor(TextOflines(0))
                Settings.ForeColor = ToColor(TextOflines(1))
                ' CBool on a string accepts "True"/"False" or a numeric string. Any other text
                ' throws, and the Catch resets every setting.
                Settings.WordWrap = CBool(TextOflines(2))
                Settings.FontFamily = New FontFamily(TextOflines(3))
                Settings.FontSize = CSng(TextOflines(4))
                Settings.RefreshHTMLOnCssChange = CBool(TextOflines(5))
                Settings.ReloadOnClick = CBool(TextOflines(6))
                Settings.SaveSettings = CBool(TextOflines(7))
                ' Needs an Orientation member name such as "Vertical" or "Horizontal". The parsed
                ' value is applied to each split container's Orientation.
                Settings.VerticalSplit = [Enum].Parse(GetType(Orientation), TextOflines(8))
            Catch ex As Exception
                Settings = New ProgramSettingsClass()
            End Try

        End If
        Me.Text = "HTML Live View" & " - " & Settings.Version
    End Sub

    ''' <summary>
    ''' Pushes the current Settings onto every existing box and split container. Boxes built later
    ''' pick the values up in SetupTextBox, and containers pick them up in NewPage. The zoom factor
    ''' is reset to 1 so the new font size shows unscaled.
    ''' </summary>
    Public Sub SettingsChanged()
        For Each instance In RichTextBoxes
            instance.BackColor = Settings.BackColor
            instance.ForeColor = Settings.ForeColor
            instance.WordWrap = Settings.WordWrap
            instance.Font = New Font(Settings.FontFamily, Settings.FontSize)
            instance.ZoomFactor = 1
        Next
        For Each instance In SplitContainers
            instance.Orientation = Settings.VerticalSplit
        Next
    End Sub
#End Region

#Region "New/Open"
    ''' <summary>
    ''' Builds one tab: a split container with the text box in Panel1 and a browser in Panel2. Only
    ''' an ".html" extension gets the HTML template and a visible, docked browser. Every other file
    ''' gets a plain box and a hidden browser, which is still added to WebBrowsers so the indexes
    ''' stay aligned.
    ''' </summary>
    Private Sub NewPage(ByVal File As String, ByVal IsNew As Boolean)
        Dim tabpage As New TabPage()
        tabpage.Text = Path.GetFileName(File)
        tabpage.BackColor = Color.FromKnownColor(KnownColor.Control)

        Dim SplitContainer As New SplitContainer
        SplitContainer.Dock = DockStyle.Fill
        ' Computed from the container's own width before it is docked into the page, not from the
        ' tab's final width.
        SplitContainer.SplitterDistance = SplitContainer.Size.Width / 2
        SplitContainer.SplitterWidth = 4
        SplitContainer.Orientation = Settings.VerticalSplit
        ' Added before the text box and browser are created, so all four lists gain their entries
        ' for this tab during this one call.
        SplitContainers.Add(SplitContainer)

        Select Case Path.GetExtension(File)
            Case ".html"
                If IsNew = True Then
                    SplitContainer.Panel1.Controls.Add(NewTextBox(False))
                Else
                    SplitContainer.Panel1.Controls.Add(OpenTextBox(False))
                End If
                SplitContainer.Panel2.Controls.Add(CreateNewWebBrowser(True))

                tabpage.Controls.Add(SplitContainer)
                FilesTabControl.TabPages.Add(tabpage)
            Case Else
                If IsNew = True Then
                    SplitContainer.Panel1.Controls.Add(NewTextBox(True))
                Else
                    SplitContainer.Panel1.Controls.Add(OpenTextBox(True))
                End If
                SplitContainer.Panel2.Controls.Add(CreateNewWebBrowser(False))

                tabpage.Controls.Add(SplitContainer)
                FilesTabControl.TabPages.Add(tabpage)
        End Select
    End Sub

    ''' <summary>
    ''' Applies Settings to a fresh box. If anything throws, such as building the Font from a bad
    ''' family or size, Settings is replaced with defaults and the box is built again from those.
    ''' </summary>
    Private Function SetupTextBox() As RichTextBox
        Try
            Dim TextBox As New RichTextBox()
            TextBox.AcceptsTab = True
            TextBox.AutoWordSelection = True
            TextBox.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            TextBox.AllowDrop = True
            TextBox.BackColor = Settings.BackColor
            TextBox.ForeColor = Settings.ForeColor
            TextBox.WordWrap = Settings.WordWrap
            TextBox.Font = New Font(Settings.FontFamily, Settings.FontSize)

            Return TextBox
        Catch ex As Exception
            Settings = New ProgramSettingsClass()
            Return SetupTextBox()
        End Try
    End Function

    ''' <summary>
    ''' Dock True gives an empty box for non-HTML files, and False fills it with the HTML template.
    ''' Both values dock the box to fill its panel. Handlers are attached only after the text is
    ''' set, so the template fill triggers no save.
    ''' </summary>
    Private Function NewTextBox(ByVal Dock As Boolean) As RichTextBox
        Dim TextBox As RichTextBox
        TextBox = SetupTextBox()

        If Dock = True Then
            TextBox.Dock = DockStyle.Fill
        Else
            TextBox.Dock = DockStyle.Fill

            TextBox.Text += "<!DOCTYPE html>" & vbNewLine
            TextBox.Text += "<html>" & vbNewLine
            TextBox.Text += "<head>" & vbNewLine
            TextBox.Text += vbTab & "<title> </title>" & vbNewLine
            TextBox.Text += "<meta http-equiv=""X-UA-Compatible"" content=""IE=9"" />" & vbNewLine
            ' The stylesheet name is the last Files entry without its extension plus "style.css",
            ' e.g. C:\site\index.html links indexstyle.css. This matches the file SetupHTMLProject
            ' creates next.
            TextBox.Text += "<link rel=""stylesheet"" type=""text/css"" href=""" & System.IO.Path.GetFileNameWithoutExtension(Files(Files.Count - 1)) & "style.css"" />" & vbNewLine
            TextBox.Text += "</head>" & vbNewLine
            TextBox.Text += "<body>" & vbNewLine
            TextBox.Text += vbTab & vbNewLine
            TextBox.Text += "</body>" & vbNewLine
            TextBox.Text += "</html>" & vbNewLine


        End If

        RichTextBoxes.Add(TextBox)
        AddHandler TextBox.TextChanged, AddressOf TextBox_TextChanged
        AddHandler TextBox.Click, AddressOf TextBox_Click
        AddHandler TextBox.KeyPress, AddressOf TextBox_KeyPress
        AddHandler TextBox.KeyDown, AddressOf TextBox_KeyDown
        AddHandler TextBox.DragEnter, AddressOf Files_DragEnter
        AddHandler TextBox.DragDrop, AddressOf Files_DragDrop

        Return TextBox
    End Function

    ''' <summary>
    ''' Loads the last entry of Files line by line and appends vbNewLine after each line, so the box
    ''' always ends with a line break. Both values of Dock load the file the same way.
    ''' </summary>
    Private Function OpenTextBox(ByVal Dock As Boolean) As RichTextBox
        Dim TextBox As RichTextBox
        TextBox = SetupTextBox()

        If Dock = True Then
            TextBox.Dock = DockStyle.Fill
            Dim sr As New StreamReader(Files(Files.Count - 1))
            While sr.EndOfStream = False
                TextBox.Text += sr.ReadLine & vbNewLine
            End While
            sr.Close()
        Else
            TextBox.Dock = DockStyle.Fill
            Dim sr As New StreamReader(Files(Files.Count - 1))
            While sr.EndOfStream = False
                TextBox.Text += sr.ReadLine & vbNewLine
            End While
            sr.Close()
        End If


        ' Registered with the same handlers as a new box, so opened files also save on every edit.
        RichTextBoxes.Add(TextBox)
        AddHandler TextBox.TextChanged, AddressOf TextBox_TextChanged
        AddHandler TextBox.Click, AddressOf TextBox_Click
        AddHandler TextBox.KeyPress, AddressOf TextBox_KeyPress
        AddHandler TextBox.KeyDown, AddressOf TextBox_KeyDown
        AddHandler TextBox.DragEnter, AddressOf Files_DragEnter
        AddHandler TextBox.DragDrop, AddressOf Files_DragDrop

        Return TextBox
    End Function

    ''' <summary>
    ''' The browser's built-in menu is turned off and replaced by the form's strip, which holds the
    ''' copy, paste, cut and open-in-browser items. A browser that won't be used stays hidden and
    ''' undocked but is still added to WebBrowsers.
    ''' </summary>
    Private Function CreateNewWebBrowser(ByVal WillBeUsed As Boolean) As WebBrowser
        Dim WebBrowser As New WebBrowser()
        WebBrowser.IsWebBrowserContextMenuEnabled = False
        WebBrowser.ContextMenuStrip = WebBrowserContextMenuStrip

        If WillBeUsed = False Then
            WebBrowser.Visible = False
        Else
            WebBrowser.Dock = DockStyle.Fill
        End If

        WebBrowsers.Add(WebBrowser)
        AddHandler WebBrowser.DocumentTitleChanged, AddressOf WebBrowser_DocumentTitleChanged
        Return WebBrowser
    End Function

    ''' <summary>
    ''' Must run after the HTML page's own NewPage, so that the page's template is built while the
    ''' .html is still the last entry of Files. The folder is cut at the machine's own separator:
    ''' C:\site\index.html adds C:\site\indexstyle.css, /site/index.html adds /site/indexstyle.css.
    ''' </summary>
    Private Sub SetupHTMLProject()
        If Path.GetExtension(Files(CurrentIndex)) = ".html" Then
            Dim Name As String = Path.GetFileNameWithoutExtension(Files(CurrentIndex))
            ' LastIndexOf returns -1 for a path without the separator, and Substring(0, -1) then
            ' throws.
            Dim Directory As String = Files(CurrentIndex).Substring(0, Files(CurrentIndex).LastIndexOf(Path.DirectorySeparatorChar))
            Dim CSSFile As String = Directory & Path.DirectorySeparatorChar & Name & "style.css"
            Files.Add(CSSFile)

            ' With IsNew True and a ".css" path, NewPage gives an empty, docked box and a hidden
            ' browser.
            NewPage(Files(Files.Count - 1), True)
            CurrentIndex = FilesTabControl.TabPages.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' A file already at the path is deleted, so the document starts from its template or empty.
    ''' The save loop below then recreates it from the box. The loop also rewrites every other open
    ''' tab's file from its box.
    ''' </summary>
    Public Sub NewDoc(ByVal File As String)
        FilesTabControl.Visible = True

        Files.Add(File)

        If System.IO.File.Exists(Files(Files.Count - 1)) = True Then
            System.IO.File.Delete(Files(Files.Count - 1))
        End If

        NewPage(Files(Files.Count - 1), True)
        ' Equals the new entry's index because NewPage adds exactly one tab page per entry in
        ' Files. SetupHTMLProject relies on this to read the new path.
        CurrentIndex = FilesTabControl.TabPages.Count - 1
        SetupHTMLProject()

        IsLoading = False
        ' Each box is saved to its own file while CurrentIndex points at it.
        For i = 0 To RichTextBoxes.Count - 1
            CurrentIndex = i
            TextBox_TextChanged(RichTextBoxes(i), EventArgs.Empty)
        Next

        ' Lands on the last tab, which is the companion CSS tab when an HTML project was set up.
        CurrentIndex = FilesTabControl.TabPages.Count - 1
        FilesTabControl.SelectedIndex = CurrentIndex

    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Dim SaveF As New SaveFileDialog
        SaveF.Filter = "HTMLS Files (*.html;*.css*;*.js;*.txt)|*.html;*.css;*.js;*.txt"
        SaveF.FileName = "*.html"
        SaveF.Title = "Choose a file to save to."
        Dim result As DialogResult = SaveF.ShowDialog()

        ' The "*.html" check catches the dialog returning its placeholder name unchanged.
        If result <> Windows.Forms.DialogResult.Cancel And SaveF.FileName <> "*.html" Then
            NewDoc(SaveF.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as NewDoc, but the file's contents are loaded and no companion stylesheet is
    ''' added. The loop still rewrites every open tab's file from its box.
    ''' </summary>
    Public Sub OpenDoc(ByVal File As String)
        FilesTabControl.Visible = True

        Files.Add(File)
        NewPage(Files(Files.Count - 1), False)

        CurrentIndex = FilesTabControl.TabPages.Count - 1
        IsLoading = False
        For i = 0 To RichTextBoxes.Count - 1
            CurrentIndex = i
            TextBox_TextChanged(RichTextBoxes(i), EventArgs.Empty)
        Next
        CurrentIndex = FilesTabControl.TabPages.Count - 1
        FilesTabControl.SelectedIndex = CurrentIndex
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim OpenF As New OpenFileDialog()

        OpenF.Filter = "HTMLS Files (*.html;*.css*;*.js;*.txt)|*.html;*.css;*.js;*.txt"
        OpenF.FileName = "*.html"
        OpenF.Title = "Choose a file to save to."
        OpenF.Multiselect = True
        Dim result As DialogResult = OpenF.ShowDialog()

        If result <> Windows.Forms.DialogResult.Cancel And OpenF.FileName <> "*.html" Then
            ' Each selected file is opened in turn, and each OpenDoc call runs its own save loop
            ' over all boxes.
            For Each File As String In OpenF.FileNames
                OpenDoc(File)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Also attached to every text box by NewTextBox and OpenTextBox. Any effect is allowed
    ''' whenever files are dragged in.
    ''' </summary>
    Private Sub Files_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FilesTabControl.DragEnter, Me.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub Files_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FilesTabControl.DragDrop, Me.DragDrop
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            Dim FileList() As String = e.Data.GetData(DataFormats.FileDrop)

            For Each Instance In FileList

                ' The extension is compared lowercased, so "INDEX.HTML" is accepted. Files with
                ' other extensions in the same drop are skipped.
                If Path.GetExtension(Instance).ToLower = ".html" Or Path.GetExtension(Instance).ToLower = ".css" Or Path.GetExtension(Instance).ToLower = ".js" Or Path.GetExtension(Instance).ToLower = ".txt" Then
                    OpenDoc(Instance)
                End If
            Next

        End If
    End Sub
#End Region

#Region "SaveText"
    ''' <summary>
    ''' Overwrites the file at CurrentIndex with the box's lines and writes a line terminator after
    ''' each one. An HTML file reloads its own browser. A CSS file reloads every HTML tab when
    ''' RefreshHTMLOnCssChange is on. Focus then returns to the current box.
    ''' </summary>
    Private Sub SaveText()
        If IsLoading = False Then
            Dim StrW As New StreamWriter(Files(CurrentIndex))

            For Each line In RichTextBoxes(CurrentIndex).Lines
                StrW.WriteLine(line)
            Next
            StrW.Close()

            If Path.GetExtension(Files(CurrentIndex)) = ".html" Then
                WebBrowsers(CurrentIndex).Navigate(Files(CurrentIndex))
            ElseIf Path.GetExtension(Files(CurrentIndex)) = ".css" Then
                ' Uses one index for Files and WebBrowsers, relying on the lists being parallel.
                For i = 0 To RichTextBoxes.Count - 1
                    If Path.GetExtension(Files(i)) = ".html" Then
                        If Settings.RefreshHTMLOnCssChange = True Then
                            WebBrowsers(i).Navigate(Files(i))
                        End If
                    End If

                Next
            End If

            RichTextBoxes(CurrentIndex).Focus()
        End If
    End Sub

    ''' <summary>
    ''' Called for every edit and directly by NewDoc and OpenDoc with EventArgs.Empty. The sender is
    ''' ignored: SaveText always acts on CurrentIndex. One failed save is retried once, and a second
    ''' failure is dropped so typing never raises an error.
    ''' </summary>
    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            SaveText()
        Catch ex As Exception
            Try
                SaveText()
            Catch ex2 As Exception

            End Try
        End Try

    End Sub

    ''' <summary>
    ''' When ReloadOnClick is set, this performs the same reload as after a save but writes nothing.
    ''' A CSS tab still also needs RefreshHTMLOnCssChange before the HTML tabs reload.
    ''' </summary>
    Private Sub TextBox_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Settings.ReloadOnClick = True Then
            If Path.GetExtension(Files(CurrentIndex)) = ".css" Then
                For i = 0 To RichTextBoxes.Count - 1
                    If Path.GetExtension(Files(i)) = ".html" Then
                        If Settings.RefreshHTMLOnCssChange = True Then
                            WebBrowsers(i).Navigate(Files(i))
                        End If
                    End If
                Next
            ElseIf Path.GetExtension(Files(CurrentIndex)) = ".html" Then
                WebBrowsers(CurrentIndex).Navigate(Files(CurrentIndex))
            End If

        End If
    End Sub
#End Region

#Region "TextBox"

#Region "Keys"
    ''' <summary>
    ''' Shared, so it reaches the fields through the default TabControlForm instance and can be
    ''' called without an instance. An error while closing the list form is ignored.
    ''' </summary>
    Public Shared Sub TurnOffAutoComplete()
        TabControlForm.AutoCompleteOn = False
        TabControlForm.AutoCompleteTypedTextLength = 0
        TabControlForm.AutoCompleteTypedCharList.Clear()
        Try
            AutoCompleteForm.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A "&lt;" opens the list under the caret and keeps typing in the box. While the list is open each
    ''' typed character is counted and the first tag starting with "&lt;" and those characters is selected.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = "<"c Then
            ' Each "<" restarts completion, discarding characters typed after any earlier "<".
            ' Focus returns to the box after Show so typing continues there.
            TurnOffAutoComplete()
            AutoCompleteOn = True
            AutoCompleteForm.Show()
            RichTextBoxes(CurrentIndex).Focus()
        ElseIf AutoCompleteOn = True Then
            AutoCompleteTypedCharList.Add(e.KeyChar)
            AutoCompleteTypedTextLength += 1
            ' FindString matches from the start without regard to case, so typed "d","i" looks for
            ' the first item beginning "<di". With no match it returns -1, which clears the
            ' selection.
            AutoCompleteForm.TagListBox.SelectedIndex = AutoCompleteForm.TagListBox.FindString("<" & New String(AutoCompleteTypedCharList.ToArray()))
        End If
    End Sub

    ''' <summary>
    ''' Down hands control to the tag list. Backspace cancels completion entirely, even when it
    ''' removes only one typed character.
    ''' </summary>
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If AutoCompleteOn = True Then
            ' With "<di" typed and the caret at 10, the length is 2, so the selection starts at 7
            ' and covers the three characters 7 to 9.
            If e.KeyCode = Keys.Down Then
                ' Selects the "<" and the typed text, so the chosen tag replaces them.
                RichTextBoxes(CurrentIndex).Select(RichTextBoxes(CurrentIndex).SelectionStart - AutoCompleteTypedTextLength - 1, AutoCompleteTypedTextLength + 1)
                AutoCompleteForm.Activate()
                AutoCompleteForm.TagListBox.Focus()
                ' The Down key is sent to the now-focused list to move its selection. Handled
                ' stops the box from also moving its caret.
                SendKeys.Send("{DOWN}")
                e.Handled = True
            ElseIf e.KeyCode = Keys.Back Then
                TurnOffAutoComplete()
            End If
        End If
    End Sub
#End Region

#End Region

#Region "Tab"

    ''' <summary>
    ''' CurrentIndex follows the selected tab, and any open completion is cancelled. When the
    ''' browser has no document yet, reading its title throws and the old title stays.
    ''' </summary>
    Private Sub FilesTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilesTabControl.SelectedIndexChanged
        CurrentIndex = FilesTabControl.SelectedIndex


        TurnOffAutoComplete()

        Try
            Me.Text = "HTML Live View" & " - " & Settings.Version & " - [" & WebBrowsers(CurrentIndex).Document.Title & "]"
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Browser"

    ''' <summary>
    ''' The title always comes from the browser at CurrentIndex, not from the sender, so a title
    ''' change in another tab shows the current tab's title.
    ''' </summary>
    Private Sub WebBrowser_DocumentTitleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.Text = "HTML Live View" & " - " & Settings.Version & " - [" & WebBrowsers(CurrentIndex).Document.Title & "]"
        Catch ex As Exception

        End Try
    End Sub

#End Region

    Private Sub TabControlForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadSettings()
    End Sub

#Region "Button-Form Control"
    ''' <summary>
    ''' With no tab open, RemoveAt throws inside CloseTab and the error is ignored.
    ''' </summary>
    Private Sub CloseCurrentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseCurrentToolStripMenuItem.Click
        Try
            CloseTab(CurrentIndex)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the same index from each parallel list and disposes its tab page. The tab control is
    ''' hidden when the last tab goes. The focus leaves the page first: Mono keeps the selection on
    ''' a removed page that holds the focus, and the tab strip's next paint then fails. When the
    ''' removed page was selected and another takes its index, Mono leaves that page hidden.
    ''' </summary>
    Private Sub CloseTab(ByVal Index As Integer)
        FilesTabControl.Focus()
        Files.RemoveAt(Index)
        RichTextBoxes.RemoveAt(Index)
        WebBrowsers.RemoveAt(Index)
        SplitContainers.RemoveAt(Index)

        Dim Page As TabPage = FilesTabControl.TabPages(Index)
        FilesTabControl.TabPages.RemoveAt(Index)
        Page.Dispose()
        If FilesTabControl.TabPages.Count = 0 Then
            FilesTabControl.Visible = False
        Else
            FilesTabControl.SelectedTab.Show()
        End If
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Only Yes proceeds; No and Cancel both leave the tabs open.
        Dim result = MessageBox.Show("Are you sure you want to close all the tabs?", "HTML Live View - Close All", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

        If result = System.Windows.Forms.DialogResult.Yes Then
            Try
                FilesTabControl.Focus()
                ' The pages are copied out before Clear so each one can still be disposed after
                ' removal.
                Dim Pages As TabPage() = FilesTabControl.TabPages.Cast(Of TabPage).ToArray()
                FilesTabControl.TabPages.Clear()
                For Each Page In Pages
                    Page.Dispose()
                Next
                Files.Clear()
                RichTextBoxes.Clear()
                WebBrowsers.Clear()
                SplitContainers.Clear()
                ' Reset to 0 with all lists empty, so index-based handlers find nothing until a
                ' new document is added.
                CurrentIndex = 0
                FilesTabControl.Visible = False
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        HelpForm.Show()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutForm.ShowDialog()
    End Sub

    Private Sub TagListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagListToolStripMenuItem.Click
        TagListForm.Show()
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        OptionsForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The whole file is replaced by Settings.ToString. LoadSettings reads it back line by line, so
    ''' that text must hold the nine values in its order. Write errors are ignored so closing is
    ''' never blocked.
    ''' </summary>
    Private Sub TabControlForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Settings.SaveSettings = True Then
                Dim StrWrite As New StreamWriter("ProgramSettings.txt")
                StrWrite.WriteLine(Settings.ToString)

                StrWrite.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ConsoleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsoleToolStripMenuItem.Click
        ConsoleForm.Show()
        ConsoleForm.Activate()
    End Sub

    ''' <summary>
    ''' A middle click closes the tab under the pointer. Closing an earlier tab shifts the later
    ''' ones down by one, so CurrentIndex is lowered to keep the same file, e.g. from 3 to 2 when
    ''' tab 1 closes. The loop stops after one close because the tab rectangles have moved.
    ''' </summary>
    Private Sub FilesTabControl_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FilesTabControl.MouseClick
        Try
            For i = 0 To FilesTabControl.TabCount - 1
                If FilesTabControl.GetTabRect(i).Contains(e.Location) Then
                    If e.Button = Windows.Forms.MouseButtons.Middle Then

                        If i < CurrentIndex Then
                            CurrentIndex -= 1
                        End If

                        CloseTab(i)
                        Exit For
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Context Menu"
    ''' <summary>
    ''' Reached through Ctrl+C on the hidden menu. It keeps setting the clipboard until reading it
    ''' back gives the selection. With nothing selected the clipboard is left as it is.
    ''' </summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Dim copyText As String = RichTextBoxes(CurrentIndex).SelectedText
        While copyText <> String.Empty AndAlso Clipboard.GetText <> copyText
            Clipboard.SetText(copyText)
        End While
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        ' Replaces the selection with the clipboard's text. When the clipboard holds no text, the
        ' selection is replaced with an empty string.
        RichTextBoxes(CurrentIndex).SelectedText = Clipboard.GetText
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        ' Reached through Ctrl+X on the hidden menu. The text is put on the clipboard before the
        ' selection is cleared. With nothing selected the clipboard is left as it is.
        Dim copyText As String = RichTextBoxes(CurrentIndex).SelectedText
        While copyText <> String.Empty AndAlso Clipboard.GetText <> copyText
            Clipboard.SetText(copyText)
        End While
        RichTextBoxes(CurrentIndex).SelectedText = String.Empty
    End Sub

    Private Sub OpenInDefaultBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInDefaultBrowserToolStripMenuItem.Click
        Try
            ' Hands the path to the shell, which opens it with the program associated with its
            ' extension. Failures are ignored.
            System.Diagnostics.Process.Start(Files(CurrentIndex))
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class

Imports HTMLLiveView

Public Class ToolTests
    ''' <summary>
    ''' Fills the edit line, clicks Go and returns the whole console text; output builds up across
    ''' calls, so the tests check it with Contains.
    ''' </summary>
    Private Function RunCommand(ByVal Command As String) As String
        Forms.ConsoleForm.EditLineTextBox.Text = Command
        Forms.ConsoleForm.GoButton.PerformClick()
        Return Forms.ConsoleForm.ConsoleDataRichTextBox.Text
    End Function

    ''' <summary>
    ''' Each key raises the box's KeyPress, then goes into the text, as a typed key does.
    ''' </summary>
    Private Sub Type(ByVal Box As RichTextBox, ByVal Text As String)
        For Each Key As Char In Text
            Raise(Box, "OnKeyPress", New KeyPressEventArgs(Key))
            ' SelectedText replaces the empty selection at the caret, so the character is inserted
            ' and the caret moves past it, as with a typed key.
            Box.SelectedText = Key
        Next
    End Sub

    ''' <summary>
    ''' One default options instance is reused for three openings. Save applies word wrap and font
    ''' size to each open editor, and Cancel leaves the settings as they were.
    ''' </summary>
    <Fact>
    Public Sub OptionsSaveAppliesToEveryEditorAndCancelKeepsTheSettings()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("a.txt", "a"))
        Main.OpenDoc(MakeFile("b.txt", "b"))
        ' The split is changed in the settings directly, so the third opening can check that its
        ' checkbox follows the settings.
        Main.Settings.VerticalSplit = Orientation.Horizontal
        Dim Options = Forms.OptionsForm
        WhileModal(Options, Sub() Main.OptionsToolStripMenuItem.PerformClick(),
                   Sub()
                       Options.WordWrapCheckBox.Checked = False
                       Options.FontSizeComboBox.Text = "16"
                       Options.SaveChangesButton.PerformClick()
                   End Sub)
        For Each Box In Main.RichTextBoxes
            Assert.False(Box.WordWrap)
            Assert.Equal(16.0F, Box.Font.Size)
        Next
        ' The family count from this opening is compared with the third, so reopening must not add
        ' the families again.
        Dim Families As Integer = Options.FontFamilyComboBox.Items.Count

        WhileModal(Options, Sub() Main.OptionsToolStripMenuItem.PerformClick(),
                   Sub()
                       Options.WordWrapCheckBox.Checked = True
                       Options.VerticalSplitCheckBox.Checked = True
                       Options.CancelChangesButton.PerformClick()
                   End Sub)
        Assert.False(Main.Settings.WordWrap)

        ' The next opening shows the horizontal split and lists each family once. A size of zero
        ' falls back to the program's size instead of failing.
        Dim Ticked As Boolean = True
        Dim Listed As Integer = 0
        Dim Shown As Single = 0
        WhileModal(Options, Sub() Main.OptionsToolStripMenuItem.PerformClick(),
                   Sub()
                       Try
                           Ticked = Options.VerticalSplitCheckBox.Checked
                           Listed = Options.FontFamilyComboBox.Items.Count
                           ' The example label takes the size from this text at once; Finally
                           ' ensures Cancel runs, so the modal call returns even if a read throws.
                           Options.FontSizeComboBox.Text = "0"
                           Shown = Options.ExampleLabel.Font.Size
                       Finally
                           Options.CancelChangesButton.PerformClick()
                       End Try
                   End Sub)
        Assert.False(Ticked)
        Assert.Equal(Families, Listed)
        ' The size of 16 comes from the first opening's save.
        Assert.Equal(16.0F, Shown)
    End Sub

    ''' <summary>
    ''' Commands take the form "Set.Name value". The colour is given in lower case,
    ''' Get.ProgramSettings lists it as Red, and "reset" restores White.
    ''' </summary>
    <Fact>
    Public Sub ConsoleSetThenGetShowsTheProgramsSettingsAndResetRestoresTheDefault()
        Dim Main = StartProgram()
        Main.ConsoleToolStripMenuItem.PerformClick()
        RunCommand("Set.BackColor red")
        RunCommand("Set.FontSize 14")
        Dim Shown As String = RunCommand("Get.ProgramSettings")
        Assert.Contains("ProgramSettings.Backcolor= Red", Shown)
        Assert.Contains("ProgramSettings.FontSize= 14", Shown)
        RunCommand("Set.BackColor reset")
        Assert.Equal(Color.White, Main.Settings.BackColor)
    End Sub

    ''' <summary>
    ''' Each bad value or unknown command is echoed after an error prefix, and the settings keep
    ''' White and word wrap on.
    ''' </summary>
    <Fact>
    Public Sub ConsoleReportsBadValuesAndUnknownCommands()
        Dim Main = StartProgram()
        Main.ConsoleToolStripMenuItem.PerformClick()
        Assert.Contains("Error Invalid Color: notacolour", RunCommand("Set.BackColor notacolour"))
        Assert.Contains("Error Invalid Boolean: maybe", RunCommand("Set.WordWrap maybe"))
        Assert.Contains("Error Invalid Command: nonsense", RunCommand("nonsense"))
        Assert.Equal(Color.White, Main.Settings.BackColor)
        Assert.True(Main.Settings.WordWrap)
    End Sub

    ''' <summary>
    ''' Get.Files lists each open file's full path followed by a line end.
    ''' </summary>
    <Fact>
    Public Sub ConsoleListsFilesAndTurnsTheSplits()
        Dim Main = StartProgram()
        Dim A As String = MakeFile("a.txt", "a")
        Main.OpenDoc(A)
        Main.ConsoleToolStripMenuItem.PerformClick()
        ' The lower-case "horizontal" is accepted and turns the first tab's split container.
        Assert.Contains(A & vbNewLine, RunCommand("Get.Files"))
        RunCommand("Set.VerticalSplit horizontal")
        Assert.Equal(Orientation.Horizontal, Main.SplitContainers(0).Orientation)
    End Sub

    ''' <summary>
    ''' Typing "&lt;" starts completion, and the letters after it narrow the list until the abbr
    ''' pair is selected.
    ''' </summary>
    <Fact>
    Public Sub TypingLessThanAndLettersSelectsTheMatchingTag()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", ""))
        Type(Main.RichTextBoxes(0), "<ab")
        Assert.True(Forms.AutoCompleteForm.Visible)
        Assert.Equal("<abbr> </abbr>", Forms.AutoCompleteForm.TagListBox.SelectedItem)
    End Sub

    ''' <summary>
    ''' With "x&lt;ab" typed, the chosen tag replaces only "&lt;ab", so "x" stays in front of it.
    ''' </summary>
    <Fact>
    Public Sub AChosenTagReplacesWhatWasTyped()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", ""))
        Dim Box = Main.RichTextBoxes(0)
        Type(Box, "x<ab")
        ' Down is sent to the editor before the double click, in the order a user would move into
        ' the list.
        Raise(Box, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Raise(Forms.AutoCompleteForm.TagListBox, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("x<abbr> </abbr>", Box.Text)
        ' The caret ends at 1 + 6 = 7, just past "x<abbr>", inside the tag pair, with completion
        ' off and the file rewritten.
        Assert.Equal(7, Box.SelectionStart)
        Assert.Equal(0, Box.SelectionLength)
        Assert.False(Main.AutoCompleteOn)
        Assert.Equal("x<abbr> </abbr>", File.ReadAllText(Main.Files(0)).Trim())
    End Sub

    ''' <summary>
    ''' Backspace right after "&lt;" ends completion, and so does a tab change while the list is up;
    ''' both hide the list window.
    ''' </summary>
    <Fact>
    Public Sub BackspaceOrATabChangeClosesTheList()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", ""))
        Main.OpenDoc(MakeFile("q.html", ""))
        Type(Main.RichTextBoxes(1), "<")
        Raise(Main.RichTextBoxes(1), "OnKeyDown", New KeyEventArgs(Keys.Back))
        Assert.False(Main.AutoCompleteOn)
        Assert.False(Forms.AutoCompleteForm.Visible)
        Type(Main.RichTextBoxes(1), "<")
        Main.FilesTabControl.SelectedIndex = 0
        Assert.False(Main.AutoCompleteOn)
        Assert.False(Forms.AutoCompleteForm.Visible)
    End Sub

    ''' <summary>
    ''' Each double click inserts the selected tag at the caret, and the file is rewritten to match.
    ''' </summary>
    <Fact>
    Public Sub TagListInsertsAtTheCaretAndPlacesTheCaretInside()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", ""))
        Dim Box = Main.RichTextBoxes(0)
        Main.TagListToolStripMenuItem.PerformClick()
        Forms.TagListForm.TagListBox.SelectedItem = "<a> </a>"
        Raise(Forms.TagListForm.TagListBox, "OnDoubleClick", EventArgs.Empty)
        ' The caret is at 3, just past "<a>", so the next tag goes inside the pair.
        Assert.Equal(3, Box.SelectionStart)
        Forms.TagListForm.TagListBox.SelectedItem = "<br/>"
        Raise(Forms.TagListForm.TagListBox, "OnDoubleClick", EventArgs.Empty)
        Assert.Equal("<a><br/> </a>", Box.Text)
        Assert.Equal(6, Box.SelectionStart)
        Assert.Equal("<a><br/> </a>", File.ReadAllText(Main.Files(0)).Trim())
    End Sub

    ''' <summary>
    ''' Tag Information opens a window titled with the tag. IsHelpOpen is shared, and closing that
    ''' window clears it even after the list form is gone.
    ''' </summary>
    <Fact>
    Public Sub TagInformationOpensAWindowForTheTag()
        Dim Main = StartProgram()
        Main.TagListToolStripMenuItem.PerformClick()
        Forms.TagListForm.TagListBox.SelectedItem = "<h1> </h1>"
        Forms.TagListForm.TagInformationToolStripMenuItem.PerformClick()
        Dim Information = Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Tag Information - <h1> </h1>")
        TagListForm.IsHelpOpen = True
        ' As on File > Exit, the list is gone before the window closes: no new list is made for
        ' the flag, since under Mono that needs the disposed main form and the exit fails.
        Forms.TagListForm.Close()
        Information.Close()
        Assert.False(TagListForm.IsHelpOpen)
        ' The backing field is read because the Forms property would create a new list in place of
        ' a disposed one.
        Assert.True(Forms.m_TagListForm.IsDisposed)
    End Sub

    ''' <summary>
    ''' After Close, Forms.HelpForm yields a fresh default instance, so the second check sees the
    ''' one the console command opened.
    ''' </summary>
    <Fact>
    Public Sub HelpOpensFromTheMenuAndFromTheConsole()
        Dim Main = StartProgram()
        Main.HelpToolStripMenuItem1.PerformClick()
        Assert.True(Forms.HelpForm.Visible)
        Forms.HelpForm.Close()
        Main.ConsoleToolStripMenuItem.PerformClick()
        RunCommand("Commands.Help")
        Assert.True(Forms.HelpForm.Visible)
    End Sub

    ''' <summary>
    ''' Copy and cut go through the system clipboard, and cut saves the file.
    ''' </summary>
    <Fact>
    Public Sub CopyCutAndPasteGoThroughTheClipboardAndSave()
        Dim Main = StartProgram()
        Dim A As String = MakeFile("a.txt", "hello world")
        Main.OpenDoc(A)
        Dim Box = Main.RichTextBoxes(0)
        Box.Text = "hello world"
        Box.Select(0, 5)
        Main.CopyToolStripMenuItem.PerformClick()
        Assert.Equal("hello", Clipboard.GetText())
        Box.Select(5, 6)
        Main.CutToolStripMenuItem.PerformClick()
        Assert.Equal(" world", Clipboard.GetText())
        Assert.Equal("hello", File.ReadAllText(A).Trim())
        Box.Select(0, 0)
        Main.PasteToolStripMenuItem.PerformClick()
        ' " world" pasted at 0 gives " worldhello", which Trim turns into "worldhello".
        Assert.Equal("worldhello", File.ReadAllText(A).Trim())
        ' With nothing selected, copy and cut leave the clipboard as it is.
        Main.CopyToolStripMenuItem.PerformClick()
        Main.CutToolStripMenuItem.PerformClick()
        Assert.Equal(" world", Clipboard.GetText())
    End Sub

    ''' <summary>
    ''' With no default handler for the page, the open is expected to fail quietly: the tab stays
    ''' and the main form stays visible.
    ''' </summary>
    <Fact>
    Public Sub OpenInDefaultBrowserWithoutADefaultProgramKeepsTheTab()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", "<p>hi</p>"))
        Main.OpenInDefaultBrowserToolStripMenuItem.PerformClick()
        Assert.Equal(1, Main.FilesTabControl.TabCount)
        Assert.True(Main.Visible)
    End Sub
End Class

Imports HTMLLiveView

Public Class FileTests
    ''' <summary>
    ''' Creating an HTML page is expected to add a second tab for a stylesheet named from the page's
    ''' base name plus "style.css". The page links to that stylesheet, and the stylesheet is left
    ''' empty on disk.
    ''' </summary>
    <Fact>
    Public Sub NewHtmlAddsItsStylesheetTabAndWritesBothFiles()
        Dim Main = StartProgram()
        Dim Page As String = Path.Combine(Directory.GetCurrentDirectory(), "index.html")
        Main.NewDoc(Page)
        ' Tab texts are bare file names, while Files keeps full paths in tab order, so index 1 is
        ' the stylesheet.
        Assert.Equal({"index.html", "indexstyle.css"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.Equal(Path.Combine(Directory.GetCurrentDirectory(), "indexstyle.css"), Main.Files(1))
        Assert.Contains("href=""indexstyle.css""", File.ReadAllText(Page))
        Assert.Equal("", File.ReadAllText(Main.Files(1)))
    End Sub

    ''' <summary>
    ''' NewDoc on an existing file empties it rather than loading it, and a non-HTML type gets no
    ''' companion tab.
    ''' </summary>
    <Fact>
    Public Sub NewOtherTypeGivesOneEmptyTabAndReplacesAnExistingFile()
        Dim Main = StartProgram()
        Dim Notes As String = MakeFile("notes.txt", "old")
        Main.NewDoc(Notes)
        Assert.Equal(1, Main.FilesTabControl.TabCount)
        Assert.Equal("", Main.RichTextBoxes(0).Text)
        ' The old text "old" is gone from disk, so the file was rewritten, not read.
        Assert.Equal("", File.ReadAllText(Notes))
    End Sub

    ''' <summary>
    ''' Each OpenDoc call appends one tab whose editor, browser and split container sit at the
    ''' matching index in their lists.
    ''' </summary>
    <Fact>
    Public Sub OpenGivesEachFileItsTabAndText()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", "<p>hi</p>"))
        Main.OpenDoc(MakeFile("s.css", "p{}"))
        Assert.Equal(2, Main.FilesTabControl.TabCount)
        ' Trim allows for whitespace around the loaded text.
        Assert.Equal("<p>hi</p>", Main.RichTextBoxes(0).Text.Trim())
        Assert.Equal("p{}", Main.RichTextBoxes(1).Text.Trim())
        ' The HTML tab's browser fills its panel, while the CSS tab's first control in its second
        ' panel is hidden.
        Assert.Equal(DockStyle.Fill, Main.WebBrowsers(0).Dock)
        Assert.False(Main.SplitContainers(1).Panel2.Controls(0).Visible)
    End Sub

    ''' <summary>
    ''' A PNG dropped alongside the HTML file is expected to be skipped, leaving one tab.
    ''' </summary>
    <Fact>
    Public Sub DroppedFilesOpenOnlyWhenTheirTypeIsKnown()
        Dim Main = StartProgram()
        Dim Dropped As New DataObject(DataFormats.FileDrop, {MakeFile("d.html", "<b>x</b>"), MakeFile("i.png", "png")})
        ' Calling the form's OnDragDrop raises DragDrop as a real drop would, so the program's own
        ' handler runs.
        Raise(Main, "OnDragDrop", New DragEventArgs(Dropped, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
        Assert.Equal({"d.html"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
    End Sub

    ''' <summary>
    ''' Each editor's text change rewrites only its own tab's file.
    ''' </summary>
    <Fact>
    Public Sub EditingRewritesTheTabsFile()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", "<p>hi</p>"))
        Main.OpenDoc(MakeFile("s.css", "p{}"))
        Main.RichTextBoxes(1).Text = "p{color:red}"
        Assert.Equal("p{color:red}", File.ReadAllText(Main.Files(1)).Trim())
        ' Tab 0 is selected before it is edited, and the last assert checks that its text went to
        ' file 0 and left file 1's earlier edit in place.
        Main.FilesTabControl.SelectedIndex = 0
        Main.RichTextBoxes(0).Text = "<p>bye</p>"
        Assert.Equal("<p>bye</p>", File.ReadAllText(Main.Files(0)).Trim())
        Assert.Equal("p{color:red}", File.ReadAllText(Main.Files(1)).Trim())
    End Sub

    ''' <summary>
    ''' Clicking an editor reloads from disk rather than writing the editor's stale "p{}" back over
    ''' the outside change.
    ''' </summary>
    <Fact>
    Public Sub ClickReloadsWithoutSaving()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("p.html", "<p>hi</p>"))
        Main.OpenDoc(MakeFile("s.css", "p{}"))
        File.WriteAllText(Main.Files(1), "changed on disk")
        Raise(Main.RichTextBoxes(1), "OnClick", EventArgs.Empty)
        Assert.Equal("changed on disk", File.ReadAllText(Main.Files(1)))
    End Sub

    ''' <summary>
    ''' With tab 0 selected, middle-clicking tab 2 (c.txt) leaves two files, and tab 0's edit must
    ''' still land in a.txt.
    ''' </summary>
    <Fact>
    Public Sub MiddleClickRightOfCurrentKeepsEditsOnTheCurrentFile()
        Dim Main = StartProgram()
        Dim A As String = MakeFile("a.txt", "a")
        Main.OpenDoc(A)
        Main.OpenDoc(MakeFile("b.txt", "b"))
        Main.OpenDoc(MakeFile("c.txt", "c"))
        Main.FilesTabControl.SelectedIndex = 0
        ' GetTabRect gives the tab's area in the control's client coordinates, so a point two
        ' pixels inside its corner hits that tab.
        Dim Tab As Rectangle = Main.FilesTabControl.GetTabRect(2)
        Raise(Main.FilesTabControl, "OnMouseClick", New MouseEventArgs(MouseButtons.Middle, 1, Tab.X + 2, Tab.Y + 2, 0))
        Assert.Equal(2, Main.Files.Count)
        Main.RichTextBoxes(0).Text = "edited"
        Assert.Equal("edited", File.ReadAllText(A).Trim())
    End Sub

    ''' <summary>
    ''' The tabs are index.html, indexstyle.css, a.txt and b.html, with b.html selected. Closing
    ''' indexstyle.css moves b.html from index 3 to 2, and its editor must still save to b.html.
    ''' </summary>
    <Fact>
    Public Sub MiddleClickLeftOfCurrentClosesOneTabAndKeepsEditsOnTheCurrentFile()
        Dim Main = StartProgram()
        Main.NewDoc(Path.Combine(Directory.GetCurrentDirectory(), "index.html"))
        Main.OpenDoc(MakeFile("a.txt", "a"))
        Dim B As String = MakeFile("b.html", "b")
        Main.OpenDoc(B)
        ' The right half of indexstyle.css, where b.html's tab slides once it has gone.
        Dim Tab As Rectangle = Main.FilesTabControl.GetTabRect(1)
        ' Should the same point be tested again after the tabs shift, it would fall on b.html, so
        ' the expected list shows exactly one tab closed.
        Raise(Main.FilesTabControl, "OnMouseClick", New MouseEventArgs(MouseButtons.Middle, 1, Tab.X + Tab.Width * 3 \ 4, Tab.Y + 2, 0))
        Assert.Equal({"index.html", "a.txt", "b.html"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Main.RichTextBoxes(2).Text = "edited"
        Assert.Equal("edited", File.ReadAllText(B).Trim())
    End Sub

    ''' <summary>
    ''' CloseCurrent closes the selected tab, not the last one: with a.txt selected, b.txt and c.txt
    ''' remain, and the new selection is visible.
    ''' </summary>
    <Fact>
    Public Sub CloseCurrentClosesTheSelectedTabAndHidesAnEmptyStrip()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("a.txt", "a"))
        Dim B As String = MakeFile("b.txt", "b")
        Main.OpenDoc(B)
        Main.OpenDoc(MakeFile("c.txt", "c"))
        Main.FilesTabControl.SelectedIndex = 0
        Main.CloseCurrentToolStripMenuItem.PerformClick()
        Assert.Equal({"b.txt", "c.txt"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        Assert.True(Main.FilesTabControl.SelectedTab.Visible)
        ' Closing the last tab while its editor has the focus, then painting the form.
        Main.FilesTabControl.SelectedIndex = 1
        ' Focus returns False when the editor cannot take focus, so asserting it ensures the close
        ' happens with the editor focused.
        Assert.True(Main.RichTextBoxes(1).Focus())
        Main.CloseCurrentToolStripMenuItem.PerformClick()
        ' Pending messages and a paint run before the asserts, so trouble from removing the
        ' focused editor shows up here, and IsDisposed staying False shows the form survived.
        Application.DoEvents()
        Main.Refresh()
        Assert.False(Main.IsDisposed)
        Assert.Equal({"b.txt"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
        ' The remaining editor is now index 0 and must still save to b.txt, so the per-tab lists
        ' stay in step with the tabs.
        Assert.Equal(1, Main.RichTextBoxes.Count)
        Main.RichTextBoxes(0).Text = "edited"
        Assert.Equal("edited", File.ReadAllText(B).Trim())
        Main.CloseCurrentToolStripMenuItem.PerformClick()
        ' Closing the last tab hides the tab strip instead of leaving an empty one.
        Assert.False(Main.FilesTabControl.Visible)
    End Sub

    ''' <summary>
    ''' Close All asks first. No keeps both tabs, Yes removes every tab, and afterwards Files is
    ''' empty and NewDoc works again.
    ''' </summary>
    <Fact>
    Public Sub CloseAllAsksThenClosesEveryTabAndNewWorksAgain()
        Dim Main = StartProgram()
        Main.OpenDoc(MakeFile("a.txt", "a"))
        Main.OpenDoc(MakeFile("b.txt", "b"))
        Assert.True(Main.RichTextBoxes(1).Focus())
        For Each Answer In {DialogResult.No, DialogResult.Yes}
            ' Answers the question once the message box is up.
            Main.BeginInvoke(Sub() Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "HTML Live View - Close All").DialogResult = Answer)
            ' PerformClick blocks while the question is shown; the queued delegate runs inside its
            ' message loop, finds the window by its caption and sets DialogResult, which closes it
            ' with that answer.
            Main.CloseAllToolStripMenuItem.PerformClick()
            Application.DoEvents()
            Main.Refresh()
            Assert.Equal(If(Answer = DialogResult.No, 2, 0), Main.FilesTabControl.TabCount)
        Next
        Assert.False(Main.IsDisposed)
        Assert.False(Main.FilesTabControl.Visible)
        Assert.Empty(Main.Files)
        ' After Close All, the new file becomes the only tab, so the per-tab lists restarted from
        ' empty.
        Main.NewDoc(MakeFile("c.txt", "c"))
        Assert.Equal({"c.txt"}, Main.FilesTabControl.TabPages.Cast(Of TabPage).Select(Function(t) t.Text))
    End Sub
End Class

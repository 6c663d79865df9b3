Imports HTMLLiveView

Public Class ProgramTests
    ''' <summary>
    ''' The first, second, third and fifth lines of the settings file give back colour, fore colour
    ''' by name, word wrap and font size.
    ''' </summary>
    <Fact>
    Public Sub StartSetsTitleAndLoadsSettingsFile()
        Dim Main = StartProgram({"Red", "Blue", "False", "DejaVu Sans", "14", "False", "False", "True", "Horizontal"})
        Assert.Equal("HTML Live View - V.1.1B", Main.Text)
        Assert.Equal(Color.Red, Main.Settings.BackColor)
        Assert.Equal(Color.Blue, Main.Settings.ForeColor)
        Assert.False(Main.Settings.WordWrap)
        Assert.Equal(14.0F, Main.Settings.FontSize)
    End Sub

    <Fact>
    Public Sub ClosingWritesSettingsThatTheNextStartReadsBack()
        Dim Main = StartProgram()
        Main.Settings.BackColor = Color.FromArgb(255, 10, 20, 30)
        Main.Settings.RefreshHTMLOnCssChange = False
        Main.Settings.VerticalSplit = Orientation.Horizontal
        Main.Close()
        ' Closing the form writes nine non-empty lines, and a start on those same lines restores
        ' the colour, the refresh flag and the split, with SaveSettings read back as True.
        Assert.Equal(9, File.ReadAllLines("ProgramSettings.txt").Count(Function(l) l <> ""))

        Dim Settings As String() = File.ReadAllLines("ProgramSettings.txt")
        Main = StartProgram(Settings)
        ' Colours are compared by ToArgb because Color equality also compares names, and a colour
        ' built from ARGB values may differ in name from one parsed back.
        Assert.Equal(Color.FromArgb(255, 10, 20, 30).ToArgb(), Main.Settings.BackColor.ToArgb())
        Assert.False(Main.Settings.RefreshHTMLOnCssChange)
        Assert.True(Main.Settings.SaveSettings)
        Assert.Equal(Orientation.Horizontal, Main.Settings.VerticalSplit)
    End Sub

    ''' <summary>
    ''' A file of fewer than nine lines is ignored as a whole: Red is not applied, and WordWrap
    ''' keeps its default True.
    ''' </summary>
    <Fact>
    Public Sub ShortOrBadSettingsFileGivesDefaults()
        ' The seven-line file of an older version, and a colour that is neither a name nor hex.
        Dim Main = StartProgram({"Red", "Blue", "False", "DejaVu Sans", "14", "False", "False"})
        Assert.Equal(Color.White, Main.Settings.BackColor)
        Assert.True(Main.Settings.WordWrap)
        ' One bad colour discards every line, so SaveSettings and the split keep their defaults
        ' despite the file's last two lines.
        Main = StartProgram({"notacolour", "Blue", "False", "DejaVu Sans", "14", "False", "False", "False", "Horizontal"})
        Assert.Equal(Color.White, Main.Settings.BackColor)
        Assert.True(Main.Settings.SaveSettings)
        Assert.Equal(Orientation.Vertical, Main.Settings.VerticalSplit)
    End Sub

    ''' <summary>
    ''' WhileModal hooks Load before the menu item opens the dialog, so the labels are read while it
    ''' is shown, and its Close button ends the modal call.
    ''' </summary>
    <Fact>
    Public Sub AboutShowsVersionAndItsButtonClosesIt()
        Dim Main = StartProgram()
        Dim Shown As String = Nothing
        WhileModal(Forms.AboutForm, Sub() Main.AboutToolStripMenuItem.PerformClick(),
                   Sub()
                       Shown = Forms.AboutForm.NameLabel.Text & " " & Forms.AboutForm.VersionLabel.Text
                       Forms.AboutForm.CloseAboutButton.PerformClick()
                   End Sub)
        Assert.Equal("HTML Live View Version V.1.1B", Shown)
        Assert.False(Forms.AboutForm.Visible)
    End Sub
End Class

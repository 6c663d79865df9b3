' A dialog for editing display and behaviour settings. Load clones TabControlForm.Settings into
' NewSettings and fills the controls from it. Each control handler then writes into NewSettings
' and, for fonts and colours, redraws the example label. Save makes the clone the live settings
' and calls TabControlForm.SettingsChanged, while Cancel just closes, so the clone is dropped and
' the next Load makes a fresh one.
Imports System.Drawing.Text
Imports System.Windows.Forms

Public Class OptionsForm
    ''' <summary>
    ''' Edits go to NewSettings, a copy of TabControlForm.Settings made on each load, and
    ''' TabControlForm.Settings is assigned only in the Save handler.
    ''' </summary>
    Dim NewSettings As ProgramSettingsClass

    ''' <summary>
    ''' All four flat-appearance colours are set to the same colour, so the button shows as a plain
    ''' swatch that does not change on hover or press.
    ''' </summary>
    Private Sub SetButtonColor(ByRef AButton As Button, ByVal AColor As Color)
        AButton.BackColor = AColor
        AButton.FlatAppearance.BorderSize = 0
        AButton.FlatAppearance.MouseOverBackColor = AColor
        AButton.FlatAppearance.MouseDownBackColor = AColor
        AButton.FlatAppearance.BorderColor = AColor
    End Sub

    Private Sub RefreshColors()
        ' Color.Name gives the known colour name, or an ARGB hex string for a custom pick.
        BackColorLabel.Text = "Back Color: " & NewSettings.BackColor.Name
        SetButtonColor(BackColorButton, NewSettings.BackColor)

        ForeColorLabel.Text = "Fore Color: " & NewSettings.ForeColor.Name
        SetButtonColor(ForeColorButton, NewSettings.ForeColor)
    End Sub

    Private Sub RefreshExampleLabel()
        ExampleLabel.BackColor = NewSettings.BackColor
        ExampleLabel.ForeColor = NewSettings.ForeColor
        Try
            ' If this family cannot build a regular-style font, or the size is zero or less, the
            ' family and size from TabControlForm.Settings are used instead.
            ExampleLabel.Font = New Font(NewSettings.FontFamily, NewSettings.FontSize)
        Catch ex As Exception
            NewSettings.FontFamily = TabControlForm.Settings.FontFamily
            NewSettings.FontSize = TabControlForm.Settings.FontSize
            ' This second attempt is outside the Try, so it relies on the live settings' font
            ' being constructible.
            ExampleLabel.Font = New Font(NewSettings.FontFamily, NewSettings.FontSize)
        End Try
    End Sub

    Private Sub OptionsForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The clone must exist before the controls are filled below, because setting their Text or
        ' Checked raises the change handlers, which write into NewSettings.
        NewSettings = TabControlForm.Settings.Clone()
        'load font list, emptied first as Load runs on every opening
        FontFamilyComboBox.Items.Clear()
        Dim MyFonts As New InstalledFontCollection()
        Dim MyFontFamilies() As FontFamily = MyFonts.Families
        Dim MyFontFamily As FontFamily

        For Each MyFontFamily In MyFontFamilies
            FontFamilyComboBox.Items.Add(MyFontFamily.Name)
        Next

        FontFamilyComboBox.Text = NewSettings.FontFamily.Name
        ' Setting this Text raises FontSizeComboBox_TextChanged, so the example label is already
        ' redrawn once here.
        FontSizeComboBox.Text = NewSettings.FontSize.ToString()

        RefreshColors()

        WordWrapCheckBox.Checked = NewSettings.WordWrap
        RefreshHTMlCheckBox.Checked = NewSettings.RefreshHTMLOnCssChange
        ReloadClickCheckBox.Checked = NewSettings.ReloadOnClick
        SaveSettingsCheckBox.Checked = NewSettings.SaveSettings
        ' Load runs on every opening, so the box is set either way, not left from a cancelled one.
        VerticalSplitCheckBox.Checked = (NewSettings.VerticalSplit = Orientation.Vertical)

        RefreshExampleLabel()
    End Sub

    Private Sub FontFamilyComboBox_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles FontFamilyComboBox.SelectionChangeCommitted
        Try
            ' This event fires only on a user's pick, not when Load sets the Text. A family name
            ' that cannot be built throws and falls back to the live family.
            NewSettings.FontFamily = New FontFamily(FontFamilyComboBox.SelectedItem.ToString())
        Catch ex As Exception
            NewSettings.FontFamily = TabControlForm.Settings.FontFamily
        End Try

        RefreshExampleLabel()
    End Sub

    Private Sub FontSizeComboBox_TextChanged(sender As Object, e As System.EventArgs) Handles FontSizeComboBox.TextChanged
        Try
            ' The text is converted implicitly. Text that cannot convert, such as empty text or
            ' letters, throws and restores the live size. A size of zero or less passes here and
            ' is caught in RefreshExampleLabel.
            NewSettings.FontSize = FontSizeComboBox.Text
        Catch ex As Exception
            NewSettings.FontSize = TabControlForm.Settings.FontSize
        End Try

        RefreshExampleLabel()
    End Sub

    Private Sub CancelChangesButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelChangesButton.Click
        Me.Close()
    End Sub

    Private Sub SaveChangesButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveChangesButton.Click
        ' The clone becomes the live settings object itself, so later edits must go through a new
        ' clone made by Load.
        TabControlForm.Settings = NewSettings
        TabControlForm.SettingsChanged()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A property passed here is copied in and written back when the sub returns, so callers can
    ''' pass NewSettings.BackColor directly.
    ''' </summary>
    Private Sub ColorChange(ByRef ColorToChange As Color)
        TextColorDialog.Color = ColorToChange
        TextColorDialog.ShowDialog()
        ColorToChange = TextColorDialog.Color
    End Sub

    Private Sub ColorButton_Click(sender As System.Object, e As System.EventArgs) Handles BackColorButton.Click
        ColorChange(NewSettings.BackColor)
        RefreshColors()
        RefreshExampleLabel()
    End Sub

    Private Sub ForeColorButton_Click(sender As System.Object, e As System.EventArgs) Handles ForeColorButton.Click
        ColorChange(NewSettings.ForeColor)
        RefreshColors()
        RefreshExampleLabel()
    End Sub

    Private Sub WordWrapCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles WordWrapCheckBox.CheckedChanged
        NewSettings.WordWrap = WordWrapCheckBox.Checked
    End Sub

    Private Sub RefreshHTMlCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RefreshHTMlCheckBox.CheckedChanged
        NewSettings.RefreshHTMLOnCssChange = RefreshHTMlCheckBox.Checked
    End Sub

    Private Sub SaveSettingsCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles SaveSettingsCheckBox.CheckedChanged
        NewSettings.SaveSettings = SaveSettingsCheckBox.Checked
    End Sub

    Private Sub ReloadClickCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ReloadClickCheckBox.CheckedChanged
        NewSettings.ReloadOnClick = ReloadClickCheckBox.Checked
    End Sub

    Private Sub VerticalSplitCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles VerticalSplitCheckBox.CheckedChanged
        ' Checked stores Vertical and unchecked stores Horizontal, the reverse of the mapping used
        ' in Load.
        If VerticalSplitCheckBox.Checked = True Then
            NewSettings.VerticalSplit = Orientation.Vertical
        Else
            NewSettings.VerticalSplit = Orientation.Horizontal
        End If
    End Sub
End Class

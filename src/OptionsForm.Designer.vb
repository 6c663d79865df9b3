<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Me.SettingsTabControl = New System.Windows.Forms.TabControl()
        Me.GeneralTabPage = New System.Windows.Forms.TabPage()
        Me.ReloadClickCheckBox = New System.Windows.Forms.CheckBox()
        Me.SaveSettingsCheckBox = New System.Windows.Forms.CheckBox()
        Me.RefreshHTMlCheckBox = New System.Windows.Forms.CheckBox()
        Me.WordWrapCheckBox = New System.Windows.Forms.CheckBox()
        Me.FontTabPage = New System.Windows.Forms.TabPage()
        Me.ExampleLabel = New System.Windows.Forms.Label()
        Me.FontSizeComboBox = New System.Windows.Forms.ComboBox()
        Me.ForeColorButton = New System.Windows.Forms.Button()
        Me.ForeColorLabel = New System.Windows.Forms.Label()
        Me.BackColorButton = New System.Windows.Forms.Button()
        Me.BackColorLabel = New System.Windows.Forms.Label()
        Me.FontFamilyComboBox = New System.Windows.Forms.ComboBox()
        Me.SaveChangesButton = New System.Windows.Forms.Button()
        Me.CancelChangesButton = New System.Windows.Forms.Button()
        Me.TextColorDialog = New System.Windows.Forms.ColorDialog()
        Me.VerticalSplitCheckBox = New System.Windows.Forms.CheckBox()
        Me.SettingsTabControl.SuspendLayout()
        Me.GeneralTabPage.SuspendLayout()
        Me.FontTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'SettingsTabControl
        '
        Me.SettingsTabControl.Controls.Add(Me.GeneralTabPage)
        Me.SettingsTabControl.Controls.Add(Me.FontTabPage)
        Me.SettingsTabControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.SettingsTabControl.Location = New System.Drawing.Point(0, 0)
        Me.SettingsTabControl.Name = "SettingsTabControl"
        Me.SettingsTabControl.SelectedIndex = 0
        Me.SettingsTabControl.Size = New System.Drawing.Size(274, 418)
        Me.SettingsTabControl.TabIndex = 0
        '
        'GeneralTabPage
        '
        Me.GeneralTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.GeneralTabPage.Controls.Add(Me.VerticalSplitCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.ReloadClickCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.SaveSettingsCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.RefreshHTMlCheckBox)
        Me.GeneralTabPage.Controls.Add(Me.WordWrapCheckBox)
        Me.GeneralTabPage.Location = New System.Drawing.Point(4, 29)
        Me.GeneralTabPage.Name = "GeneralTabPage"
        Me.GeneralTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTabPage.Size = New System.Drawing.Size(266, 385)
        Me.GeneralTabPage.TabIndex = 0
        Me.GeneralTabPage.Text = "General"
        '
        'ReloadClickCheckBox
        '
        Me.ReloadClickCheckBox.Location = New System.Drawing.Point(8, 122)
        Me.ReloadClickCheckBox.Name = "ReloadClickCheckBox"
        Me.ReloadClickCheckBox.Size = New System.Drawing.Size(250, 55)
        Me.ReloadClickCheckBox.TabIndex = 5
        Me.ReloadClickCheckBox.Text = "Reload web browsers on textbox click."
        Me.ReloadClickCheckBox.UseVisualStyleBackColor = True
        '
        'SaveSettingsCheckBox
        '
        Me.SaveSettingsCheckBox.Location = New System.Drawing.Point(8, 332)
        Me.SaveSettingsCheckBox.Name = "SaveSettingsCheckBox"
        Me.SaveSettingsCheckBox.Size = New System.Drawing.Size(250, 47)
        Me.SaveSettingsCheckBox.TabIndex = 4
        Me.SaveSettingsCheckBox.Text = "Save settings to textfile on close."
        Me.SaveSettingsCheckBox.UseVisualStyleBackColor = True
        '
        'RefreshHTMlCheckBox
        '
        Me.RefreshHTMlCheckBox.Location = New System.Drawing.Point(8, 47)
        Me.RefreshHTMlCheckBox.Name = "RefreshHTMlCheckBox"
        Me.RefreshHTMlCheckBox.Size = New System.Drawing.Size(250, 69)
        Me.RefreshHTMlCheckBox.TabIndex = 3
        Me.RefreshHTMlCheckBox.Text = "Refresh HTML web pages when changes are made to CSS files."
        Me.RefreshHTMlCheckBox.UseVisualStyleBackColor = True
        '
        'WordWrapCheckBox
        '
        Me.WordWrapCheckBox.Location = New System.Drawing.Point(8, 17)
        Me.WordWrapCheckBox.Name = "WordWrapCheckBox"
        Me.WordWrapCheckBox.Size = New System.Drawing.Size(250, 24)
        Me.WordWrapCheckBox.TabIndex = 2
        Me.WordWrapCheckBox.Text = "Word Wrap"
        Me.WordWrapCheckBox.UseVisualStyleBackColor = True
        '
        'FontTabPage
        '
        Me.FontTabPage.BackColor = System.Drawing.SystemColors.Control
        Me.FontTabPage.Controls.Add(Me.ExampleLabel)
        Me.FontTabPage.Controls.Add(Me.FontSizeComboBox)
        Me.FontTabPage.Controls.Add(Me.ForeColorButton)
        Me.FontTabPage.Controls.Add(Me.ForeColorLabel)
        Me.FontTabPage.Controls.Add(Me.BackColorButton)
        Me.FontTabPage.Controls.Add(Me.BackColorLabel)
        Me.FontTabPage.Controls.Add(Me.FontFamilyComboBox)
        Me.FontTabPage.Location = New System.Drawing.Point(4, 29)
        Me.FontTabPage.Name = "FontTabPage"
        Me.FontTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FontTabPage.Size = New System.Drawing.Size(266, 385)
        Me.FontTabPage.TabIndex = 2
        Me.FontTabPage.Text = "Font"
        '
        'ExampleLabel
        '
        Me.ExampleLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ExampleLabel.Location = New System.Drawing.Point(3, 147)
        Me.ExampleLabel.Name = "ExampleLabel"
        Me.ExampleLabel.Size = New System.Drawing.Size(260, 235)
        Me.ExampleLabel.TabIndex = 9
        Me.ExampleLabel.Text = "a A b B c C d D e E f F g G h H i I j J k K l L m M n N o O p P q Q r R s S t T u U" & _
    " v V w W x X y Y z Z"
        Me.ExampleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FontSizeComboBox
        '
        Me.FontSizeComboBox.FormattingEnabled = True
        Me.FontSizeComboBox.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28", "30", "36", "48", "60", "72"})
        Me.FontSizeComboBox.Location = New System.Drawing.Point(158, 116)
        Me.FontSizeComboBox.Name = "FontSizeComboBox"
        Me.FontSizeComboBox.Size = New System.Drawing.Size(100, 28)
        Me.FontSizeComboBox.TabIndex = 8
        '
        'ForeColorButton
        '
        Me.ForeColorButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ForeColorButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ForeColorButton.Location = New System.Drawing.Point(224, 48)
        Me.ForeColorButton.Name = "ForeColorButton"
        Me.ForeColorButton.Size = New System.Drawing.Size(34, 25)
        Me.ForeColorButton.TabIndex = 7
        Me.ForeColorButton.UseVisualStyleBackColor = True
        '
        'ForeColorLabel
        '
        Me.ForeColorLabel.Location = New System.Drawing.Point(8, 48)
        Me.ForeColorLabel.Name = "ForeColorLabel"
        Me.ForeColorLabel.Size = New System.Drawing.Size(210, 28)
        Me.ForeColorLabel.TabIndex = 6
        Me.ForeColorLabel.Text = "Fore Color:"
        Me.ForeColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BackColorButton
        '
        Me.BackColorButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackColorButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BackColorButton.Location = New System.Drawing.Point(224, 20)
        Me.BackColorButton.Name = "BackColorButton"
        Me.BackColorButton.Size = New System.Drawing.Size(34, 25)
        Me.BackColorButton.TabIndex = 5
        Me.BackColorButton.UseVisualStyleBackColor = True
        '
        'BackColorLabel
        '
        Me.BackColorLabel.Location = New System.Drawing.Point(8, 20)
        Me.BackColorLabel.Name = "BackColorLabel"
        Me.BackColorLabel.Size = New System.Drawing.Size(210, 28)
        Me.BackColorLabel.TabIndex = 4
        Me.BackColorLabel.Text = "Back Color:"
        Me.BackColorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FontFamilyComboBox
        '
        Me.FontFamilyComboBox.FormattingEnabled = True
        Me.FontFamilyComboBox.Location = New System.Drawing.Point(12, 82)
        Me.FontFamilyComboBox.Name = "FontFamilyComboBox"
        Me.FontFamilyComboBox.Size = New System.Drawing.Size(246, 28)
        Me.FontFamilyComboBox.TabIndex = 0
        '
        'SaveChangesButton
        '
        Me.SaveChangesButton.Location = New System.Drawing.Point(143, 424)
        Me.SaveChangesButton.Name = "SaveChangesButton"
        Me.SaveChangesButton.Size = New System.Drawing.Size(125, 39)
        Me.SaveChangesButton.TabIndex = 0
        Me.SaveChangesButton.Text = "&Save Changes"
        Me.SaveChangesButton.UseVisualStyleBackColor = True
        '
        'CancelChangesButton
        '
        Me.CancelChangesButton.Location = New System.Drawing.Point(12, 424)
        Me.CancelChangesButton.Name = "CancelChangesButton"
        Me.CancelChangesButton.Size = New System.Drawing.Size(88, 39)
        Me.CancelChangesButton.TabIndex = 1
        Me.CancelChangesButton.Text = "&Cancel"
        Me.CancelChangesButton.UseVisualStyleBackColor = True
        '
        'TextColorDialog
        '
        Me.TextColorDialog.AllowFullOpen = False
        '
        'VerticalSplitCheckBox
        '
        Me.VerticalSplitCheckBox.Location = New System.Drawing.Point(8, 183)
        Me.VerticalSplitCheckBox.Name = "VerticalSplitCheckBox"
        Me.VerticalSplitCheckBox.Size = New System.Drawing.Size(250, 55)
        Me.VerticalSplitCheckBox.TabIndex = 6
        Me.VerticalSplitCheckBox.Text = "Split the screen vertically."
        Me.VerticalSplitCheckBox.UseVisualStyleBackColor = True
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(274, 475)
        Me.Controls.Add(Me.CancelChangesButton)
        Me.Controls.Add(Me.SaveChangesButton)
        Me.Controls.Add(Me.SettingsTabControl)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTML Live View - Options"
        Me.SettingsTabControl.ResumeLayout(False)
        Me.GeneralTabPage.ResumeLayout(False)
        Me.FontTabPage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SettingsTabControl As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FontTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ExampleLabel As System.Windows.Forms.Label
    Friend WithEvents FontSizeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ForeColorButton As System.Windows.Forms.Button
    Friend WithEvents ForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents BackColorButton As System.Windows.Forms.Button
    Friend WithEvents BackColorLabel As System.Windows.Forms.Label
    Friend WithEvents FontFamilyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SaveChangesButton As System.Windows.Forms.Button
    Friend WithEvents CancelChangesButton As System.Windows.Forms.Button
    Friend WithEvents TextColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents WordWrapCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RefreshHTMlCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaveSettingsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReloadClickCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VerticalSplitCheckBox As System.Windows.Forms.CheckBox
End Class

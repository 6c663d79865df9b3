''' <summary>
''' Console commands that read or change the shared TabControlForm.Settings and write their results
''' into ConsoleForm. Each Set method takes one text parameter. The word "reset", in any case,
''' restores the value from a freshly built ProgramSettingsClass. Any other input is parsed and
''' validated, stored, and echoed as "ProgramSettings.Name=value", or else an error line is printed.
''' Every command ends in ReturnTextToConsole, which clears the input line and calls
''' TabControlForm.SettingsChanged, so a change takes effect as soon as the command completes.
''' </summary>
Public Class ConsoleCommandsClass
    ''' <summary>
    ''' Taken from TabControlForm.Settings when this instance is built. It supplies the version
    ''' shown in the banner of CommandsClear.
    ''' </summary>
    Dim OldSettings As ProgramSettingsClass = TabControlForm.Settings
    ''' <summary>
    ''' A new instance holds the default values that the "reset" branches copy back.
    ''' </summary>
    Dim DefaultSettings As New ProgramSettingsClass
    ''' <summary>
    ''' Keeps only KnownColor values after Transparent. That drops Transparent and the system
    ''' colours that come before it in the enum.
    ''' </summary>
    Private Function GetColors() As List(Of String)
        Dim ColorList As New List(Of String)
        Dim Names As String() = [Enum].GetNames(GetType(KnownColor))
        For Each name In Names
            ' Each name is parsed back to its enum value, so the filter compares numeric positions
            ' in KnownColor.
            Dim color As KnownColor = DirectCast([Enum].Parse(GetType(KnownColor), name), KnownColor)
            If color > KnownColor.Transparent Then
                ColorList.Add(name)
            End If
        Next
        Return ColorList
    End Function
    ''' <summary>
    ''' This is the shared epilogue of every command. An empty argument writes nothing but still
    ''' clears the input line, applies the settings and scrolls. When the console text is empty,
    ''' Length - 1 is -1, SelectionStart rejects it, and the catch then skips the scroll and
    ''' Activate.
    ''' </summary>
    Private Sub ReturnTextToConsole(Optional ByVal TextToReturn As String = "")
        Try
            If TextToReturn <> String.Empty Then
                ConsoleForm.ConsoleDataRichTextBox.Text &= TextToReturn & vbNewLine
            End If
            ConsoleForm.EditLineTextBox.Clear()
            TabControlForm.SettingsChanged()
            ConsoleForm.ConsoleDataRichTextBox.SelectionStart = ConsoleForm.ConsoleDataRichTextBox.Text.Length - 1
            ConsoleForm.ConsoleDataRichTextBox.ScrollToCaret()
            ConsoleForm.Activate()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Both "reset" and the colour name are matched case-insensitively.
    ''' </summary>
    Public Sub SetBackColor(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.BackColor = DefaultSettings.BackColor
            ReturnTextToConsole("ProgramSettings.BackColor=" & DefaultSettings.BackColor.Name)
        Else
            ' FromName runs before validation, but the result is only stored when the name appears
            ' in GetColors. That rejects "Transparent" and system colours listed before it, such
            ' as "Control".
            Dim newColor As Color = Color.FromName(SParam)
            Dim ValidColor As Boolean = False
            For Each ColorStr As String In GetColors()
                If ColorStr.ToLower = SParam.ToLower Then
                    ValidColor = True
                End If
            Next
            If ValidColor = True Then
                TabControlForm.Settings.BackColor = newColor
                ReturnTextToConsole("ProgramSettings.BackColor=" & newColor.Name)
            Else
                ReturnTextToConsole("Error Invalid Color: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like SetBackColor but writes ForeColor.
    ''' </summary>
    Public Sub SetForeColor(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.ForeColor = DefaultSettings.ForeColor
            ReturnTextToConsole("ProgramSettings.ForeColor=" & DefaultSettings.ForeColor.Name)
        Else
            Dim newColor As Color = Color.FromName(SParam)
            Dim ValidColor As Boolean = False
            For Each ColorStr As String In GetColors()
                If ColorStr.ToLower = SParam.ToLower Then
                    ValidColor = True
                End If
            Next
            If ValidColor = True Then
                TabControlForm.Settings.ForeColor = newColor
                ReturnTextToConsole("ProgramSettings.ForeColor=" & newColor.Name)
            Else
                ReturnTextToConsole("Error Invalid Color: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' CBool accepts "True" or "False" in any case and numeric text. "0" gives False, "1" or "-2"
    ''' gives True, and "yes" throws, which takes the error branch.
    ''' </summary>
    Public Sub SetWordWrap(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.WordWrap = DefaultSettings.WordWrap
            ReturnTextToConsole("ProgramSettings.WordWrap=" & DefaultSettings.WordWrap.ToString)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedBoolean As Boolean
            Try
                ConvertedBoolean = CBool(SParam)
                ValidValue = True
            Catch ex As Exception

            End Try
            If ValidValue = True Then
                TabControlForm.Settings.WordWrap = ConvertedBoolean
                ReturnTextToConsole("ProgramSettings.WordWrap=" & ConvertedBoolean.ToString)
            Else
                ReturnTextToConsole("Error Invalid Boolean: " & SParam)
            End If
        End If
    End Sub
    Public Sub SetFontFamily(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.FontFamily = DefaultSettings.FontFamily
            ReturnTextToConsole("ProgramSettings.FontFamily=" & DefaultSettings.FontFamily.Name)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedFontFamily As FontFamily
            Try
                ' Constructing a FontFamily throws for a name that is not an installed font, so a
                ' successful construction is the validity test.
                ConvertedFontFamily = New FontFamily(SParam)
                ValidValue = True
            Catch ex As Exception
                ConvertedFontFamily = OldSettings.FontFamily
            End Try
            If ValidValue = True Then
                TabControlForm.Settings.FontFamily = ConvertedFontFamily
                ReturnTextToConsole("ProgramSettings.FontFamily=" & ConvertedFontFamily.Name)
            Else
                ReturnTextToConsole("Error Invalid Font Family: " & SParam)
            End If
        End If
    End Sub
    Public Sub SetFontSize(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.FontSize = DefaultSettings.FontSize
            ReturnTextToConsole("ProgramSettings.FontSize=" & DefaultSettings.FontSize.ToString)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedSingle As Single
            Try
                ' CSng parses using the current culture. Any number it accepts is stored,
                ' including zero or negatives. Text such as "abc" throws and reports an error.
                ConvertedSingle = CSng(SParam)
                ValidValue = True
            Catch ex As Exception
                ConvertedSingle = OldSettings.FontSize
            End Try
            If ValidValue = True Then
                TabControlForm.Settings.FontSize = ConvertedSingle
                ReturnTextToConsole("ProgramSettings.FontSize=" & ConvertedSingle.ToString)
            Else
                ReturnTextToConsole("Error Invalid Font Size: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same CBool rules as SetWordWrap.
    ''' </summary>
    Public Sub SetRefreshHTMLOnCssChange(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.RefreshHTMLOnCssChange = DefaultSettings.RefreshHTMLOnCssChange
            ReturnTextToConsole("ProgramSettings.RefreshHTMLOnCssChange=" & DefaultSettings.RefreshHTMLOnCssChange.ToString)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedBoolean As Boolean
            Try
                ConvertedBoolean = CBool(SParam)
                ValidValue = True
            Catch ex As Exception

            End Try
            If ValidValue = True Then
                TabControlForm.Settings.RefreshHTMLOnCssChange = ConvertedBoolean
                ReturnTextToConsole("ProgramSettings.RefreshHTMLOnCssChange=" & ConvertedBoolean.ToString)
            Else
                ReturnTextToConsole("Error Invalid Boolean: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same CBool rules as SetWordWrap.
    ''' </summary>
    Public Sub SetReloadOnClick(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.ReloadOnClick = DefaultSettings.ReloadOnClick
            ReturnTextToConsole("ProgramSettings.ReloadOnClick=" & DefaultSettings.ReloadOnClick.ToString)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedBoolean As Boolean
            Try
                ConvertedBoolean = CBool(SParam)
                ValidValue = True
            Catch ex As Exception

            End Try
            If ValidValue = True Then
                TabControlForm.Settings.ReloadOnClick = ConvertedBoolean
                ReturnTextToConsole("ProgramSettings.ReloadOnClick=" & ConvertedBoolean.ToString)
            Else
                ReturnTextToConsole("Error Invalid Boolean: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same CBool rules as SetWordWrap.
    ''' </summary>
    Public Sub SetSaveSettings(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.SaveSettings = DefaultSettings.SaveSettings
            ReturnTextToConsole("ProgramSettings.SaveSettings=" & DefaultSettings.SaveSettings.ToString)
        Else
            Dim ValidValue As Boolean = False
            Dim ConvertedBoolean As Boolean
            Try
                ConvertedBoolean = CBool(SParam)
                ValidValue = True
            Catch ex As Exception

            End Try
            If ValidValue = True Then
                TabControlForm.Settings.SaveSettings = ConvertedBoolean
                ReturnTextToConsole("ProgramSettings.SaveSettings=" & ConvertedBoolean.ToString)
            Else
                ReturnTextToConsole("Error Invalid Boolean: " & SParam)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The setting holds an Orientation value, not a Boolean. Only "reset", "vertical" or
    ''' "horizontal" in any case are accepted, and the echo shows the enum name.
    ''' </summary>
    Public Sub SetVerticalSplit(ByVal SParam As String)
        If SParam.ToLower = "reset" Then
            TabControlForm.Settings.VerticalSplit = DefaultSettings.VerticalSplit
            ReturnTextToConsole("ProgramSettings.VerticalSplit=" & DefaultSettings.VerticalSplit.ToString)
        ElseIf SParam.ToLower = "vertical" Then
            TabControlForm.Settings.VerticalSplit = Orientation.Vertical
            ReturnTextToConsole("ProgramSettings.VerticalSplit=" & TabControlForm.Settings.VerticalSplit.ToString)
        ElseIf SParam.ToLower = "horizontal" Then
            TabControlForm.Settings.VerticalSplit = Orientation.Horizontal
            ReturnTextToConsole("ProgramSettings.VerticalSplit=" & TabControlForm.Settings.VerticalSplit.ToString)
        Else
            ReturnTextToConsole("Error Invalid Orientation: " & SParam)
        End If
    End Sub
    ''' <summary>
    ''' Wraps Data between dashed rules under a title. Data should end with a newline, because the
    ''' closing rule is appended directly after it. Empty Data is replaced by a placeholder line
    ''' that already ends with one.
    ''' </summary>
    Private Function FormatText(ByVal Title As String, ByVal Data As String) As String
        If Data = String.Empty Then
            Data = "No Data Avalible" & vbNewLine
        End If
        Dim NewData As String = "---------------------------------------------------------------------------------------" & vbNewLine & _
        Title & ":" & vbNewLine & _
        "---------------------------------------------------------------------------------------" & vbNewLine & _
        Data & _
        "---------------------------------------------------------------------------------------"
        Return NewData
    End Function
    Public Sub GetProgramSettings()
        ' Displays the settings' own ReturnInformation text inside the titled frame.
        ReturnTextToConsole(FormatText("Program Settings", TabControlForm.Settings.ReturnInformation))
    End Sub
    Public Sub GetFiles()
        Dim FileList As String = String.Empty
        ' Each file name gets its own newline, which keeps the closing rule of FormatText on a
        ' separate line.
        For Each _file In TabControlForm.Files
            FileList &= _file & vbNewLine
        Next
        ReturnTextToConsole(FormatText("Files", FileList))
    End Sub
    ''' <summary>
    ''' This and the next three commands print Count - 1, the highest valid index. An empty
    ''' collection prints -1; three open tabs print 2.
    ''' </summary>
    Public Sub GetRichTextBoxIndex()
        ReturnTextToConsole((TabControlForm.RichTextBoxes.Count - 1).ToString)
    End Sub
    Public Sub GetWebBrowserIndex()
        ReturnTextToConsole((TabControlForm.WebBrowsers.Count - 1).ToString)
    End Sub
    Public Sub GetFileIndex()
        ReturnTextToConsole((TabControlForm.Files.Count - 1).ToString)
    End Sub
    Public Sub GetTabPageIndex()
        ReturnTextToConsole((TabControlForm.FilesTabControl.TabPages.Count - 1).ToString)
    End Sub
    Public Sub CommandsClear()
        ' Wipes the whole console history and writes a fresh banner in its place.
        ConsoleForm.ConsoleDataRichTextBox.Text = String.Empty
        ReturnTextToConsole("HTML Live View " & OldSettings.Version & vbNewLine & _
        "---------------------------------------------------------------------------------------" & vbNewLine)
    End Sub
    Public Sub CommandsHelp()
        Try
            ' First tries the system's default handler for the help address. If starting that
            ' process throws, the help page opens in the program's own HelpForm browser instead.
            System.Diagnostics.Process.Start("http://docs.example/HTMLLive/help.html")
        Catch ex As Exception
            HelpForm.Show()
            HelpForm.HelpWebBrowser.Navigate("http://docs.example/HTMLLive/help.html")
        End Try
        ReturnTextToConsole()
    End Sub
    Public Sub CommandsClose()
        ' The form is closed first, and the normal epilogue still runs afterwards.
        ConsoleForm.Close()
        ReturnTextToConsole()
    End Sub
    Public Sub CommandsExit()
        ' Application.Exit asks all message loops to end and returns, so the epilogue call below
        ' still executes.
        Application.Exit()
        ReturnTextToConsole()
    End Sub
End Class

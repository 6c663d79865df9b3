''' <summary>
''' Runs typed console commands of the form "Prefix.Name" with optional space-separated arguments.
''' GoButton_Click echoes the input, splits it into a method name and an argument string, and hands
''' both to CallMethod. CallMethod calls the joined name on a new ConsoleCommandsClass by late
''' binding. Any exception from parsing or from the called method is caught and written out as an
''' invalid command. Load writes a version banner, and RefreshSettingsInformation adds the settings
''' text between divider lines.
''' </summary>
Public Class ConsoleForm

    Dim Commands As New Dictionary(Of String, String)

    Public Sub RefreshSettingsInformation()
        Me.ConsoleDataRichTextBox.Text &= "---------------------------------------------------------------------------------------" & vbNewLine
        Me.ConsoleDataRichTextBox.Text &= TabControlForm.Settings.ReturnInformation
        Me.ConsoleDataRichTextBox.Text &= "---------------------------------------------------------------------------------------" & vbNewLine
    End Sub

    Private Sub GoButton_Click(sender As System.Object, e As System.EventArgs) Handles GoButton.Click

        Me.ConsoleDataRichTextBox.Text &= EditLineTextBox.Text & vbNewLine

        Try

            ' Example: "File.Open a b" splits into {"File.Open","a","b"}, so Run is
            ' {"File","Open"}, Params is "a b", and CallMethod("FileOpen", "a b") runs. Input
            ' without a dot makes Run(1) throw, which the Catch reports.
            If Me.EditLineTextBox.Text.Contains(" ") Then
                Dim SplitStrings As String() = Split(Me.EditLineTextBox.Text, " ")
                Dim Run As String() = Split(SplitStrings(0), ".")

                Dim Params As String = String.Empty

                ' With exactly one argument it is passed unchanged. With more, the pieces after
                ' the first are joined again with single spaces, and Trim removes the trailing
                ' space.
                If SplitStrings.Count > 2 Then
                    For i As Integer = 1 To SplitStrings.Count - 1
                        Params &= SplitStrings(i) & " "
                    Next
                    Params = Trim(Params)
                Else
                    Params = SplitStrings(1)
                End If

                CallMethod(Run(0) & Run(1), Params)

            Else
                Dim Run As String() = Split(Me.EditLineTextBox.Text, ".")
                CallMethod(Run(0) & Run(1))
            End If

        Catch ex As Exception
            Me.ConsoleDataRichTextBox.Text &= "Error Invalid Command: " & EditLineTextBox.Text & vbNewLine
            ' Moves the caret near the end of the text so that ScrollToCaret brings the new error
            ' line into view.
            ConsoleDataRichTextBox.SelectionStart = ConsoleDataRichTextBox.Text.Length - 1
            ConsoleDataRichTextBox.ScrollToCaret()
        End Try

    End Sub

    Private Sub ConsoleForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.ConsoleDataRichTextBox.Text = "HTML Live View " & TabControlForm.Settings.Version & vbNewLine & "---------------------------------------------------------------------------------------" & vbNewLine
    End Sub

    ''' <summary>
    ''' The default "()" marks a call with no argument, so an argument that is literally "()" is
    ''' also treated as no argument. A new instance is made for each call, so no state is kept
    ''' between commands.
    ''' </summary>
    Private Sub CallMethod(ByVal MethodName As String, Optional ByVal MethodParams As String = "()")
        Dim consolecom As New ConsoleCommandsClass

        If MethodParams = "()" Then
            CallByName(consolecom, MethodName, CallType.Method)
        Else
            CallByName(consolecom, MethodName, CallType.Method, MethodParams)
        End If

        consolecom = Nothing
    End Sub

    ''' <summary>
    ''' Sends focus back to the input box so that typing always goes to the command line and not
    ''' into the output.
    ''' </summary>
    Private Sub ConsoleDataRichTextBox_GotFocus(sender As Object, e As System.EventArgs) Handles ConsoleDataRichTextBox.GotFocus
        EditLineTextBox.Focus()
    End Sub
End Class

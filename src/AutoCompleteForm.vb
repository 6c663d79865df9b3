''' <summary>
''' A pop-up list of tags for the active editor tab. On load it positions itself below the caret of
''' the current RichTextBox. Double-clicking an entry inserts that tag at the caret, moves the caret
''' inside the tag and turns auto-complete off through TabControlForm.
''' </summary>
Public Class AutoCompleteForm
    Private Sub TagListBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagListBox.DoubleClick
        Try
            If TagListBox.SelectedIndex <> -1 Then
                Dim strTag As String = TagListBox.SelectedItem.ToString()
                Dim Length As Integer = strTag.Length
                Dim selStart As Integer = TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart
                ' The tag's first and last characters are dropped, so only a "<" inside the tag
                ' marks an opening and closing pair.
                Dim TempTag As String = strTag.Substring(1, strTag.Length - 2)
                Dim desiredPosition As Integer
                ' For a pair, the caret goes near the middle. For "<div></div>" (length 11),
                ' CInt(11 / 2 - 1) = CInt(4.5) = 4 by banker's rounding, which puts the caret
                ' after "<div" and before its ">". For a single tag, the caret lands two
                ' characters before the end.
                If TempTag.Contains("<") Then
                    desiredPosition = CInt(Length / 2 - 1) + selStart
                Else
                    desiredPosition = Length - 2 + selStart
                End If

                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectedText = strTag
                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).Select(desiredPosition, 0)
                TabControlForm.TurnOffAutoComplete()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AutoCompleteForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CaretLocation As Point = TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).GetPositionFromCharIndex(TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart)
        ' The vertical offset grows with zoom and font size. At zoom 1 and size 12 it is 100
        ' pixels; at zoom 2 and size 14 it is 104.
        Dim ZoomMod As Integer = CInt(TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).ZoomFactor * (TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).Font.Size - 12) + 100)
        Me.Location = New Point(CaretLocation.X, CaretLocation.Y + ZoomMod)

    End Sub
End Class

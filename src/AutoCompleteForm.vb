Public Class AutoCompleteForm
    Private Sub TagListBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagListBox.DoubleClick
        Try
            If TagListBox.SelectedIndex <> -1 Then
                Dim Selected_String As String = TagListBox.SelectedItem.ToString()
                Dim Length_Of_String As Integer = Selected_String.Length
                Dim Old_String As String = Selected_String
                Dim Start_Position As Integer = TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart
                ' Drops the first and last character; a "<" left inside means the entry has a
                ' closing tag.
                Old_String = Selected_String.Substring(1, Selected_String.Length - 2)
                Dim New_Start_Position As Integer
                If Old_String.Contains("<") Then
                    ' Paired entries put the caret right after the opening tag: "<b> </b>" (8
                    ' characters) gives start + 3. CInt rounds half to even, so the 23-character
                    ' "<fieldset> </fieldset> " gives start + 10.
                    New_Start_Position = CInt(Length_Of_String / 2 - 1) + Start_Position
                Else
                    ' Unpaired entries put the caret two characters before the end: "<img  />" (8)
                    ' gives start + 6.
                    New_Start_Position = Length_Of_String - 2 + Start_Position
                End If

                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectedText = Selected_String
                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).Select(New_Start_Position, 0)
                TabControlForm.TurnOffAutoComplete()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AutoCompleteForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Location As Point = TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).GetPositionFromCharIndex(TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart)
        Dim ZoomMod As Integer = CInt(TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).ZoomFactor * (TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).Font.Size - 12) + 100)
        Me.Location = New Point(Location.X, Location.Y + ZoomMod)

    End Sub
End Class

''' <summary>
''' Shows the online reference page for one HTML tag in an embedded browser, reducing the given list
''' entry to a bare tag name for the page address, and clears TagListForm.IsHelpOpen on closing.
''' </summary>
Public Class TagInformationWebBrowserForm
    Public Function CleanTag(ByVal strIn As String) As String
        Return System.Text.RegularExpressions.Regex.Replace(strIn, "[^\w\.@-]", "")
    End Function
    Public Sub New(ByVal Tag As String)
        InitializeComponent()

        Me.Text = "Tag Information - " & Tag

        Dim TagUrl As String
        Dim TempTag As String = Tag.Substring(1, Tag.Length - 2)


        If TempTag.Contains("<") Then
            ' For a pair such as "<a></a>", 7 / 2 = 3.5 converts to 4, keeping "<a><", which
            ' CleanTag then reduces to "a".
            TempTag = Tag.Substring(0, Tag.Length / 2)
        End If
        Tag = TempTag

        Tag = CleanTag(Tag)

        Select Case Tag
            Case "----"
                Tag = "comment"
            Case "b", "i", "big", "tt", "small"
                Tag = "font_style"
            Case "h1", "h2", "h3", "h4", "h5", "h6"
                Tag = "hn"
        End Select

        TagUrl = "http://www.w3schools.com/tags/tag_" & Tag & ".asp"

        Me.TagInformationWebBrowser.Navigate(TagUrl)

    End Sub


    Private Sub TagInformationWebBrowserForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TagListForm.IsHelpOpen = False
    End Sub
End Class

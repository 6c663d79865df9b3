''' <summary>
''' Offers a list of HTML tags that the user either inserts into the active editor of TabControlForm
''' by double-clicking or looks up in TagInformationWebBrowserForm through a menu item. Insertion
''' writes the entry at the caret and then moves the caret back inside it. The Load handler fills a
''' list of description texts, and the shared help flag is cleared by the browser form when it
''' closes.
''' </summary>
Public Class TagListForm
    ''' <summary>
    ''' Filled by the Load handler in a fixed order, so its texts are told apart only by position.
    ''' </summary>
    Private TagDescriptionList As New List(Of String)
    ''' <summary>
    ''' Shared so TagInformationWebBrowserForm can reset it through the class name on closing,
    ''' without holding a reference to this form.
    ''' </summary>
    Public Shared IsHelpOpen As Boolean = False

    ''' <summary>
    ''' Appends thirteen description texts and then twenty-three empty strings, leaving 36 entries.
    ''' </summary>
    Private Sub TagListForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TagDescriptionList.Add("The comment tag is used to insert comments in the source code. Comments are not displayed in the browsers.")
        TagDescriptionList.Add("The <!DOCTYPE> declaration must be the very first thing in your HTML document, before the <html> tag." & vbCrLf & "The <!DOCTYPE> declaration is not an HTML tag; it is an instruction to the web browser about what version of HTML the page is written in.")
        TagDescriptionList.Add("The <a> tag defines an anchor. An anchor can be used in two ways:" & vbCrLf & "To create a link to another document, by using the href attribute" & vbCrLf & "To create a bookmark inside a document, by using the name attribute")
        TagDescriptionList.Add("The <abbr> tag describes an abbreviated phrase." & vbCrLf & "By marking up abbreviations you can give useful information to browsers, spell checkers, translation systems and search-engine indexers.")
        TagDescriptionList.Add("The <acronym> tag defines an acronym." & vbCrLf & "An acronym can be spoken as if it were a word, example NATO, NASA, ASAP, GUI." & vbCrLf & "By marking up acronyms you can give useful information to browsers, spell checkers, translation systems and search-engine indexers.")
        TagDescriptionList.Add("The <address> tag defines the contact information for the author or owner of a document. This way, the reader is able to contact the document's owner." & vbCrLf & "The <address> element is usually added to the header or footer of a webpage.")
        TagDescriptionList.Add("The <area> tag defines an area inside an image-map (an image-map is an image with clickable areas)." & vbCrLf & "The <area> element is always nested inside a <map> tag.")
        ' This and the <big> entry repeat the same font-style introduction and differ only in
        ' their last line.
        TagDescriptionList.Add("The <tt>, <i>, <b>, <big>, and <small> tags are all font-style tags. Font-style tags are defined in HTML4, but it is strongly recommended to use CSS styling instead." & vbCrLf & "<b> " & vbTab & "Renders as bold text")
        TagDescriptionList.Add("The <base> tag specifies the base URL/target for all relative URLs in a document." & vbCrLf & "The <base> tag goes inside the <head> element.")
        TagDescriptionList.Add("bdo stands for Bi-Directional Override." & vbCrLf & "The <bdo> tag is used to override the current text direction.")
        TagDescriptionList.Add("The <tt>, <i>, <b>, <big>, and <small> tags are all font-style tags. Font-style tags are defined in HTML4, but it is strongly recommended to use CSS styling instead." & vbCrLf & "<big> " & vbTab & "Renders as bigger text")
        TagDescriptionList.Add("The <blockquote> tag defines a long quotation." & vbCrLf & "Browsers usually indent <blockquote> elements.")
        TagDescriptionList.Add("The <body> tag defines the document's body." & vbCrLf & "The <body> element contains all the contents of an HTML document, such as text, hyperlinks, images, tables, lists, etc.")

        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")
        TagDescriptionList.Add("")

    End Sub

    Private Sub TagListBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagListBox.DoubleClick
        ' Any exception, such as Substring failing on an item shorter than two characters, is
        ' caught and ignored.
        Try
            If TagListBox.SelectedIndex <> -1 Then
                Dim strTag As String = TagListBox.SelectedItem.ToString
                Dim Length As Integer = strTag.Length

                ' Read before inserting, because assigning SelectedText replaces the selection
                ' from this position and leaves the caret after the inserted text.
                Dim selStart As Integer = TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart

                ' Drops the first and last character; a "<" still inside means the entry is an
                ' opening and closing pair.
                Dim TempTag As String = strTag.Substring(1, strTag.Length - 2)

                Dim desiredPosition As Integer
                If TempTag.Contains("<") Then
                    ' Aims at the middle: "<html></html>" has length 13, 13 / 2 - 1 = 5.5, and
                    ' CInt rounds to the even 6, just after "<html>".
                    desiredPosition = CInt((Length / 2) - 1) + selStart
                Else
                    ' Puts the caret two characters before the end of the inserted text; for
                    ' "<br>" that is selStart + 2.
                    desiredPosition = (Length - 2) + selStart
                End If

                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectedText = strTag
                ' Replaces the caret position that the SelectedText assignment left at the end of
                ' the tag.
                TabControlForm.RichTextBoxes(TabControlForm.CurrentIndex).SelectionStart = desiredPosition
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a new non-modal window for the selected entry on every click; with nothing selected
    ''' nothing happens.
    ''' </summary>
    Private Sub TagInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagInformationToolStripMenuItem.Click
        If TagListBox.SelectedIndex <> -1 Then
            Dim newTagInformationWebBrowserForm As New TagInformationWebBrowserForm(TagListBox.SelectedItem.ToString)
            newTagInformationWebBrowserForm.Show()
        End If
    End Sub
End Class

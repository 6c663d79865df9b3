' Holds four lists for open files: file names, RichTextBox controls, WebBrowser controls and
' TabPage objects. Each property returns the list itself, so callers add and remove entries
' directly. Read-only only stops the list from being replaced.
Imports System.Windows.Forms

Public Class FilesListClass

    Private _FileList As New List(Of String)
    Private _RichTextBoxList As New List(Of RichTextBox)
    Private _WebBrowserList As New List(Of WebBrowser)
    Private _TabPageList As New List(Of TabPage)

    Public ReadOnly Property FileList As List(Of String)
        Get
            Return Me._FileList
        End Get
    End Property

    Public ReadOnly Property RichTextBoxList As List(Of RichTextBox)
        Get
            Return Me._RichTextBoxList
        End Get
    End Property

    Public ReadOnly Property WebBrowserList As List(Of WebBrowser)
        Get
            Return Me._WebBrowserList
        End Get
    End Property

    Public ReadOnly Property TabPageList As List(Of TabPage)
        Get
            Return Me._TabPageList
        End Get
    End Property

End Class

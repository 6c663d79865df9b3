''' <summary>
''' Shows the version string from the main form's settings when the dialog loads, and closes it on
''' its button.
''' </summary>
Public Class AboutForm
    Private Sub AboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Text = "Version " & TabControlForm.Settings.Version
    End Sub

    Private Sub CloseAboutButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAboutButton.Click
        Me.Close()
    End Sub
End Class

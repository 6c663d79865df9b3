Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.HTMLLiveView.TabControlForm
        End Sub
    End Class
End Namespace

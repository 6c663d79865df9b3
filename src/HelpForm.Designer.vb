<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpForm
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
        Me.HelpWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'HelpWebBrowser
        '
        Me.HelpWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HelpWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.HelpWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.HelpWebBrowser.Name = "HelpWebBrowser"
        Me.HelpWebBrowser.Size = New System.Drawing.Size(608, 515)
        Me.HelpWebBrowser.TabIndex = 0
        Me.HelpWebBrowser.Url = New System.Uri("http://www.helpsite.example/HTMLLive/help.html", System.UriKind.Absolute)
        '
        'HelpForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 515)
        Me.Controls.Add(Me.HelpWebBrowser)
        Me.Name = "HelpForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTML Live View - Help"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpWebBrowser As System.Windows.Forms.WebBrowser
End Class

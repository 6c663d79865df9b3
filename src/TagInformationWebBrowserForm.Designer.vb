<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TagInformationWebBrowserForm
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
        Me.TagInformationWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'TagInformationWebBrowser
        '
        Me.TagInformationWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TagInformationWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.TagInformationWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.TagInformationWebBrowser.Name = "TagInformationWebBrowser"
        Me.TagInformationWebBrowser.Size = New System.Drawing.Size(852, 677)
        Me.TagInformationWebBrowser.TabIndex = 0
        '
        'TagInformationWebBrowserForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 677)
        Me.Controls.Add(Me.TagInformationWebBrowser)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TagInformationWebBrowserForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HTML Live View - Tag Information"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TagInformationWebBrowser As System.Windows.Forms.WebBrowser
End Class

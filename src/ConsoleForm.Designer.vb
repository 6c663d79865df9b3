<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConsoleForm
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
        Me.EditLineTextBox = New System.Windows.Forms.TextBox()
        Me.GoButton = New System.Windows.Forms.Button()
        Me.ConsoleDataRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'EditLineTextBox
        '
        Me.EditLineTextBox.BackColor = System.Drawing.Color.Black
        Me.EditLineTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditLineTextBox.Font = New System.Drawing.Font("Consolas", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EditLineTextBox.ForeColor = System.Drawing.Color.Lime
        Me.EditLineTextBox.Location = New System.Drawing.Point(0, 331)
        Me.EditLineTextBox.MaxLength = 1000
        Me.EditLineTextBox.Name = "EditLineTextBox"
        Me.EditLineTextBox.Size = New System.Drawing.Size(654, 19)
        Me.EditLineTextBox.TabIndex = 0
        '
        'GoButton
        '
        Me.GoButton.Location = New System.Drawing.Point(977, 469)
        Me.GoButton.Name = "GoButton"
        Me.GoButton.Size = New System.Drawing.Size(75, 23)
        Me.GoButton.TabIndex = 1
        Me.GoButton.Text = "Button1"
        Me.GoButton.UseVisualStyleBackColor = True
        '
        'ConsoleDataRichTextBox
        '
        Me.ConsoleDataRichTextBox.BackColor = System.Drawing.Color.Black
        Me.ConsoleDataRichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ConsoleDataRichTextBox.DetectUrls = False
        Me.ConsoleDataRichTextBox.Font = New System.Drawing.Font("Consolas", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConsoleDataRichTextBox.ForeColor = System.Drawing.Color.Lime
        Me.ConsoleDataRichTextBox.Location = New System.Drawing.Point(0, 0)
        Me.ConsoleDataRichTextBox.Name = "ConsoleDataRichTextBox"
        Me.ConsoleDataRichTextBox.ReadOnly = True
        Me.ConsoleDataRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.ConsoleDataRichTextBox.Size = New System.Drawing.Size(654, 330)
        Me.ConsoleDataRichTextBox.TabIndex = 2
        Me.ConsoleDataRichTextBox.Text = ""
        Me.ConsoleDataRichTextBox.WordWrap = False
        '
        'ConsoleForm
        '
        Me.AcceptButton = Me.GoButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 352)
        Me.Controls.Add(Me.ConsoleDataRichTextBox)
        Me.Controls.Add(Me.GoButton)
        Me.Controls.Add(Me.EditLineTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConsoleForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HTML Live View - Console"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EditLineTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GoButton As System.Windows.Forms.Button
    Friend WithEvents ConsoleDataRichTextBox As System.Windows.Forms.RichTextBox
End Class

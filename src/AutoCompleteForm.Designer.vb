<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoCompleteForm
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
        Me.TagListBox = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'TagListBox
        '
        Me.TagListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TagListBox.FormattingEnabled = True
        Me.TagListBox.ItemHeight = 20
        Me.TagListBox.Items.AddRange(New Object() {"<!-- -->", "<!doctype>", "<a> </a>", "<abbr> </abbr>", "<acronym> </acronym>", "<address> </address>", "<area  />", "<b> </b>", "<base  />", "<bdo> </bdo>", "<big> </big>", "<blockquote> </blockquote>", "<body> </body>", "<br/>", "<button> </button>", "<caption> </caption>", "<cite> </cite>", "<code> </code>", "<col  />", "<colgroup> </colgroup>", "<dd> </dd>", "<del> </del>", "<dfn> </dfn>", "<div> </div>", "<dl> </dl>", "<dt> </dt>", "<em> </em>", "<fieldset> </fieldset> ", "<form> </form>", "<frame  />", "<frameset> </frameset>", "<h1> </h1>", "<h2> </h2>", "<h3> </h3>", "<h4> </h4>", "<h5> </h5>", "<h6> </h6>", "<head> </head>", "<hr  />", "<html> </html>", "<i> </i>", "<iframe> </iframe>", "<img  />", "<input  />", "<ins> </ins>", "<kbd> </kbd>", "<label> </label>", "<legend> </legend>", "<li> </li>", "<link  />", "<map> </map>", "<meta  />", "<noframes> </noframes>", "<noscript> </noscript>", "<object> </object>", "<ol> </ol>", "<optgroup> </optgroup>", "<option> </option>", "<p> </p>", "<param  />", "<pre> </pre>", "<q> </q>", "<samp> </samp>", "<script> </script>", "<select> </select>", "<small> </small>", "<span> </span>", "<strong> </strong>", "<style> </style>", "<sub> </sub>", "<sup> </sup>", "<table> </table>", "<tbody> </tbody>", "<td> </td>", "<textarea> </textarea>", "<tfoot> </tfoot>", "<th> </th>", "<thead> </thead>", "<title> </title>", "<tr> </tr>", "<tt> </tt>", "<ul> </ul>", "<var> </var>"})
        Me.TagListBox.Location = New System.Drawing.Point(0, 0)
        Me.TagListBox.Name = "TagListBox"
        Me.TagListBox.Size = New System.Drawing.Size(242, 164)
        Me.TagListBox.TabIndex = 0
        '
        'AutoCompleteForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 164)
        Me.Controls.Add(Me.TagListBox)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoCompleteForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "AutoCompleteForm"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TagListBox As System.Windows.Forms.ListBox
End Class

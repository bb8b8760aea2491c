''' <summary>
''' The error log: every step that fails appends its message here, and the ` key or the error
''' indicator shows it. The same window as converter's Form2: a full-size black box of white text.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class errorForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.Black
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.ForeColor = System.Drawing.Color.White
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Text = ""
        '
        'errorForm
        '
        Me.ClientSize = New System.Drawing.Size(544, 281)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Name = "errorForm"
        Me.Text = "error"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
End Class

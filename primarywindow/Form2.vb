''' <summary>
''' The gadget preview: a plain borderless window that only shows its background image. Form1 sets
''' the image, the place and the size while the pointer is over a gadget button.
''' </summary>
Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ShowInTaskbar = False
        StartPosition = FormStartPosition.Manual
    End Sub
End Class

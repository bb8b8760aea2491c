''' <summary>
''' A form whose Load handler is empty, so loading it runs none of its own code.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

Imports System.Runtime.InteropServices

Public NotInheritable Class AboutBox1
    Dim haloBmp As Bitmap
    Dim lines as String()
#Region "Constructor"

    Public Sub New()
        ' Each line of the language file is one label, picked by position (223 to 225 in Load), so
        ' the file's line order must not change. The file is read as UTF-16.
        lines = IO.File.ReadAllLines(Application.StartupPath + "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), System.Text.Encoding.Unicode)
        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()



        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

    End Sub
#End Region
    <DllImport("dwmapi.dll", CharSet:=CharSet.Auto)> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As Rectangle) As Int32
    End Function
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Public Declare Sub ReleaseCapture Lib "user32" ()
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As Integer
    Private Declare Function TrackPopupMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal wFlags As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As IntPtr, ByVal lprc As Integer) As Integer
    <DllImport("dwmapi.dll", CharSet:=CharSet.Auto)> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)
    End Sub

    Private Sub AboutBox1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Настраиваем форму, используя сведения о сборке.
        Try
            Dim title As String
            If My.Application.Info.Title <> "" Then
                title = My.Application.Info.Title
            Else
                title = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            Me.Text = String.Format(lines(223) + " {0}", title)

            'Glowing Text
            DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))

            Dim glowColor As Color = Color.FromName(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "glow", Nothing))
            Dim textColor As Color = Color.FromName(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "forecolor", Nothing))
            Dim aboutText As String = (lines(224) + My.Application.Info.ProductName + vbCrLf + String.Format(lines(225) + " {0}", My.Application.Info.Version.ToString()) + vbCrLf + "Author: Example Author ")
            ' The size is in pixels because GraphicsPath.AddString treats the size as an em height
            ' in drawing units. This keeps the halo and the text the same size.
            Dim textFont As Font = New Font(Me.Font.FontFamily, 20, Me.Font.Style, GraphicsUnit.Pixel)
            ' The halo is built once here and reused on every Paint.
            haloBmp = halotext(aboutText, textFont, glowColor, textColor)
            textFont.Dispose()
        Catch ex As Exception
            ' On any failure the error goes to Form2's log, and haloBmp stays Nothing, so Paint
            ' skips it.
            Form2.RichTextBox1.Text &= vbCrLf + ex.Message + "(A1)"
        End Try
 
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub AboutBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'форма 
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            ReleaseCapture()
            ' ReleaseCapture comes first so the system can take over the mouse. WM_NCLBUTTONDOWN
            ' with HTCAPTION then makes the press act like a drag on the title bar.
            SendMessage(Me.Handle, &HA1, 2, 0)
        End If
        'меню формы
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The picked item (&H100, TPM_RETURNCMD) is sent as WM_SYSCOMMAND (&H112).
            SendMessage(Me.Handle, &H112, TrackPopupMenu(GetSystemMenu(Me.Handle, 0), &H100, Cursor.Position.X, Cursor.Position.Y, 0, Me.Handle, 0), 0)
        End If
    End Sub

    Private Sub AboutBox1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim enabled As Integer = 0
        DwmIsCompositionEnabled(enabled)
        ' Only with DWM composition is the extended frame rendered as glass, where black client
        ' pixels show through as glass.
        If enabled > 0 Then
            'Obtain handle of this form window
            'Extend desktop  compositiom region into this window client area 
            DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))
            Me.BackColor = Color.Black
        Else
            'Remove glass on operating systems (windows vistas/sevens /ctp build without dwm enabled
            ' A form takes no transparent colour, so it gets the plain window colour.
            Me.BackColor = SystemColors.Control
        End If
        If haloBmp IsNot Nothing Then
            Dim onCenter As Point = New Point(20, 20)
            e.Graphics.DrawImageUnscaled(haloBmp, onCenter)
        End If
    End Sub

    Public Function halotext(ByVal text As String, ByVal fnt As Font, ByVal haloColor As Color, ByVal foreColor As Color) As Bitmap
        'Create simply graphics object
        Dim gr As Graphics = Me.CreateGraphics()
        'Create a rectangle as large as the text we want to draw      
        Dim sz As Size = Size.Round(gr.MeasureString(text, fnt, Me.ClientSize))
        ' The path is laid out in this same origin rectangle, so its coordinates match the output
        ' bitmap.
        Dim rcsrc As Rectangle = New Rectangle(New Point(0, 0), sz)
        gr.Dispose()
        'Create bmp object who store a 5 times shrunk version of text
        Dim bmp As Bitmap = New Bitmap(sz.Width \ 5, sz.Height \ 5)

        'Define a shrinking matrix 
        Dim scaleMx As Drawing2D.Matrix = New Drawing2D.Matrix(1 / 5, 0, 0, 1 / 5, -1 / 5, -1 / 5)

        ' We draw inside the bmp object
        gr = Graphics.FromImage(bmp)

        'Set highhest quality for our shrinking
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        'Apply the shrink transform 
        gr.Transform = scaleMx
        '- Add the string in the path object (who store the outline of text shapes)
        Dim path As Drawing2D.GraphicsPath = New Drawing2D.GraphicsPath()
        path.AddString(text, fnt.FontFamily, fnt.Style, fnt.Size, rcsrc, StringFormat.GenericTypographic)
        'rember to draw multiple time using the harlo color pen for the first pass to expand 
        'width text outline and our second pass using haloBrush to fill expanded area
        Dim haloPen As New Pen(haloColor, 1.0F), haloBrush As New SolidBrush(haloColor)
        gr.DrawPath(haloPen, path)
        gr.FillPath(haloBrush, path)
        haloPen.Dispose() : haloBrush.Dispose()
        gr.Dispose()

        ' create output bitmap
        Dim result As Bitmap = New Bitmap(rcsrc.Width, rcsrc.Height)

        ' draw source bitmap block into output bitmap
        gr = Graphics.FromImage(result)

        '::::::::::::: Set high quality for our resizing 
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' Bicubic stretching of the small bitmap is what softens the halo edges.
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        'Shift rect to simulate a drop shadow of one pixel
        rcsrc.Offset(1, 1)
        ' Overlay selected text (without color fill)
        gr.DrawImage(bmp, rcsrc)
        bmp.Dispose()
        ' The sharp text is filled at the unshifted position over the halo, which is shifted by
        ' one pixel.
        Dim foreBrush As New SolidBrush(foreColor)
        gr.FillPath(foreBrush, path)
        foreBrush.Dispose()
        gr.Dispose()
        path.Dispose()
        Return result
    End Function

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        Try
            ' Any failure to open the link is ignored.
            System.Diagnostics.Process.Start("http://author-site.example")
        Catch ex As Exception
        End Try
    End Sub
End Class

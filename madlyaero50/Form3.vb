' A journal window placed beside Form1 holds text in RichTextBox1, which its toolbar saves,
' copies, clears, prints or hides. On load it extends the DWM glass frame into the client area and
' loads the button icons from the "image journal" folder under the startup path. Each Panel1
' repaint checks again whether composition is on and picks the panel's background to match.
' Pressing the mouse on the form drags it with the left button or opens its system menu with the
' right button.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Public Class Form3

    <DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As Rectangle) As Integer
    End Function
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Public Declare Sub ReleaseCapture Lib "user32" ()
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As Integer
    Private Declare Function TrackPopupMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal wFlags As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As IntPtr, ByVal lprc As Integer) As Integer
    <DllImport("dwmapi.dll")> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Rectangle is laid out like the MARGINS structure (left, right, top, bottom), so its
        ' third value, the form height, becomes the top margin of the glass.
        Call DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))
        ' Docks to Form1's right edge at the same top: Form1 at (100, 50) and 400 wide puts this
        ' form at (500, 50).
        Me.Location = New Point(Form1.Location.X + Form1.Width, Form1.Location.Y)
        ' Each icon file must exist, or New Bitmap throws and the rest of the load handler is
        ' skipped.
        ToolStripButton1.Image = New Bitmap(Application.StartupPath + "\image journal\save.png")
        ToolStripButton2.Image = New Bitmap(Application.StartupPath + "\image journal\Copy.png")
        ToolStripButton3.Image = New Bitmap(Application.StartupPath + "\image journal\close.png")
        ToolStripButton4.Image = New Bitmap(Application.StartupPath + "\image journal\clear.png")
        ToolStripButton5.Image = New Bitmap(Application.StartupPath + "\image journal\Print.png")
        ToolStripButton1.Text = "Сохранить"
        ToolStripButton2.Text = "Копировать"
        ToolStripButton3.Text = "Закрыть"
        ToolStripButton4.Text = "Очистить"
        ToolStripButton5.Text = "Печатать"
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim enabled As Integer = 0
        DwmIsCompositionEnabled(enabled)
        ' Any nonzero value means composition is on, and black areas inside the extended frame
        ' then show as glass.
        If enabled > 0 Then
            Call DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Panel1.Height, 0))
            Panel1.BackColor = Color.Black
        Else
            Panel1.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Form3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            ReleaseCapture()
            ' Sending WM_NCLBUTTONDOWN (&HA1) with HTCAPTION (2) makes Windows treat the press as
            ' a title-bar drag, and ReleaseCapture first frees the form's mouse capture so that
            ' drag can begin.
            SendMessage(Me.Handle, &HA1, 2, 0)
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim hMenu As IntPtr = GetSystemMenu(Me.Handle, False)
            ' The picked item (&H100, TPM_RETURNCMD) is sent as WM_SYSCOMMAND (&H112).
            SendMessage(Me.Handle, &H112, TrackPopupMenu(hMenu, &H100, Cursor.Position.X, Cursor.Position.Y, 0, Me.Handle, 0), 0)
        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Hiding instead of closing keeps the instance and its text for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Текстовой документ | *.txt"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' This saves plain UTF-16 text, so any rich formatting is lost.
            RichTextBox1.SaveFile(sfd.FileName, RichTextBoxStreamType.UnicodePlainText)
        End If
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim res As DialogResult = PrintDialog1.ShowDialog

        If res = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If


    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' With nothing selected, SelectedText is empty and SetText throws, so the catch copies
            ' the whole text, skipping the copy if that is empty too.
            My.Computer.Clipboard.SetText(RichTextBox1.SelectedText)
        Catch ex As Exception
            If RichTextBox1.Text <> "" Then
                My.Computer.Clipboard.SetText(RichTextBox1.Text)
            End If
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        RichTextBox1.Text = ""
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The journal's text goes onto the page inside its margins.
        e.Graphics.DrawString(RichTextBox1.Text, RichTextBox1.Font, Brushes.Black, e.MarginBounds)
    End Sub

End Class

Imports System.IO
Imports System.IO.Packaging
Imports System.Drawing.Drawing2D
Imports System.Text
Imports System.Media
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

    Dim lines As String() '전체 라인 배열

    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As Rectangle) As Integer
    End Function
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)
    End Sub
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Public Declare Sub ReleaseCapture Lib "user32" ()
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As Integer
    Private Declare Function TrackPopupMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal wFlags As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As IntPtr, ByVal lprc As Integer) As Integer
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HT_CAPTION As Integer = 2

    Private Sub Form1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Char.ToLower(e.KeyChar) = "`" Then
            ' Marking it handled keeps the backtick out of the focused control.
            e.Handled = True
            errorForm.Show()
        End If
    End Sub
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.PictureBox3.Hide()
            ' If this throws (for example, the language file is missing), loads() and the frame
            ' extension are skipped and the error is logged below. With no language stored yet
            ' the English file is read, and loads() sends the user to setup.
            lines = File.ReadAllLines(Application.StartupPath & "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), System.Text.Encoding.Unicode)
            loads()
            Dim hWnd As IntPtr = Me.Handle     'Provide the hWnd of the form you want to extend
            ' The third value is the top inset, set to the form's height so the glass frame covers
            ' the whole client height.
            Dim marInset As New Rectangle(0, 0, Me.Height, 0)  'Construct the rectangle to indicate margins: left, right, top & bottom
            DwmExtendFrameIntoClientArea(hWnd, marInset)     'Call the ExtendFrame into client area
            ' The error indicator shows while the error log holds text.
            If errorForm.RichTextBox1.Text.Length <> 0 Then PictureBox3.Show()
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf & ex.Message & "(error - 1)"
        End Try
    End Sub

End Class

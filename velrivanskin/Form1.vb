' A startup window that reads language and registration values from the current user's registry.
' If either is absent, it hands off to another program and closes. Otherwise it extends the glass
' frame and loads two flag pictures, then points an embedded browser at a page chosen by the
' stored language. The window has no title bar of its own, so the form's mouse handler drags it
' with the left button and opens its system menu with the right button. Each flag picture switches
' the page and drops down while hovered, and resizing keeps both flags anchored to the right edge.
Imports System.Runtime.InteropServices


Public Class Form1


    ''' <summary>
    ''' The margins structure is four integers: left, right, top and bottom. A Rectangle passes its
    ''' X, Y, Width and Height in that same order, so New Rectangle(0, 0, h, 0) extends the glass h
    ''' pixels down from the top.
    ''' </summary>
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

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Len of a missing value is 0, so an absent key sends the user to the other program.
            Dim LanguageVELRIVAN As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", Nothing)
            Dim regVELRIVAN As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\reg", "reg", Nothing)
            If Len(LanguageVELRIVAN) = 0 Or regVELRIVAN = 0 Then
                Process.Start(Application.StartupPath & "\primary window.exe")
                Me.Close()
            End If
        Catch ex As Exception
            ' A registry failure is only reported, and loading goes on.
            MsgBox(ex.Message & "(global error)")
        End Try
        DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))

        Try
            ' The image loads share this Try, so a failed registry write leaves both pictures
            ' empty, just as a missing image file does.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver skin", Application.ProductVersion)

            PictureBox1.Image = New Bitmap(Application.StartupPath & "\imageFlag\ru.png")
            PictureBox2.Image = New Bitmap(Application.StartupPath & "\imageFlag\flag.png")
         
        Catch ex As Exception

        End Try

      
        ' A stored 0 selects the Russian page and a stored 1 selects the English one.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\velrivan skin", "Language", Nothing) = 0 Then
            WebBrowser1.Navigate("http://news.example/velrivanRus.html")
        End If

        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\velrivan skin", "Language", Nothing) = 1 Then
            WebBrowser1.Navigate("http://news.example/velrivanEn.html")
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Composition is checked on every paint, because it can be switched on or off while the
        ' window is open.
        Dim enabled As Integer = 0
        DwmIsCompositionEnabled(enabled)
        If enabled > 0 Then
            ' With glass on, DWM renders black pixels in the extended area as glass, so Panel1
            ' shows through.
            DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Panel1.Height, 0))
            Panel1.BackColor = Color.Black
        Else
            Panel1.BackColor = Color.Transparent
        End If
    End Sub


    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' &HA1 with 2 tells Windows that the left button went down on the caption. Windows then
        ' drags the window, after ReleaseCapture frees the capture the form took on mouse down.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            ReleaseCapture()
            SendMessage(Me.Handle, &HA1, 2, 0)

        End If


        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The picked item (&H100, TPM_RETURNCMD) is sent as WM_SYSCOMMAND (&H112).
            SendMessage(Me.Handle, &H112, TrackPopupMenu(GetSystemMenu(Me.Handle, 0), &H100, Cursor.Position.X, Cursor.Position.Y, 0, Me.Handle, Nothing), 0)

        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        WebBrowser1.Navigate("http://news.example/velrivanRus.html")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        WebBrowser1.Navigate("http://news.example/velrivanEn.html")
    End Sub


    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' The flag sits at 12 and drops 8 pixels, to 20, while the pointer is over it.
        PictureBox1.Top = 12

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        PictureBox1.Top = 20
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Top = 12
    End Sub

    Private Sub PictureBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseMove
        PictureBox2.Top = 20
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Both offsets use PictureBox2's width. With Width 800 and a width of 32, PictureBox2 sits
        ' at 738 and PictureBox1 at 738 - 32 - 30 = 676.
        PictureBox2.Left = Me.Width - PictureBox2.Width - 30

        PictureBox1.Left = PictureBox2.Left - PictureBox2.Width - 30

    End Sub


    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class

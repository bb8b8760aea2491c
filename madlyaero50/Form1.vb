' Runs a calculator window whose keyboard, clipboard and tray behavior is driven by registry
' values under HKEY_CURRENT_USER\Software\velrivan.5.x and by captions read from a language file
' in the constructor. KeyPress forwards typed characters to the button click handlers. KeyDown
' handles Ctrl hotkeys that open other forms or launch helper programs, plus Backspace, Enter and
' copy, cut and paste on displayText and Label1, and the context-menu handlers reuse it with
' synthesized key events. On closing, the form can cancel the close and hide behind NotifyIcon1,
' whose menu handlers later restore it, launch menu.exe, show the about box or exit. hideOnClose
' links TrayExit to FormClosing, and NotifyIcon1.Visible tells FormClosed whether to save the
' window position.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changed here only by Ctrl+V: a numeric paste happens only while it is 0 or 1, and a paste
    ''' made at 1 sets it back to 0.
    ''' </summary>
    Dim sign_Indicator As Integer
    ''' <summary>
    ''' Set to 1 here only by a numeric Ctrl+V paste.
    ''' </summary>
    Dim numberEntered As Integer
    ''' <summary>
    ''' Lines of the language file, looked up by fixed index; the tray tooltip and menu need entries
    ''' 172 to 176, so a file with fewer than 177 lines makes the tray branch of FormClosing throw.
    ''' </summary>
    Dim lines() As String
    Dim hideOnClose As Integer

    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As Rectangle) As Integer
    End Function
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Public Declare Sub ReleaseCapture Lib "user32" ()
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As Integer
    Private Declare Function TrackPopupMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal wFlags As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As IntPtr, ByVal lprc As Integer) As Integer
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)
    End Sub

    Public Sub New()
        ' The language file is read before Load, which takes its captions by position.
        lines = IO.File.ReadAllLines(Application.StartupPath + "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), System.Text.Encoding.Unicode)
        InitializeComponent()
        ' Closing hides the calculator to the tray when "form Notify Icon" is 1; TrayExit sets 0 to exit.
        hideOnClose = 1
    End Sub

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents displayText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Both stored coordinates are read first because the position is only rewritten when a
            ' nonzero x and y are already stored.
            Dim PositionX0 As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "x", Nothing)
            Dim PositionY0 As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "y", Nothing)
            ' A window hidden to the tray or minimized is skipped, since a minimized window's Left
            ' and Top do not give its restored position; after a tray restore NotifyIcon1.Visible
            ' is False again, so saving resumes.
            If NotifyIcon1.Visible = True Then
                Exit Sub
            ElseIf Me.WindowState = FormWindowState.Minimized Then
                Exit Sub
            ElseIf PositionX0 <> 0 And PositionY0 <> 0 Then
                ' Only a left and top edge below the primary working area's width and height are
                ' saved; for example with a 1920 by 1040 working area, Left 2000 on a second
                ' monitor is not stored and the old value stays.
                If Me.Left < Screen.PrimaryScreen.WorkingArea.Width And Me.Top < Screen.PrimaryScreen.WorkingArea.Height Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "x", Me.Left)
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "y", Me.Top)
                End If
            End If
        Catch ex As Exception
            ' Failures are appended to the Form2 text box with a tag instead of being shown, so
            ' nothing interrupts the close.
            Form2.RichTextBox1.Text &= vbCrLf & ex.Message & "(error-29)"
        End Try
    End Sub

    ''' <summary>
    ''' When hideOnClose is 1 and the "form Notify Icon" value is 1, closing hides the window to the tray
    ''' instead of closing. Any exception before e.Cancel is set lets the close go ahead, and the
    ''' error is logged to Form2.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' TrayExit sets hideOnClose to 0 first so that Application.Exit is not cancelled here.
            If hideOnClose = 1 Then
                ' Only a stored value equal to 1 enables tray hiding; any other value lets the
                ' form close normally.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", Nothing) = 1 Then
                    ' The window is minimized and hidden before the icon appears; TrayRestore and
                    ' TrayDoubleClick undo these three steps.
                    Me.WindowState = FormWindowState.Minimized
                    Me.Hide()
                    NotifyIcon1.Visible = True
                    ' Each close builds the icon and menu anew, so the previous ones are released.
                    Dim trayIcon As System.Drawing.Icon = NotifyIcon1.Icon
                    NotifyIcon1.Icon = New System.Drawing.Icon(Application.StartupPath & "\calc.ico")
                    ' The old icon is disposed only after the new one is assigned, so NotifyIcon1
                    ' never holds a disposed icon; the null check covers a close where no icon was
                    ' set.
                    trayIcon?.Dispose()
                    NotifyIcon1.Text = lines(172)
                    ' The four items run TrayRestore, TrayStartMenu, TrayAbout and TrayExit in
                    ' that order, with captions from language entries 173 to 176.
                    Dim trayMenu As New System.Windows.Forms.ContextMenuStrip
                    Dim restoreItem As New ToolStripMenuItem
                    restoreItem.Text = lines(173)
                    restoreItem.Tag = "1"
                    AddHandler restoreItem.Click, AddressOf TrayRestore
                    trayMenu.Items.Add(restoreItem)
                    Dim menuItem As New ToolStripMenuItem
                    menuItem.Text = lines(174)
                    menuItem.Tag = "2"
                    AddHandler menuItem.Click, AddressOf TrayStartMenu
                    trayMenu.Items.Add(menuItem)
                    Dim aboutItem As New ToolStripMenuItem
                    aboutItem.Text = lines(175)
                    aboutItem.Tag = "3"
                    AddHandler aboutItem.Click, AddressOf TrayAbout
                    trayMenu.Items.Add(aboutItem)
                    Dim exitItem As New ToolStripMenuItem
                    exitItem.Text = lines(176)
                    exitItem.Tag = "4"
                    AddHandler exitItem.Click, AddressOf TrayExit
                    trayMenu.Items.Add(exitItem)
                    NotifyIcon1.ContextMenuStrip?.Dispose()
                    NotifyIcon1.ContextMenuStrip = trayMenu

                    ' Double-clicking the tray icon restores the window through TrayDoubleClick.
                    AddHandler NotifyIcon1.DoubleClick, AddressOf TrayDoubleClick

                    ' A value of 0 selects the system renderer and 1 the manager renderer; any
                    ' other value leaves the strip's render mode as created.
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 0 Then
                        trayMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
                    End If
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 1 Then
                        trayMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
                    End If
                    ' An empty or missing value keeps the default color. A stored value is converted
                    ' to an Integer and read as a packed ARGB color.
                    Dim color As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "color", Nothing)
                    Dim forecolor As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "fore color", Nothing)
                    If Len(color) <> 0 Then
                        ' For example a stored "-16777216" is 0xFF000000, which gives opaque
                        ' black; the fore color below is converted the same way.
                        trayMenu.BackColor = System.Drawing.Color.FromArgb(color)
                    End If
                    If Len(forecolor) <> 0 Then
                        trayMenu.ForeColor = System.Drawing.Color.FromArgb(forecolor)
                    End If
                    ' Cancelling last keeps the form alive but hidden, so a later restore shows
                    ' the same instance with its display and Label1 unchanged.
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbCrLf & ex.Message & "(error-28)"
        End Try
    End Sub

    ''' <summary>
    ''' Shows the window, returns it to Normal and hides the tray icon, which lets FormClosed save
    ''' the position again; unlike TrayRestore it leaves ShowInTaskbar as it is.
    ''' </summary>
    Private Sub TrayDoubleClick()

        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Restores the window, sets it to appear on the taskbar and hides the tray icon; the form was
    ''' only hidden, so its calculator state is as it was left.
    ''' </summary>
    Private Sub TrayRestore()
        WindowState = FormWindowState.Normal
        ShowInTaskbar = True
        Me.Show()
        NotifyIcon1.Visible = False
    End Sub

    ''' <summary>
    ''' Launches menu.exe from the executable's folder; a failure is logged to Form2 and also shown
    ''' in a message box.
    ''' </summary>
    Private Sub TrayStartMenu()
        Try
            Process.Start(Application.StartupPath + "\menu.exe")
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbCrLf & ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Shows AboutBox1 while the calculator stays hidden in the tray.
    ''' </summary>
    Private Sub TrayAbout()
        AboutBox1.Show()

    End Sub

    Private Sub TrayExit()
        hideOnClose = 0
        Application.Exit()
    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each hotkey compares the lowercased character of the key code with a single-character
        ' registry value and needs Ctrl held; for example Ctrl+J gives Keys.J, 74, then "J", then
        ' "j", so Form3 opens when the Journal value is "j".
        Try

            If Char.ToLower(ChrW(e.KeyCode)) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Journal", Nothing) And e.Control Then
                Form3.Show()
            End If
            If Char.ToLower(ChrW(e.KeyCode)) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Menu", Nothing) And e.Control Then
                Process.Start(Application.StartupPath + "\menu.exe")
            End If
            If Char.ToLower(ChrW(e.KeyCode)) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Converter", Nothing) And e.Control Then
                Process.Start(Application.StartupPath + "\converter.exe")
            End If
            If Char.ToLower(ChrW(e.KeyCode)) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "reference material", Nothing) And e.Control Then
                Process.Start(Application.StartupPath + "\reference material.exe")
            End If
            If Char.ToLower(ChrW(e.KeyCode)) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "settings", Nothing) And e.Control Then
                Process.Start(Application.StartupPath + "\Setting velrivan.exe")
            End If

        Catch ex As Exception
            ' A failing hotkey, such as a missing executable, shows its message and skips the
            ' remaining hotkey checks, but the keys below are still handled because they come
            ' after this Try.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try

        ' Backspace and Enter call the button handlers directly, passing the key event arguments
        ' as e.
        If e.KeyCode = Keys.Back Then
            Button26_Click(Button26, e)
        End If

        If e.KeyCode = Keys.Enter Then
            Button21.Focus()
            Button21_Click(Button21, e)

        End If
        If e.KeyCode = Keys.C And e.Control Then
            Try
                My.Computer.Clipboard.SetText(displayText.Text)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try

        End If

        If e.KeyCode = Keys.X And e.Control Then
            Try
                My.Computer.Clipboard.SetText(displayText.Text)
                ' The display text is taken as the tail of Label1: with Label1 "12+34" and display
                ' "34", Remove(3, 2) leaves "12+". If Label1 is shorter, Remove throws and the
                ' error is ignored, though the clipboard already holds the text.
                Label1.Text = Label1.Text.Remove(Label1.Text.Length - displayText.Text.Length, displayText.Text.Length)
                displayText.Text = ""
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.V And e.Control Then
            Try
                ' Only numeric clipboard text is pasted. It replaces the display but is appended
                ' to Label1. If sign_Indicator is neither 0 nor 1, nothing is pasted, but numberEntered is
                ' still set to 1.
                If IsNumeric(My.Computer.Clipboard.GetText) Then
                    If sign_Indicator = 0 Then
                        displayText.Text = My.Computer.Clipboard.GetText
                        Label1.Text += My.Computer.Clipboard.GetText
                    ElseIf sign_Indicator = 1 Then
                        displayText.Text = My.Computer.Clipboard.GetText
                        Label1.Text += My.Computer.Clipboard.GetText
                        sign_Indicator = 0
                    End If
                    numberEntered = 1
                End If
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Each If is checked on its own, so a character that matches both a fixed key and a registry
    ''' key runs both handlers.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If Char.ToLower(e.KeyChar) = "1" Then
            e.Handled = True
            Button1_Click(Button1, e)
        End If
        If Char.ToLower(e.KeyChar) = "2" Then
            e.Handled = True
            Button2_Click(Button2, e)
        End If
        If Char.ToLower(e.KeyChar) = "3" Then
            e.Handled = True
            Button3_Click(Button3, e)
        End If
        If Char.ToLower(e.KeyChar) = "4" Then
            e.Handled = True
            Button4_Click(Button4, e)
        End If
        If Char.ToLower(e.KeyChar) = "5" Then
            e.Handled = True
            Button5_Click(Button5, e)
        End If
        If Char.ToLower(e.KeyChar) = "6" Then
            e.Handled = True
            Button6_Click(Button6, e)
        End If
        ' The digit 7 goes to Button8_Click and 8 goes to Button7_Click.
        If Char.ToLower(e.KeyChar) = "7" Then
            e.Handled = True
            Button8_Click(Button8, e)
        End If
        If Char.ToLower(e.KeyChar) = "8" Then
            e.Handled = True
            Button7_Click(Button7, e)
        End If
        If Char.ToLower(e.KeyChar) = "9" Then
            e.Handled = True
            Button9_Click(Button9, e)
        End If
        If Char.ToLower(e.KeyChar) = "0" Then
            e.Handled = True
            Button11_Click(Button11, e)
        End If
        ' Comma and period both go to Button12_Click.
        If Char.ToLower(e.KeyChar) = "," Then
            e.Handled = True
            Button12_Click(Button12, e)
        End If
        If Char.ToLower(e.KeyChar) = "." Then
            e.Handled = True
            Button12_Click(Button12, e)
        End If
        If Char.ToLower(e.KeyChar) = "+" Then
            e.Handled = True
            Button14_Click(Button14, e)
        End If
        If Char.ToLower(e.KeyChar) = "-" Then
            e.Handled = True
            Button15_Click(Button15, e)
        End If
        If Char.ToLower(e.KeyChar) = "*" Then
            e.Handled = True
            Button16_Click(Button16, e)
        End If
        If Char.ToLower(e.KeyChar) = "/" Then
            e.Handled = True
            Button17_Click(Button17, e)
        End If
        ' Char.ToLower lets "C" match too, and the next check takes the Cyrillic letter on the
        ' same key, so a Cyrillic layout also reaches Button18_Click.
        If Char.ToLower(e.KeyChar) = "c" Then
            e.Handled = True
            Button18_Click(Button18, e)
        End If
        If Char.ToLower(e.KeyChar) = "с" Then
            e.Handled = True
            Button18_Click(Button18, e)
        End If
        If Char.ToLower(e.KeyChar) = "%" Then
            e.Handled = True
            Button19_Click(Button19, e)
        End If
        If Char.ToLower(e.KeyChar) = "^" Then
            e.Handled = True
            Button20_Click(Button20, e)
        End If
        If Char.ToLower(e.KeyChar) = "=" Then
            e.Handled = True
            Button21_Click(Button21, e)
        End If

        ' Registry-defined characters for Button28 and Button52 are checked after the fixed keys;
        ' with "key r N" set to "1", pressing 1 runs Button1_Click and then Button28_Click.
        If Char.ToLower(e.KeyChar) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r N", Nothing) Then
            e.Handled = True
            Button28_Click(Button28, e)
        End If
        If Char.ToLower(e.KeyChar) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r E", Nothing) Then
            e.Handled = True
            Button52_Click(Button52, e)
        End If
        ' Backtick opens Form2, whose text box collects the error messages this form writes.
        If Char.ToLower(e.KeyChar) = "`" Then
            e.Handled = True
            Form2.Show()
        End If
    End Sub

    ''' <summary>The display's context menu does what Ctrl+C, Ctrl+X and Ctrl+V do.</summary>
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Keys.Control Or Keys.C yields KeyCode C with Control True, so KeyDown also runs its
        ' registry hotkey checks; if a hotkey value is "c", that action fires along with the copy.
        Form1_KeyDown(Me, New KeyEventArgs(Keys.Control Or Keys.C))
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form1_KeyDown(Me, New KeyEventArgs(Keys.Control Or Keys.X))
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form1_KeyDown(Me, New KeyEventArgs(Keys.Control Or Keys.V))
    End Sub
    Private Sub JournalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form3.Show()
    End Sub

End Class ' Form1

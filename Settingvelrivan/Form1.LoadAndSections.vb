' Runs the settings window's start-up and its animated section navigation. loads reads the
' velrivan.5.x tree under HKEY_CURRENT_USER and fills the controls in a fixed run of independent
' Try blocks. Every block except the last appends its message and a tag to errorForm's
' RichTextBox1, so one failing step does not stop the next. Clicking Label1 or Label2 stores a
' section number in openSection and starts a forward timer, and clicking PictureBox1 starts
' Timer2, which reads openSection to pick the reverse animation. The form can also be dragged by
' its client area, and Panel1 gets DWM glass when composition is on.
Imports System.IO
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub loads()
        Try
            Dim language As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", Nothing)
            Dim reg As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\reg", "reg", Nothing)
            ' An empty Language value or a reg value of 0 hands control to primary window.exe in
            ' the startup folder and closes this form.
            If Len(language) = 0 Or reg = 0 Then
                Process.Start(Application.StartupPath & "\" & "primary window.exe")
                Me.Close()
            End If
        Catch ex As Exception
            ' Only this block also shows errorForm. The later blocks add to its text without
            ' showing it.
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(global error)"
            errorForm.Show()
        End Try
        Try
            Button25.Hide()
            ' ComboBox1 is cleared here because the language block near the end adds one item per
            ' file. Without this, a repeated call would list every language twice.
            ComboBox1.Items.Clear()
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 2)"
        End Try
        Try
            ' All three section labels start with the same picture. Their MouseMove and MouseLeave
            ' handlers then swap between VELRIVAN.png and VELRIVAN2.png.
            Label1.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
            Label2.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
            Label3.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
            PictureBox1.Image = New Bitmap(Application.StartupPath & "\Setting Image\back.png")
            ' PictureBox1 is the back control. It stays hidden until Timer1 finishes opening a
            ' section, and Timer2 hides it again.
            PictureBox1.Hide()

        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 3)"
        End Try
        Try
            ' Panels 2 to 4 are the section pages. Each stays hidden until its opening animation
            ' ends.
            Panel2.Hide()
            Panel3.Hide()
            Panel4.Hide()
            ' This must run before the version table is filled, so that the "Setting velrivan" row
            ' shows the version of the running build.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver setting", My.Application.Info.Version)
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 4)"
        End Try
        Try
            ' The text comes from lines by fixed index. If one read throws, the rest of this block
            ' is skipped and those controls keep their designer text.
            Button1.Text = lines(105)
            GroupBox1.Text = lines(106)
            GroupBox2.Text = lines(107)
            RadioButton1.Text = lines(108)
            RadioButton2.Text = lines(109)
            RadioButton3.Text = lines(110)
            GroupBox3.Text = lines(111)
            Label6.Text = lines(112)
            ' The field shows the current culture's decimal separator rather than a localized
            ' string.
            TextBox1.Text = DecimalSeparator()
            GroupBox4.Text = lines(113)
            Label7.Text = lines(114)
            Button3.Text = lines(115)
            Button4.Text = lines(116)
            Label8.Text = lines(117)
            Button6.Text = lines(118)
            Button5.Text = lines(119)
            GroupBox5.Text = lines(120)
            Button7.Text = lines(121)
            Button8.Text = lines(122)
            GroupBox6.Text = lines(123)
            RadioButton4.Text = lines(124)
            RadioButton5.Text = lines(125)
            TabPage1.Text = lines(126)
            TabPage2.Text = lines(127)
            GroupBox7.Text = lines(128)
            Label9.Text = lines(129)
            Label10.Text = lines(130)
            TabPage3.Text = lines(131)
            TabPage4.Text = lines(132)
            TabPage5.Text = lines(133)
            TabPage6.Text = lines(134)
            Button9.Text = lines(135)
            Button10.Text = lines(136)
            TabPage7.Text = lines(137)
            CheckBox1.Text = lines(138)
            CheckBox2.Text = lines(139)
            CheckBox3.Text = lines(140)
            CheckBox4.Text = lines(141)
            CheckBox5.Text = lines(142)
            CheckBox7.Text = lines(143)
            GroupBox8.Text = lines(144)
            Label11.Text = lines(145)
            Label12.Text = lines(146)
            Button11.Text = lines(147)
            ' Button11 and Button12 deliberately share entry 147.
            Button12.Text = lines(147)
            TabPage8.Text = lines(148)
            TabPage9.Text = lines(149)
            CheckBox6.Text = lines(150)
            CheckBox7.Text = lines(151)
            Label24.Text = lines(152)
            Label25.Text = lines(153)
            Button13.Text = lines(154)
            Button14.Text = lines(155)
            TabPage10.Text = lines(156)
            Label28.Text = lines(157)
            Button15.Text = lines(158)
            Label32.Text = lines(159)
            Label29.Text = lines(160)
            Label34.Text = lines(161)
            Label36.Text = lines(162)
            Label38.Text = lines(163)
            Label40.Text = lines(164)
            Label1.Text = lines(169)
            Label2.Text = lines(170)
            Label3.Text = lines(171)
            Button19.Text = lines(178)
            Button20.Text = lines(179)
            TabPage11.Text = lines(180)

            Button16.Text = lines(181)
            Button17.Text = lines(182)
            RadioButton6.Text = lines(183)
            RadioButton7.Text = lines(184)
            RadioButton8.Text = lines(185)
            RadioButton9.Text = lines(186)
            Button21.Text = lines(187)
            Button22.Text = lines(188)
            Button23.Text = lines(189)
            Button24.Text = lines(190)

            GroupBox9.Text = lines(191)
            GroupBox10.Text = lines(192)
            GroupBox11.Text = lines(193)
            Label41.Text = lines(194)
            Column1.HeaderText = lines(219)
            Column2.HeaderText = lines(220)

            TabPage12.Text = lines(226)
            CheckBox8.Text = lines(227)
            CheckBox9.Text = lines(228)
            CheckBox10.Text = lines(229)
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 5(global))"
        End Try
        Try
            ' Each flag only sets its box when the stored value equals 1. For any other value the
            ' box keeps its designer state, because nothing here unchecks it.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\update", "no update", Nothing) = 1 Then
                CheckBox8.CheckState = CheckState.Checked
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\aero velrivan", "no aero", Nothing) = 1 Then
                CheckBox9.CheckState = CheckState.Checked
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\lite", "lite", Nothing) = 1 Then
                CheckBox10.CheckState = CheckState.Checked
            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 6)"
        End Try
        Try
            ' Cleared first, as ComboBox1 is, so that a repeated call lists every program once.
            DataGridView1.Rows.Clear()
            ' Each row pairs a fixed display name with the version stored under the other key.
            DataGridView1.Rows.Add("Madly calculator aero", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver", Nothing))
            DataGridView1.Rows.Add("Madly easy math", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver mem", Nothing))
            DataGridView1.Rows.Add("Menu", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver menu", Nothing))
            DataGridView1.Rows.Add("Setting velrivan", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver setting", Nothing))
            DataGridView1.Rows.Add("Welcome screen", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver welcome screen", Nothing))
            DataGridView1.Rows.Add("Reference material", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver rm", Nothing))
            DataGridView1.Rows.Add("Update velrivan", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver update", Nothing))
            DataGridView1.Rows.Add("Converter", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver con", Nothing))
            DataGridView1.Rows.Add("Primary window", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver pw", Nothing))
            DataGridView1.Rows.Add("Help", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver help", Nothing))
            DataGridView1.Rows.Add("File themes velrivan", My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver Themes", Nothing))
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 7)"
        End Try
        Try
            ' The stored value 0, 1 or 2 selects one of the three animation buttons. Any other
            ' value selects none of them.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing) = 0 Then
                RadioButton1.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing) = 1 Then
                RadioButton2.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing) = 2 Then
                RadioButton3.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Form XY", Nothing) = 1 Then
                CheckBox1.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", Nothing) = 1 Then
                CheckBox2.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", Nothing) = 1 Then
                CheckBox3.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", Nothing) = 1 Then
                CheckBox4.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", Nothing) = 1 Then
                CheckBox5.Checked = True
            End If
            ' The context-menu value works the same way: 0 selects RadioButton4, 1 selects
            ' RadioButton5, and other values select neither.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 0 Then
                RadioButton4.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 1 Then
                RadioButton5.Checked = True
            End If
            ' Setting NumericUpDown.Value outside its Minimum to Maximum range throws
            ' ArgumentOutOfRangeException. Because the five assignments run in order, a failure at
            ' the first one leaves all four size boxes unset.
            NumericUpDown1.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "rounding numbers", Nothing)
            NumericUpDown4.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing)
            NumericUpDown5.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", Nothing)
            NumericUpDown6.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", Nothing)
            NumericUpDown7.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullY", Nothing)
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 8)"
        End Try

        Try
            ' Every *.lng file in the Language folder becomes one ComboBox1 entry, named after the
            ' file without its extension.
            Dim folders As New DirectoryInfo(Application.StartupPath & "\Language")
            Dim files() As FileInfo
            files = folders.GetFiles("*.lng")
            For Each languageFile In files
                Dim fileName As String = languageFile.Name
                ' The last four characters, ".lng", are removed, so "English.lng" is listed as
                ' "English".
                fileName = fileName.Remove(fileName.Length - 4, 4)
                ComboBox1.Items.Add(fileName)
            Next
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 9)"
        End Try
        Try
            ' The hotkeys are shown exactly as stored under the hotkeys key, one text box per
            ' action.
            TextBox2.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r E", Nothing)
            TextBox3.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r N", Nothing)
            TextBox4.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Converter", Nothing)
            TextBox5.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Journal", Nothing)
            TextBox6.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "madly easy math", Nothing)
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Menu", Nothing)
            TextBox8.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "reference material", Nothing)
            TextBox9.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "settings", Nothing)

            ' Unlike the flags above, these two settings always select a button. The value 1 picks
            ' the second choice, and anything else, including a missing value, picks the first.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", Nothing) = 1 Then
                RadioButton7.Checked = True
            Else : RadioButton6.Checked = True
            End If
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", Nothing) = 1 Then
                RadioButton9.Checked = True
            Else : RadioButton8.Checked = True
            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 10)"
        End Try
        Try
            ' If the icon cannot load, the empty Catch leaves PictureBox3 unchanged and logs
            ' nothing.
            PictureBox3.BackgroundImage = New Bitmap(Application.StartupPath & "\Setting Image\error.ico")
        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Gets the separator by formatting 0.5 through the current culture and keeping the character
    ''' between the first and last characters. For example, "0.5" gives Mid("0.5", 2, 1) = ".", and
    ''' "0,5" gives ",".
    ''' </summary>
    Function DecimalSeparator() As String
        Dim separator As String
        separator = 0.5
        separator = Mid(separator, 2, Len(separator) - 2)
        Return separator
    End Function
    ''' <summary>
    ''' Formats 0.5 with the current culture and returns the length of that text as a string. A
    ''' length of 3, as with "0.5" or "0,5", is replaced by "0", so "0" is the usual result.
    ''' </summary>
    Function charts() As String
        Dim length As String
        length = 0.5
        length = length.Length
        If length = 3 Then
            length = 0
        End If
        Return length
    End Function
    ''' <summary>
    ''' DwmIsCompositionEnabled writes its result into isAeroEnabled. A non-zero value means desktop
    ''' composition is on.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim isAeroEnabled As Integer = 0
        DwmIsCompositionEnabled(isAeroEnabled)
        If isAeroEnabled > 0 Then
            ' The four Rectangle values fill the DWM margins in the order left, right, top and
            ' bottom. Panel1.Height is therefore the top margin, so the glass reaches down by the
            ' panel's height.
            DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, _
                    Panel1.Height, 0))
            ' Under an extended DWM frame, black client pixels are drawn as glass. That is why the
            ' panel turns black only when composition is on.
            Panel1.BackColor = Color.Black
        Else
            Panel1.BackColor = Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Left-dragging anywhere on the form moves it unless it is maximized.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            ' The form holds mouse capture after the press. Releasing it lets Windows take over
            ' the drag that the next message starts.
            ReleaseCapture()
            ' Sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows treat the press as a press on
            ' the title bar, so it runs its own move loop.
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens the window's own system menu at the cursor position. The picked
            ' item (&H100, TPM_RETURNCMD) is sent as WM_SYSCOMMAND (&H112), as Windows does.
            SendMessage(Me.Handle, &H112, TrackPopupMenu(GetSystemMenu(Me.Handle, 0), &H100, Cursor.Position.X, Cursor.Position.Y, 0, (Me.Handle), 0), 0)
        End If
    End Sub
    ''' <summary>
    ''' Opens the first section. The guard uses the same centre threshold as Timer1, so clicking
    ''' after Label1 has arrived does nothing.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If Label1.Left >= (Me.Width / 2) - (Label1.Width / 2) Then
            Exit Sub
        End If
        ' openSection records which section is open so that Timer2 runs the matching reverse animation
        ' when the back picture is clicked.
        openSection = 1
        ' Panel3 belongs to Label2's section, so it is hidden before this section opens.
        Panel3.Hide()
        Timer1.Enabled = True
    End Sub

    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.MouseLeave
        Dim shown As Image = Label1.Image
        Label1.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
        shown?.Dispose()
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        ' The replaced image is released, as every move loads a new one.
        Dim shown As Image = Label1.Image
        Label1.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN2.png")
        shown?.Dispose()
    End Sub

    ''' <summary>
    ''' Each tick moves Label1 right by 4 px and the other labels down by 2 px until Label1 reaches
    ''' the form's centre. For example, with a form width of 600 and a Label1 width of 100, the
    ''' threshold is 250. Starting from Left 37, that takes 54 ticks and ends at 253.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Left = Label1.Left + 4
        Label3.Top = Label3.Top + 2
        Label2.Top = Label2.Top + 2
        If Label1.Left >= (Me.Width / 2) - (Label1.Width / 2) Then
            PictureBox1.Show()
            ' Panel2 fills the form only while its section is open. Timer2 resets Dock to None
            ' when closing it.
            Panel2.Dock = DockStyle.Fill
            Panel2.Show()
            Timer1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Closing is started by Timer2, which uses openSection to choose which section to reverse.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Timer2.Enabled = True

    End Sub


    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' Hover and leave swap the back picture between back2.png and back.png, in the same way as
        ' the section labels.
        PictureBox1.Image = New Bitmap(Application.StartupPath & "\Setting Image\back.png")
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        PictureBox1.Image = New Bitmap(Application.StartupPath & "\Setting Image\back2.png")
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Only the branch matching openSection runs. Steps are 4 px, so a label can stop up to 3 px past
        ' its threshold.
        If openSection = 1 Then
            Label1.Left = Label1.Left - 4
            Label2.Top = Label2.Top - 2
            Label3.Top = Label3.Top - 2
            ' Branch 1 uses Timer1's 4 px and 2 px steps in reverse. For example, if Label1 opened
            ' from 37 to 253, 54 ticks bring it back to exactly 37, and Label2 and Label3 rise 108
            ' px, the amount they dropped.
            If Label1.Left <= 37 Then
                PictureBox1.Hide()
                Panel2.Dock = DockStyle.None
                Panel2.Hide()
                Timer2.Enabled = False
            End If
        End If
        If openSection = 2 Then
            Label2.Left = Label2.Left - 4
            Label1.Top = Label1.Top - 4
            Label3.Top = Label3.Top - 4
            ' Closing the second section moves Label2 left and the other two labels up, all by 4
            ' px, until Label2.Left is 230 or less.
            If Label2.Left <= 230 Then
                PictureBox1.Hide()
                Panel3.Dock = DockStyle.None
                Panel3.Hide()
                Timer2.Enabled = False
            End If
        End If
        If openSection = 3 Then
            Label2.Top = Label2.Top - 4
            Label1.Top = Label1.Top - 4
            Label3.Left = Label3.Left + 4
            ' The third section closes by moving Label3 right rather than left, so its test is ≥
            ' 443 instead of ≤.
            If Label3.Left >= 443 Then

                PictureBox1.Hide()
                Panel4.Dock = DockStyle.None
                Panel4.Hide()
                Timer2.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opens the second section with the same centre guard as Label1. It starts Timer3 rather than
    ''' Timer1, and it hides Panel2 from the first section.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If Label2.Left >= (Me.Width / 2) - (Label2.Width / 2) Then
            Exit Sub
        End If
        ' openSection = 2 selects the Label2 branch in Timer2 for closing this section.
        openSection = 2
        Panel2.Hide()
        Timer3.Enabled = True
    End Sub
    ''' <summary>
    ''' Restores the normal label picture when the mouse leaves. A failed load is logged to
    ''' errorForm without showing it.
    ''' </summary>
    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Try
            Label2.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 10)"
        End Try
    End Sub

    ''' <summary>
    ''' Shows the highlighted picture while the mouse is over Label2. A failed load is logged the
    ''' same way.
    ''' </summary>
    Private Sub Label2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        Try
            Label2.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN2.png")
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error- 11)"
        End Try
    End Sub

End Class

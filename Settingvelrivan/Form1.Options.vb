' Runs the options screen of Form1. Clicking Label3 starts Timer4, which slides the header labels
' until Label3 is centred and then reveals Panel4, and Timer3 does the same for Label2 and Panel3.
' Most other handlers write the control's state at once under
' HKEY_CURRENT_USER\Software\velrivan.5.x, so only the size, animation-speed and hotkey settings
' wait for a save button. Check boxes and radio buttons store Integer flags as DWords and colours
' store ARGB DWords, while Decimal and Single values from spinners and font dialogs go through
' SetValue's ToString path and land as strings. The two animation radio buttons are the handlers
' here that read the registry back, and each reconfigures the shared NumericUpDown3 for its mode.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Diagnostics

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Section marker, set to 3 by Label3_Click at the moment it starts the Timer4 slide toward
    ''' Panel4.
    ''' </summary>
    Dim openSection As Integer

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these controls; a handler whose
    ''' control field lacks it no longer compiles.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Drives the slide that ends with Panel3 filling the form.
    ''' </summary>
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Drives the slide that ends with Panel4 filling the form; Label3_Click turns it on.
    ''' </summary>
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Holds the text that Button2 saves verbatim under "standard in floating ...".
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shared by two animation modes: whole steps from 1 to 10 while RadioButton1 is checked, 0.01
    ''' to 0.1 while RadioButton2 is, and each radio handler resets the range and value.
    ''' </summary>
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These four spinners are normal width (4), full width (6), full height (7) and normal height
    ''' (5), which Button11 saves as NormX, fullX, fullY and NormY.
    ''' </summary>
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox2 to TextBox9 hold hotkey text that Button15 saves as typed, one value each.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' A click only starts the slide while Label3 is right of its centred Left (Me.Width/2 -
        ' Label3.Width/2); once Timer4 has brought it there, further clicks fall into the empty
        ' branch, so the slide cannot restart.
        If Label3.Left <= Me.Width / 2 - Label3.Width / 2 Then

        Else
            openSection = 3
            Timer4.Enabled = True
        End If
    End Sub

    Private Sub Label3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
        Try
            ' Restores the normal header image when the pointer leaves; the file is read from the
            ' Setting Image folder beside the executable, and a missing or unreadable file adds a
            ' line tagged error- 10 to errorForm.RichTextBox1 instead of throwing.
            Label3.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN.png")
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf & ex.Message & "(error- 10)"
        End Try
    End Sub

    Private Sub Label3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseMove
        Try
            ' MouseMove fires on every pointer motion over the label, so the highlighted image is
            ' loaded from disk again each time; failures are logged as error- 11 in the same way.
            Label3.Image = New Bitmap(Application.StartupPath & "\Setting Image\VELRIVAN2.png")
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf & ex.Message & "(error- 11)"
        End Try
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Each tick moves Label2 4 px right and pushes Label1 and Label3 4 px down, until Label2
        ' reaches its centred Left; on that tick the panel is shown and docked and the timer turns
        ' itself off.
        Label2.Left += 4
        Label3.Top += 4
        Label1.Top += 4
        ' Example: a form 600 wide and Label2 100 wide give a target of 250; from Left 100 the
        ' 38th tick brings it to 252 and ends the slide, so it can overshoot by up to 3 px.
        If Label2.Left >= Me.Width / 2 - Label2.Width / 2 Then
            PictureBox1.Show()
            Panel3.Show()
            Panel3.Dock = DockStyle.Fill
            Timer3.Enabled = False
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Mirror of Timer3: Label3 moves left while Label1 and Label2 drop.
        Label3.Left -= 4
        Label2.Top += 4
        Label1.Top += 4

        ' Example: a form 600 wide and Label3 100 wide give a target of 250; from Left 400 the
        ' 38th tick brings it to 248 and ends the slide, after which the same test in Label3_Click
        ' blocks another start.
        If Label3.Left <= Me.Width / 2 - Label3.Width / 2 Then
            PictureBox1.Show()
            Panel4.Show()
            Panel4.Dock = DockStyle.Fill
            Timer4.Enabled = False
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows the default Form2 instance, the same one the size spinners below resize, so it
        ' serves as their live preview.
        Form2.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim imageDialog As New OpenFileDialog


        ' The filter's label and the dialog title come from lines(208) and lines(209); the part
        ' after the bar is the pattern the dialog matches.
        imageDialog.Filter = lines(208) & "(*.bmp, *.gif, *.jpg, *.png)|*.bmp;*.gif;*.jpg;*png"
        imageDialog.Title = lines(209)
        If (imageDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Only the path is stored, not the image, and Cancel leaves the previous value;
            ' SetValue creates the form key if it does not exist yet.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", imageDialog.FileName)
        End If

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clearing writes an empty string rather than deleting the value.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", "")

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim imageDialog As New OpenFileDialog
        imageDialog.Filter = lines(208) & "(*.bmp, *.gif, *.jpg, *.png)|*.bmp;*.gif;*.jpg;*png"
        imageDialog.Title = lines(209)
        If (imageDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Picking a button image also writes "style button" as the string "1", stored as
            ' REG_SZ because the argument is a String, so the path and the style switch are set
            ' together.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", imageDialog.FileName)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", "1")

        End If

    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Clears only the path; "style button" keeps whatever Button6 last wrote.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", "")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Dim dialog As New ColorDialog

        If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' ToArgb returns a signed Integer, which a DWord keeps bit for bit: opaque red,
            ' 0xFFFF0000, is passed as -65536 and reads back as the same Integer.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", dialog.Color.ToArgb, Microsoft.Win32.RegistryValueKind.DWord)


        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim dialog As New ColorDialog

        If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' Same ARGB DWord layout as "Color display".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", dialog.Color.ToArgb, Microsoft.Win32.RegistryValueKind.DWord)
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged fires both for the button being cleared and for the one being checked, so
        ' each radio handler acts only when its own button is now checked; otherwise one mode
        ' switch would write two different modes.
        If RadioButton1.Checked = True Then
            GroupBox7.Enabled = True
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", 0)
            Label9.Hide()
            Label10.Show()
            ' The range is set before Value is loaded because NumericUpDown rejects a Value
            ' outside Minimum..Maximum; coming from mode 1, Maximum goes to 10 first, then Minimum
            ' to 1, which raises any current value below 1 to 1.
            NumericUpDown3.DecimalPlaces = 0
            NumericUpDown3.Maximum = 10
            NumericUpDown3.Minimum = 1
            ' "animation speed" holds a number from 1 to 10. An absent value would convert to 0,
            ' below Minimum, so it gets the default 1 first, as the opacity mode does.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", Nothing) Is Nothing Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", 1)
            ' Late-bound conversion turns the stored Integer, or a string such as "7" written by
            ' Button12, into the Decimal Value.
            NumericUpDown3.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", Nothing)
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            GroupBox7.Enabled = True
            ' Mode 1 uses its own speed value, labelled by Label9 in place of Label10.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", 1)
            Label9.Show()
            Label10.Hide()

            ' Setting Maximum to 0.1 while Minimum is still 1 pulls Minimum down with it, since
            ' the control keeps Minimum no greater than Maximum and clamps Value, so the Minimum
            ' of 0.01 set next is always valid.
            NumericUpDown3.DecimalPlaces = 2
            NumericUpDown3.Maximum = 0.1D
            NumericUpDown3.Minimum = 0.01D
            ' An absent value comes back as Nothing, and Nothing = "" is True in Visual Basic, so
            ' a missing value and an empty one both take the default.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing) = "" Then
                ' The default is built as text from 0, whatever DecimalSeparator() returns, and 01
                ' (for example "0,01" where it returns a comma); that string is converted for
                ' Value and stored unchanged as REG_SZ.
                NumericUpDown3.Value = 0 & DecimalSeparator() & "01"
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", 0 & DecimalSeparator() & "01")
            End If
            ' Reads back either the default just written or what Button12 stored earlier.
            NumericUpDown3.Value = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing)
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then

            ' Mode 2 has no speed, so GroupBox7 is disabled and Button12 saves nothing while this
            ' mode is checked.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", 2)

            GroupBox7.Enabled = False


        End If
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The value name contains the three dots literally; any reader must use exactly the same
        ' name.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "standard in floating ...", TextBox1.Text)
    End Sub


    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then

            ' These 0 and 1 DWords go under the Context Menu key, not the form key most options
            ' here use.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", 0)

        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", 1)

        End If
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            Dim dialog As New FontDialog

            If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' The chosen font is applied to Button25 at once as a preview; only its name and
                ' size are saved.
                Button25.Font = dialog.Font
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", dialog.Font.Name)
                ' Font.Size is a Single, which SetValue stores through ToString as REG_SZ, for
                ' example "9.75", or "9,75" under a culture with a comma separator.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", dialog.Font.Size)
            End If
        Catch ex As Exception
            ' The Try also covers the dialog, where WinForms raises an ArgumentException for a
            ' font that is not TrueType; the message is shown and nothing is saved.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            Dim dialog As New FontDialog

            If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                ' Previews on the same Button25 as Button9, so it shows the last font picked by
                ' either button, while the values go to the names ending in " 2".
                Button25.Font = dialog.Font
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", dialog.Font.Name)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", dialog.Font.Size)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Two separate tests rather than If/Else: an Indeterminate state, possible only with
        ' ThreeState, writes nothing and leaves the old value.
        If CheckBox1.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Form XY", 1)
        End If
        If CheckBox1.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Form XY", 0)
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", 1)
        End If
        If CheckBox2.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", 0)
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", 1)
        End If
        If CheckBox3.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", 0)
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", 1)
        End If
        If CheckBox4.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", 0)
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", 1)
        End If
        If CheckBox5.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", 0)
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The four sizes are written only on this click, into the size subkey, which SetValue
        ' creates if missing; each Decimal Value lands as a REG_SZ string such as "320".
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", NumericUpDown4.Value)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", NumericUpDown5.Value)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", NumericUpDown6.Value)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullY", NumericUpDown7.Value)

    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        ' fullY always follows NormY, so a value set by hand in NumericUpDown7 is overwritten on
        ' the next NormY change.
        NumericUpDown7.Value = NumericUpDown5.Value
        ' Form2 is resized live as a preview of the normal height.
        Form2.Height = NumericUpDown5.Value
    End Sub

    Private Sub NumericUpDown4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged
        ' The order matters: raising NumericUpDown6.Minimum can push its Value up and fire
        ' NumericUpDown6_ValueChanged, which then compares against a Form2 already set to the
        ' normal width.
        Form2.Width = NumericUpDown4.Value
        ' Full width stays at least 20 px above normal width. Example: NormX 300 makes the minimum
        ' 320, a full width of 310 is raised to 320, and since Form2.Width is 300, not above 300,
        ' Form2 keeps the normal width.
        NumericUpDown6.Minimum = NumericUpDown4.Value + 20
    End Sub

    Private Sub NumericUpDown6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown6.ValueChanged
        ' Form2 follows the full width only while it is wider than the normal width, that is while
        ' it shows the full size; with NormX 300 and Form2 at 320, setting 400 resizes it to 400.
        If Form2.Width > NumericUpDown4.Value Then
            Form2.Width = NumericUpDown6.Value
        End If
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged

    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Writes to the key the checked mode loads from; with RadioButton3 checked neither test
        ' passes. The Decimal goes through ToString, so after the first save the speed is a string
        ' such as "5" rather than a DWord.
        If RadioButton1.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", NumericUpDown3.Value)
        End If
        If RadioButton2.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", NumericUpDown3.Value)
        End If

    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.CheckState = CheckState.Checked Then
            ' The converter options live under their own converter key, with the same 1 and 0
            ' flags.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "top most", 1)
        End If
        If CheckBox6.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "top most", 0)
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.CheckState = CheckState.Checked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "no panel r", 1)
        End If
        If CheckBox7.CheckState = CheckState.Unchecked Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "no panel r", 0)
        End If

    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            ' Process.Start with a web address opens it through the shell in the default browser;
            ' any failure is caught and ignored, so the click then has no visible effect.
            System.Diagnostics.Process.Start("http://vkontakte.ru/author_page")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://ru-ru.facebook.com/people/author_page/0")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Try
            ' The updater is looked for beside the executable; if it cannot be started, the
            ' exception message is shown instead.
            Process.Start(Application.StartupPath & "\update velrivan.exe")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Try
            ' Same silent failure handling as the link labels.
            System.Diagnostics.Process.Start("http://author-site.example/index/support/0-17")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Each text is stored verbatim with no check for format or duplicates, and an empty box
        ' stores an empty string.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r E", TextBox2.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "key r N", TextBox3.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Converter", TextBox4.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Journal", TextBox5.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "madly easy math", TextBox6.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "Menu", TextBox7.Text)

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "reference material", TextBox8.Text)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\hotkeys", "settings", TextBox9.Text)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The value is the selected item text plus ".lng"; an item "English" stores "English.lng".
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", ComboBox1.SelectedItem.ToString & ".lng")
        ' Form1_Load is called directly with this handler's arguments to apply the new language
        ' setting to the form.
        Form1_Load(Me, e)
        ' Afterwards Panel3 and PictureBox1 get the same state Timer3 leaves them in, so the form
        ' stays on Panel3's section.
        Panel3.Dock = DockStyle.Fill
        Panel3.Show()
        PictureBox1.Show()
    End Sub

    ''' <summary>1 checked, 0 unchecked, as CheckBox1-7 write theirs.</summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If CheckBox8.CheckState = CheckState.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\update", "no update", 1)
        If CheckBox8.CheckState = CheckState.Unchecked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\update", "no update", 0)
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        ' This box and CheckBox10 each write to their own subkey, "aero velrivan" and "lite", not
        ' the form key.
        If CheckBox9.CheckState = CheckState.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\aero velrivan", "no aero", 1)
        If CheckBox9.CheckState = CheckState.Unchecked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\aero velrivan", "no aero", 0)
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.CheckState = CheckState.Checked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\lite", "lite", 1)
        If CheckBox10.CheckState = CheckState.Unchecked Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\lite", "lite", 0)
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Written on every change, so each arrow click updates the registry; the Decimal is stored
        ' as a string.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "rounding numbers", NumericUpDown1.Value)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' errorForm collects the error- 10 and error- 11 lines from the header hover handlers.
        errorForm.Show()
    End Sub

    ''' <summary>
    ''' The context menu's colours, Button18 its background and Button22 its text, stored like the
    ''' display colour: ARGB in a DWord.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click, Button22.Click
        Dim dialog As New ColorDialog
        If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' One handler serves both buttons; sender chooses the value name, "color" for Button18
            ' and "fore color" for Button22.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", If(sender Is Button18, "color", "fore color"), dialog.Color.ToArgb, Microsoft.Win32.RegistryValueKind.DWord)
        End If
    End Sub

    ''' <summary>
    ''' The about box's glow colour, stored by name, as the about box reads it with Color.FromName:
    ''' the name of the known colour with the picked value, where there is one.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim dialog As New ColorDialog
        If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim glow As Color = dialog.Color
            ' Every KnownColor is tested and system colours are skipped, since their value follows
            ' the desktop settings; the loop never stops early, so when two names share a value,
            ' as Aqua and Cyan do, the later one in the enum wins.
            For Each k As KnownColor In [Enum].GetValues(GetType(KnownColor))
                Dim known As Color = Color.FromKnownColor(k)
                If Not known.IsSystemColor AndAlso known.ToArgb() = dialog.Color.ToArgb() Then glow = known
            Next
            ' With no match, glow keeps the dialog's colour, and a colour built from an ARGB value
            ' has that value in hex as its Name, such as "ff804020"; a match gives a plain name
            ' such as "Red".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "glow", glow.Name)
        End If
    End Sub

    ''' <summary>The calculator's display font, name and size, as Button9 stores the key font.</summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim dialog As New FontDialog
        If (dialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", dialog.Font.Name)
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", dialog.Font.Size)
        End If
    End Sub
End Class

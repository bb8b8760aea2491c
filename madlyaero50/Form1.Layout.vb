' Restores a saved keypad layout onto the form's 52 buttons and display panel, and animates the
' window between a narrow and a wide width. Positions and sizes come from plain text files in a
' folder named by a registry value, one number per line; fonts, animation options and widths come
' from registry values under the same form key. The colour, picture and style routines copy
' Button1's look to every key through one shared loop helper. Each loading routine catches its own
' exceptions and appends the message, with a numbered tag, to Form2's text box instead of
' stopping. Button28 and Button52 start the FormSize timer, which may hand over to FormSize2 to
' fade the window back in.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub button_poz()
        Try


            Dim values() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonPoz")
            ' Assignments run in order, so a short file or a non-numeric line stops at that key:
            ' keys already placed keep their new spot and the rest stay where they were.
            Button1.Location = New Point(values(0), values(1))
            Button2.Location = New Point(values(2), values(3))
            Button3.Location = New Point(values(4), values(5))
            Button4.Location = New Point(values(6), values(7))
            Button5.Location = New Point(values(8), values(9))
            Button6.Location = New Point(values(10), values(11))
            Button7.Location = New Point(values(12), values(13))
            Button8.Location = New Point(values(14), values(15))
            Button9.Location = New Point(values(16), values(17))
            Button10.Location = New Point(values(18), values(19))
            Button11.Location = New Point(values(20), values(21))
            Button12.Location = New Point(values(22), values(23))
            Button13.Location = New Point(values(24), values(25))
            Button14.Location = New Point(values(26), values(27))
            Button15.Location = New Point(values(28), values(29))
            Button16.Location = New Point(values(30), values(31))
            Button17.Location = New Point(values(32), values(33))
            Button18.Location = New Point(values(34), values(35))
            Button19.Location = New Point(values(36), values(37))
            Button20.Location = New Point(values(38), values(39))
            Button21.Location = New Point(values(40), values(41))
            Button22.Location = New Point(values(42), values(43))
            Button23.Location = New Point(values(44), values(45))
            Button24.Location = New Point(values(46), values(47))
            Button25.Location = New Point(values(48), values(49))
            Button26.Location = New Point(values(50), values(51))
            Button27.Location = New Point(values(52), values(53))
            Button28.Location = New Point(values(54), values(55))
            Button29.Location = New Point(values(56), values(57))
            Button30.Location = New Point(values(58), values(59))
            Button31.Location = New Point(values(60), values(61))
            Button32.Location = New Point(values(62), values(63))
            Button33.Location = New Point(values(64), values(65))
            Button34.Location = New Point(values(66), values(67))
            Button35.Location = New Point(values(68), values(69))
            Button36.Location = New Point(values(70), values(71))
            Button37.Location = New Point(values(72), values(73))
            Button38.Location = New Point(values(74), values(75))
            Button39.Location = New Point(values(76), values(77))
            Button40.Location = New Point(values(78), values(79))
            Button41.Location = New Point(values(80), values(81))
            Button42.Location = New Point(values(82), values(83))
            Button43.Location = New Point(values(84), values(85))
            Button44.Location = New Point(values(86), values(87))
            Button45.Location = New Point(values(88), values(89))
            Button46.Location = New Point(values(90), values(91))
            Button47.Location = New Point(values(92), values(93))
            Button48.Location = New Point(values(94), values(95))
            Button49.Location = New Point(values(96), values(97))
            Button50.Location = New Point(values(98), values(99))
            Button51.Location = New Point(values(100), values(101))
            Button52.Location = New Point(values(102), values(103))
        Catch ex As Exception
            ' Appending keeps earlier log lines, and the tag tells which loader failed.
            Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & vbNewLine & ex.Message & "(error-18)"
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same pairing as button_poz, but from the buttonSize file with width then height for
    ''' each key. It needs the same 104 lines, and on a failure the keys before it keep their new
    ''' sizes.
    ''' </summary>
    Private Sub button_size()
        Try

            Dim values() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonSize")
            Button1.Size = New Size(values(0), values(1))
            Button2.Size = New Size(values(2), values(3))
            Button3.Size = New Size(values(4), values(5))
            Button4.Size = New Size(values(6), values(7))
            Button5.Size = New Size(values(8), values(9))
            Button6.Size = New Size(values(10), values(11))
            Button7.Size = New Size(values(12), values(13))
            Button8.Size = New Size(values(14), values(15))
            Button9.Size = New Size(values(16), values(17))
            Button10.Size = New Size(values(18), values(19))
            Button11.Size = New Size(values(20), values(21))
            Button12.Size = New Size(values(22), values(23))
            Button13.Size = New Size(values(24), values(25))
            Button14.Size = New Size(values(26), values(27))
            Button15.Size = New Size(values(28), values(29))
            Button16.Size = New Size(values(30), values(31))
            Button17.Size = New Size(values(32), values(33))
            Button18.Size = New Size(values(34), values(35))
            Button19.Size = New Size(values(36), values(37))
            Button20.Size = New Size(values(38), values(39))
            Button21.Size = New Size(values(40), values(41))
            Button22.Size = New Size(values(42), values(43))
            Button23.Size = New Size(values(44), values(45))
            Button24.Size = New Size(values(46), values(47))
            Button25.Size = New Size(values(48), values(49))
            Button26.Size = New Size(values(50), values(51))
            Button27.Size = New Size(values(52), values(53))
            Button28.Size = New Size(values(54), values(55))
            Button29.Size = New Size(values(56), values(57))
            Button30.Size = New Size(values(58), values(59))
            Button31.Size = New Size(values(60), values(61))
            Button32.Size = New Size(values(62), values(63))
            Button33.Size = New Size(values(64), values(65))
            Button34.Size = New Size(values(66), values(67))
            Button35.Size = New Size(values(68), values(69))
            Button36.Size = New Size(values(70), values(71))
            Button37.Size = New Size(values(72), values(73))
            Button38.Size = New Size(values(74), values(75))
            Button39.Size = New Size(values(76), values(77))
            Button40.Size = New Size(values(78), values(79))
            Button41.Size = New Size(values(80), values(81))
            Button42.Size = New Size(values(82), values(83))
            Button43.Size = New Size(values(84), values(85))
            Button44.Size = New Size(values(86), values(87))
            Button45.Size = New Size(values(88), values(89))
            Button46.Size = New Size(values(90), values(91))
            Button47.Size = New Size(values(92), values(93))
            Button48.Size = New Size(values(94), values(95))
            Button49.Size = New Size(values(96), values(97))
            Button50.Size = New Size(values(98), values(99))
            Button51.Size = New Size(values(100), values(101))
            Button52.Size = New Size(values(102), values(103))
        Catch ex As Exception
            Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & vbNewLine & ex.Message & "(error-19)"
        End Try
    End Sub



#Region "saved look (as Setting velrivan's layout editor applies it)"
    ''' <summary>
    ''' FontButton_load sets this from font_Button, and the Object value is converted to String on
    ''' assignment.
    ''' </summary>
    Dim fontButton As String
    ''' <summary>The saved key font name (form\button font name).</summary>
    ReadOnly Property font_Button As Object
        Get
            ' Passing Nothing as the default means a missing value or missing key both come back
            ' as Nothing.
            Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", Nothing)
        End Get
    End Property
    ''' <summary>The saved key font size (form\button size).</summary>
    ReadOnly Property sizeButton As Object
        Get
            Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", Nothing)
        End Get
    End Property

    ''' <summary>The 52 keys in number order: buttons()(0) is Button1.</summary>
    Private Function buttons() As Button()
        ' A fresh array is built on each call, and the index is one less than the button number,
        ' so Button28 is index 27 and Button52 is index 51.
        Return New Button() {Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12, Button13, Button14, Button15, Button16, Button17, Button18, Button19, Button20, Button21, Button22, Button23, Button24, Button25, Button26, Button27, Button28, Button29, Button30, Button31, Button32, Button33, Button34, Button35, Button36, Button37, Button38, Button39, Button40, Button41, Button42, Button43, Button44, Button45, Button46, Button47, Button48, Button49, Button50, Button51, Button52}
    End Function

    ''' <summary>Applies change to every key; a failure is logged to Form2 with its tag.</summary>
    Private Sub everyKey(ByVal change As Action(Of Button), ByVal tag As String)
        ' The Try wraps the whole loop, so an exception on one key stops the rest: earlier keys
        ' keep the change, later ones don't, and only one message is logged.
        Try
            For Each b In buttons()
                change(b)
            Next
        Catch ex As Exception
            ' The tag passed in by the caller is what tells the log lines of the different
            ' routines apart.
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & tag
        End Try
    End Sub

    ''' <summary>Every key takes Button1's colour.</summary>
    Private Sub button_color()
        ' Button1 is in the list too, so it is given its own colour; afterwards all keys match
        ' Button1's colour as it was at the call.
        everyKey(Sub(b) b.BackColor = Button1.BackColor, "(error-43)")
    End Sub

    ''' <summary>Every key takes Button1's text colour.</summary>
    Private Sub button_foreColor()
        everyKey(Sub(b) b.ForeColor = Button1.ForeColor, "(error-40)")
    End Sub

    ''' <summary>Every key is drawn flat until hovered.</summary>
    Private Sub style_button()
        everyKey(Sub(b) b.FlatStyle = Windows.Forms.FlatStyle.Popup, "(error-45)")
    End Sub

    ''' <summary>Every key takes Button1's picture and is drawn flat until hovered.</summary>
    Private Sub ImageButton_load()
        ' The picture is set before the flat style on each key, so a failure on a key leaves that
        ' key's picture changed but not its style.
        everyKey(Sub(b)
                     b.BackgroundImage = Button1.BackgroundImage
                     b.FlatStyle = Windows.Forms.FlatStyle.Popup
                 End Sub, "(error-37)")
    End Sub

    ''' <summary>Key pictures are stretched over the keys.</summary>
    Private Sub buttonImageS()
        everyKey(Sub(b) b.BackgroundImageLayout = ImageLayout.Stretch, "(error-41)")
    End Sub

    ''' <summary>The display's picture is stretched over the display.</summary>
    Private Sub displayImageS()
        Try
            Panel1.BackgroundImageLayout = ImageLayout.Stretch
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-42)"
        End Try
    End Sub

    ''' <summary>
    ''' Keys 2 to 26 take Button1's font; Button27 gets the saved second font (form\button font name 2
    ''' and button size 2, in pixels) and keys 29 to 51 take it. &lt; and &gt; keep theirs.
    ''' </summary>
    Private Sub FontButton_load()
        Try
            fontButton = font_Button
            ' With vbNullString as the default, a missing value leaves the name Nothing.
            Dim fontname As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", vbNullString)
            Dim fontsizebutton As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", vbNullString)
            ' Skip(1).Take(25) gives indices 1 to 25, that is Button2 to Button26; Button1 is left
            ' out because it is the source font.
            For Each b In buttons().Skip(1).Take(25)
                b.Font = Button1.Font
            Next
            ' This must come before the second loop, because that loop copies Button27.Font. The
            ' size string is converted to a Single and read as pixels. A missing or non-numeric
            ' size throws here, after keys 2 to 26 have already changed, and keys 29 to 51 are
            ' left as they were.
            Button27.Font = New Font(fontname, fontsizebutton, FontStyle.Regular, GraphicsUnit.Pixel)
            ' Skip(28).Take(23) gives indices 28 to 50, Button29 to Button51, passing over
            ' Button28 (index 27) and Button52 (index 51), the expand and collapse keys.
            For Each b In buttons().Skip(28).Take(23)
                ' All these keys share the one Font object built for Button27.
                b.Font = Button27.Font
            Next
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-46)"
        End Try
    End Sub

    ''' <summary>Both display lines take the saved display font (form\display2 font and size, in pixels).</summary>
    Private Sub displayFont()
        Try
            Dim fontName As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", Nothing)
            Dim fontSize As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", Nothing)
            ' And evaluates both sides. The Length test keeps the labels' current fonts when
            ' either saved value is an empty string.
            If fontSize.Length <> 0 And fontName.Length <> 0 Then
                ' Each label gets its own Font, built from the same name and pixel size.
                Label1.Font = New System.Drawing.Font(fontName, fontSize, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
                displayText.Font = New System.Drawing.Font(fontName, fontSize, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            End If
            ' Both Show calls are inside the Try, so they run only after the font step finishes
            ' without an exception.
            displayText.Show()
            Label1.Show()
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-44)"
        End Try
    End Sub

    ''' <summary>The display's place from the "displaylocation" file: X, then Y.</summary>
    Private Sub displPoz()
        Try
            ' Only the first two lines are read, and extra lines are ignored. Fewer than two lines
            ' throw before the assignment and leave the panel where it was.
            Dim values() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaylocation")
            Panel1.Location = New Point(values(0), values(1))
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-20)"
        End Try
    End Sub

    ''' <summary>The display's size from the "displaySize" file: width, then height.</summary>
    Private Sub displSize()
        Try
            ' Like displPoz, it needs at least two lines, and if there are fewer the panel keeps
            ' its current size.
            Dim values() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaySize")
            Panel1.Size = New Size(values(0), values(1))
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-21)"
        End Try
    End Sub
#End Region

#Region "expand and collapse"
    ''' <summary>0 widens the window, 1 narrows it.</summary>
    Dim formSizeTimer As Integer
    ''' <summary>True once Load has applied the saved size, whose widths the animation then uses.</summary>
    Dim modVELRIVAN As Boolean

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        ' The value 0 selects widening in FormSize_Tick. The key hides itself until Button52 shows
        ' it again when narrowing starts.
        formSizeTimer = 0
        FormSize.Enabled = True
        Button28.Hide()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        ' Nothing happens when the window is already at or below the saved narrow width, so no
        ' collapse is started that has nothing to do.
        If Me.Width <= My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing) Then Exit Sub
        formSizeTimer = 1
        ' Button28 reappears as soon as narrowing starts, not when the animation ends.
        Button28.Show()
        FormSize.Enabled = True
    End Sub

    ''' <summary>
    ''' Moves the width toward fullX (widening) or NormX (narrowing) by "animation setting": 0 slides
    ''' by "animation speed" pixels a tick, 1 fades out by "animation speed opacity", changes the
    ''' width and fades back in through FormSize2, 2 jumps at once. Without a saved size it slides
    ''' 5 pixels a tick between 339 and 663.
    ''' </summary>
    Private Sub FormSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSize.Tick
        ' These are declared as Object so the registry values can replace the defaults; the
        ' comparisons and arithmetic below are then done late bound on whatever type was stored.
        Dim animation_setting As Object = 0, animation_speed As Object = 5, animation_speed_opacity As Object = 0
        Dim normX As Object = 339, fullX As Object = 663
        If modVELRIVAN = True Then
            ' The values are read again on every tick, so registry changes take effect while an
            ' animation is running.
            animation_setting = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing)
            animation_speed = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", Nothing)
            animation_speed_opacity = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing)
            normX = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing)
            fullX = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", Nothing)
        End If
        ' Only the fade and jump modes use target; the slide mode compares against fullX and normX
        ' directly.
        Dim target As Object = If(formSizeTimer = 0, fullX, normX)
        If animation_setting = 0 Then
            If formSizeTimer = 0 Then Me.Width = Me.Width + animation_speed Else Me.Width = Me.Width - animation_speed
            ' The stop test uses >= and <= because the step need not divide the distance evenly.
            ' From 339 with 5-pixel steps, 65 ticks bring the width to 664, one past 663, and the
            ' timer stops there.
            If (formSizeTimer = 0 And Me.Width >= fullX) Or (formSizeTimer = 1 And Me.Width <= normX) Then FormSize.Enabled = False
        ElseIf animation_setting = 1 Then
            ' Form.Opacity is clamped to the range 0 to 1, so repeated subtraction ends exactly on
            ' 0 and the equality test below can succeed even when the step does not divide 1.
            Me.Opacity = Me.Opacity - animation_speed_opacity
            If Me.Opacity = 0 Then
                ' The width changes while the window is fully transparent. FormSize2 then fades it
                ' back in, and this timer is switched off.
                Me.Width = target
                FormSize2.Enabled = True
                FormSize.Enabled = False
            End If
        ElseIf animation_setting = 2 Then
            ' There is no stepping in this mode: a single tick sets the final width and stops the
            ' timer.
            Me.Width = target
            FormSize.Enabled = False
        End If
    End Sub

    Private Sub FormSize2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSize2.Tick
        ' The fade-in step is read from the registry on every tick whether or not modVELRIVAN is
        ' set. Because Opacity is clamped at 1, the equality test below can end the fade.
        Me.Opacity = Me.Opacity + My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing)
        If Me.Opacity = 1 Then FormSize2.Enabled = False
    End Sub
#End Region
End Class

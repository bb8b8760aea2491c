' Restores the saved appearance of this form's 52 buttons and its display panel. Sizes and
' positions come from plain text files with one number per line. Those files sit in a folder whose
' path is stored in the current user's registry under the velrivan.5.x form key. Font name and
' size are read directly from registry values. Other routines set stretched background images,
' copy Button1's back color to the rest and apply the font to Label1 and displayText. Each routine
' catches its own exceptions and appends the message, with a numbered tag, to errorForm's
' RichTextBox1, so a failure returns normally instead of propagating.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "load file"

#Region "buttonSize"

    ''' <summary>
    ''' Reads the buttonSize file and gives Button1 to Button52 a width and height from consecutive
    ''' pairs of lines, so the file needs at least 104 lines. Button n takes zero-based indices
    ''' 2(n-1) and 2(n-1)+1; for example, Button52 uses indices 102 and 103.
    ''' </summary>
    Private Sub button_size()

        Try

            Dim values() As String
            ' The folder comes from the "path folder setting PL" registry value. If the file
            ' cannot be read, ReadAllLines throws and control goes straight to the Catch before
            ' any button changes.
            values = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonSize")

            ' Each String line is converted implicitly to Integer, so lines "75" and "40" give
            ' Button1 a 75 by 40 size. A line that is not a number throws a cast error here.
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
            ' If the file is too short, the index error reaches the Catch partway through. Buttons
            ' before the missing line keep their new sizes and the rest keep their old ones.
            Button52.Size = New Size(values(102), values(103))

        Catch ex As Exception
            ' Appends instead of replacing, so errorForm's RichTextBox1 collects every failure in
            ' order. The tag after the message shows which loader failed.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 5)"
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Moves Panel1 to the point stored in the first two lines (X, then Y) of the displaylocation
    ''' file; any further lines are ignored.
    ''' </summary>
    Private Sub displPoz()

        Try

            Dim values() As String

            ' Uses the same registry-held folder as button_size, so all three layout files must be
            ' in one directory.
            values = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaylocation")

            ' Lines convert implicitly to Integer: "120" and "30" put Panel1's top-left corner 120
            ' pixels right and 30 down within its parent's client area.
            Panel1.Location = New Point(values(0), values(1))

        Catch ex As Exception

            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 6)"

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as displPoz, but sets Panel1's width and height from displaySize. A
    ''' file with only one line fails on values(1) and leaves the size unchanged.
    ''' </summary>
    Private Sub displSize()

        Try

            Dim values() As String

            values = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaySize")
            Panel1.Size = New Size(values(0), values(1))

        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 7)"
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Sets Stretch on all 52 buttons so a background image is scaled to fill each button, whatever
    ''' size button_size gave it. No file or registry value is read here.
    ''' </summary>
    Private Sub buttonImageS()
        Try

            Button1.BackgroundImageLayout = ImageLayout.Stretch
            Button2.BackgroundImageLayout = ImageLayout.Stretch
            Button3.BackgroundImageLayout = ImageLayout.Stretch
            Button4.BackgroundImageLayout = ImageLayout.Stretch
            Button5.BackgroundImageLayout = ImageLayout.Stretch
            Button6.BackgroundImageLayout = ImageLayout.Stretch
            Button7.BackgroundImageLayout = ImageLayout.Stretch
            Button8.BackgroundImageLayout = ImageLayout.Stretch
            Button9.BackgroundImageLayout = ImageLayout.Stretch
            Button10.BackgroundImageLayout = ImageLayout.Stretch
            Button11.BackgroundImageLayout = ImageLayout.Stretch
            Button12.BackgroundImageLayout = ImageLayout.Stretch
            Button13.BackgroundImageLayout = ImageLayout.Stretch
            Button14.BackgroundImageLayout = ImageLayout.Stretch
            Button15.BackgroundImageLayout = ImageLayout.Stretch
            Button16.BackgroundImageLayout = ImageLayout.Stretch
            Button17.BackgroundImageLayout = ImageLayout.Stretch
            Button18.BackgroundImageLayout = ImageLayout.Stretch
            Button19.BackgroundImageLayout = ImageLayout.Stretch
            Button20.BackgroundImageLayout = ImageLayout.Stretch
            Button21.BackgroundImageLayout = ImageLayout.Stretch
            Button22.BackgroundImageLayout = ImageLayout.Stretch
            Button23.BackgroundImageLayout = ImageLayout.Stretch
            Button24.BackgroundImageLayout = ImageLayout.Stretch
            Button25.BackgroundImageLayout = ImageLayout.Stretch
            Button26.BackgroundImageLayout = ImageLayout.Stretch
            Button27.BackgroundImageLayout = ImageLayout.Stretch
            Button28.BackgroundImageLayout = ImageLayout.Stretch
            Button29.BackgroundImageLayout = ImageLayout.Stretch
            Button30.BackgroundImageLayout = ImageLayout.Stretch
            Button31.BackgroundImageLayout = ImageLayout.Stretch
            Button32.BackgroundImageLayout = ImageLayout.Stretch
            Button33.BackgroundImageLayout = ImageLayout.Stretch
            Button34.BackgroundImageLayout = ImageLayout.Stretch
            Button35.BackgroundImageLayout = ImageLayout.Stretch
            Button36.BackgroundImageLayout = ImageLayout.Stretch
            Button37.BackgroundImageLayout = ImageLayout.Stretch
            Button38.BackgroundImageLayout = ImageLayout.Stretch
            Button39.BackgroundImageLayout = ImageLayout.Stretch
            Button40.BackgroundImageLayout = ImageLayout.Stretch
            Button41.BackgroundImageLayout = ImageLayout.Stretch
            Button42.BackgroundImageLayout = ImageLayout.Stretch
            Button43.BackgroundImageLayout = ImageLayout.Stretch
            Button44.BackgroundImageLayout = ImageLayout.Stretch
            Button45.BackgroundImageLayout = ImageLayout.Stretch
            Button46.BackgroundImageLayout = ImageLayout.Stretch
            Button47.BackgroundImageLayout = ImageLayout.Stretch
            Button48.BackgroundImageLayout = ImageLayout.Stretch
            Button49.BackgroundImageLayout = ImageLayout.Stretch
            Button50.BackgroundImageLayout = ImageLayout.Stretch
            Button51.BackgroundImageLayout = ImageLayout.Stretch
            Button52.BackgroundImageLayout = ImageLayout.Stretch


        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 41)"
        End Try

    End Sub

    ''' <summary>
    ''' Panel1's counterpart to buttonImageS, so a display background image fills the panel sized by
    ''' displSize.
    ''' </summary>
    Private Sub displayImageS()
        Try

            Panel1.BackgroundImageLayout = ImageLayout.Stretch


        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 42)"
        End Try

    End Sub

    ''' <summary>
    ''' Uses Button1 as the template: whatever BackColor it holds at the moment of the call is
    ''' copied to Button2 through Button52. The others therefore match only a color that was given
    ''' to Button1 beforehand.
    ''' </summary>
    Private Sub button_color()
        Try
            ' Button1 itself is never written here, only read.
            Button2.BackColor = Button1.BackColor
            Button3.BackColor = Button1.BackColor
            Button4.BackColor = Button1.BackColor
            Button5.BackColor = Button1.BackColor
            Button6.BackColor = Button1.BackColor
            Button7.BackColor = Button1.BackColor
            Button8.BackColor = Button1.BackColor
            Button9.BackColor = Button1.BackColor
            Button10.BackColor = Button1.BackColor
            Button11.BackColor = Button1.BackColor
            Button12.BackColor = Button1.BackColor
            Button13.BackColor = Button1.BackColor
            Button14.BackColor = Button1.BackColor
            Button15.BackColor = Button1.BackColor
            Button16.BackColor = Button1.BackColor
            Button17.BackColor = Button1.BackColor
            Button18.BackColor = Button1.BackColor
            Button19.BackColor = Button1.BackColor
            Button20.BackColor = Button1.BackColor
            Button21.BackColor = Button1.BackColor
            Button22.BackColor = Button1.BackColor
            Button23.BackColor = Button1.BackColor
            Button24.BackColor = Button1.BackColor
            Button25.BackColor = Button1.BackColor
            Button26.BackColor = Button1.BackColor
            Button27.BackColor = Button1.BackColor
            Button28.BackColor = Button1.BackColor
            Button29.BackColor = Button1.BackColor
            Button30.BackColor = Button1.BackColor
            Button31.BackColor = Button1.BackColor
            Button32.BackColor = Button1.BackColor
            Button33.BackColor = Button1.BackColor
            Button34.BackColor = Button1.BackColor
            Button35.BackColor = Button1.BackColor
            Button36.BackColor = Button1.BackColor
            Button37.BackColor = Button1.BackColor
            Button38.BackColor = Button1.BackColor
            Button39.BackColor = Button1.BackColor
            Button40.BackColor = Button1.BackColor
            Button41.BackColor = Button1.BackColor
            Button42.BackColor = Button1.BackColor
            Button43.BackColor = Button1.BackColor
            Button44.BackColor = Button1.BackColor
            Button45.BackColor = Button1.BackColor
            Button46.BackColor = Button1.BackColor
            Button47.BackColor = Button1.BackColor
            Button48.BackColor = Button1.BackColor
            Button49.BackColor = Button1.BackColor
            Button50.BackColor = Button1.BackColor
            Button51.BackColor = Button1.BackColor
            Button52.BackColor = Button1.BackColor


        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 43)"
        End Try

    End Sub

    ''' <summary>
    ''' Applies the font stored in the registry values "display2 font" and "display2 size" to Label1
    ''' and then to displayText. The font uses regular style, and its size is measured in pixels
    ''' rather than points.
    ''' </summary>
    Private Sub displayFont()

        Try

            Dim fontName As String
            Dim fontName2 As String
            Dim fontSize As String
            Dim fontSize2 As String

            ' GetValue returns Nothing when the key or value is absent, and reading Length on
            ' Nothing throws. In that case control goes to the Catch and both Show calls are
            ' skipped.
            fontName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", Nothing)
            fontSize = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", Nothing)

            ' And evaluates both sides. An empty string in either value skips the font change but
            ' still lets the controls be shown at the end.
            If fontSize.Length <> 0 And fontName.Length <> 0 Then
                ' The size string converts implicitly to Single, so "18" gives an 18-pixel font.
                Label1.Font = New System.Drawing.Font(fontName, fontSize, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            End If
            '--------------------------------------------------------------------------------------
            fontName2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", Nothing)
            ' Reads the same two registry values as the first block, so when both blocks succeed
            ' displayText gets the same face and size as Label1.
            fontSize2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", Nothing)

            If fontSize2.Length <> 0 And fontName2.Length <> 0 Then
                ' A separate Font object is created, so Label1 and displayText do not share one
                ' instance.
                displayText.Font = New System.Drawing.Font(fontName2, fontSize2, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            End If
            '-------------------------------------------------------------------------------

            displayText.Show()
            ' Reached only when neither font block threw.
            Label1.Show()

        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 44)"
        End Try

    End Sub
#Region "get number correction"
    '---------------------------------------------------------------------
    Function DecimalSeparator() As String

        ' CStr formats with the current culture, so 0.5 becomes "0.5" or "0,5" depending on
        ' regional settings.
        DecimalSeparator = CStr(0.5)
        ' Mid from position 2 with length Len - 2, which is 3 - 2 = 1, keeps only the middle
        ' character: "0,5" gives "," and "0.5" gives ".".
        DecimalSeparator = Mid(DecimalSeparator, 2, Len(DecimalSeparator) - 2)

    End Function

#End Region

End Class

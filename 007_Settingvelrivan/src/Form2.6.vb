Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

#Region "load file"

#Region "buttonSize"

    ''' <summary>
    ''' Each of these loaders catches everything itself, so one bad or missing file never stops the
    ''' others from running.
    ''' </summary>
    Private Sub buttonSizII()

        Try

            Dim lines() As String
            lines = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonSize")

            ' Each string is implicitly converted to Integer. A non-numeric line throws and is
            ' logged. Buttons resized before the failing line keep their new size, and the rest
            ' keep their designer size.
            Button1.Size = New Size(lines(0), lines(1))
            Button2.Size = New Size(lines(2), lines(3))
            Button3.Size = New Size(lines(4), lines(5))
            Button4.Size = New Size(lines(6), lines(7))
            Button5.Size = New Size(lines(8), lines(9))
            Button6.Size = New Size(lines(10), lines(11))
            Button7.Size = New Size(lines(12), lines(13))
            Button8.Size = New Size(lines(14), lines(15))
            Button9.Size = New Size(lines(16), lines(17))
            Button10.Size = New Size(lines(18), lines(19))
            Button11.Size = New Size(lines(20), lines(21))
            Button12.Size = New Size(lines(22), lines(23))
            Button13.Size = New Size(lines(24), lines(25))
            Button14.Size = New Size(lines(26), lines(27))
            Button15.Size = New Size(lines(28), lines(29))
            Button16.Size = New Size(lines(30), lines(31))
            Button17.Size = New Size(lines(32), lines(33))
            Button18.Size = New Size(lines(34), lines(35))
            Button19.Size = New Size(lines(36), lines(37))
            Button20.Size = New Size(lines(38), lines(39))
            Button21.Size = New Size(lines(40), lines(41))
            Button22.Size = New Size(lines(42), lines(43))
            Button23.Size = New Size(lines(44), lines(45))
            Button24.Size = New Size(lines(46), lines(47))
            Button25.Size = New Size(lines(48), lines(49))
            Button26.Size = New Size(lines(50), lines(51))
            Button27.Size = New Size(lines(52), lines(53))
            Button28.Size = New Size(lines(54), lines(55))
            Button29.Size = New Size(lines(56), lines(57))
            Button30.Size = New Size(lines(58), lines(59))
            Button31.Size = New Size(lines(60), lines(61))
            Button32.Size = New Size(lines(62), lines(63))
            Button33.Size = New Size(lines(64), lines(65))
            Button34.Size = New Size(lines(66), lines(67))
            Button35.Size = New Size(lines(68), lines(69))
            Button36.Size = New Size(lines(70), lines(71))
            Button37.Size = New Size(lines(72), lines(73))
            Button38.Size = New Size(lines(74), lines(75))
            Button39.Size = New Size(lines(76), lines(77))
            Button40.Size = New Size(lines(78), lines(79))
            Button41.Size = New Size(lines(80), lines(81))
            Button42.Size = New Size(lines(82), lines(83))
            Button43.Size = New Size(lines(84), lines(85))
            Button44.Size = New Size(lines(86), lines(87))
            Button45.Size = New Size(lines(88), lines(89))
            Button46.Size = New Size(lines(90), lines(91))
            Button47.Size = New Size(lines(92), lines(93))
            Button48.Size = New Size(lines(94), lines(95))
            Button49.Size = New Size(lines(96), lines(97))
            Button50.Size = New Size(lines(98), lines(99))
            Button51.Size = New Size(lines(100), lines(101))
            Button52.Size = New Size(lines(102), lines(103))

        Catch ex As Exception
            ' Each method appends a distinct tag to the shared log, which is the only way to tell
            ' which file or step failed. The text is appended, never replaced, so earlier messages
            ' stay in the window.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 5)"
        End Try

    End Sub

#End Region

    Private Sub displPoz()

        Try

            ' The registry value gives only the folder. If it is missing, the path becomes just
            ' the file name with a leading backslash, the read normally fails, and the failure is
            ' logged rather than stopping the form.
            Dim lines() As String

            ' The file holds the X coordinate on its first line and the Y coordinate on its
            ' second. Any lines after that are ignored, and fewer than two lines throws and is
            ' logged.
            lines = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaylocation")

            ' The location is relative to the form's client area, so a saved point outside the
            ' current form size leaves the panel partly or fully out of view.
            Panel1.Location = New Point(lines(0), lines(1))

        Catch ex As Exception

            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 6)"

        End Try

    End Sub

    Private Sub displSize()

        Try

            Dim lines() As String

            ' The file holds the width on its first line and the height on its second, read the
            ' same way as displaylocation.
            lines = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\displaySize")
            Panel1.Size = New Size(lines(0), lines(1))

        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error save - 7)"
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' This only sets how an existing background image is drawn and assigns no image. Buttons
    ''' without an image look unchanged.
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

    Private Sub displayImageS()
        Try

            ' Stretch scales the image to the panel's current size, so it follows any size applied
            ' by displSize.
            Panel1.BackgroundImageLayout = ImageLayout.Stretch


        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 42)"
        End Try

    End Sub

    Private Sub button_color()
        Try
            ' Button1 is the colour source and is never changed here. Its BackColor must already
            ' be set before this runs, and the other 51 buttons copy whatever value it holds at
            ' that moment.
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

    Private Sub displayFont()

        Try

            Dim fon As String
            Dim fon2 As String
            Dim siz As String
            Dim siz2 As String

            fon = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", Nothing)
            siz = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", Nothing)

            ' If either registry value is missing, GetValue returns Nothing and .Length throws.
            ' The catch logs it and the Show calls below never run. And does not short-circuit, so
            ' both lengths are always evaluated.
            If siz.Length <> 0 And fon.Length <> 0 Then
                ' The size string is implicitly converted to a number and is read as pixels, not
                ' points. For example, "16" gives a 16-pixel em height whatever the screen DPI.
                Label1.Font = New System.Drawing.Font(fon, siz, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            End If
            '--------------------------------------------------------------------------------------
            fon2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 font", Nothing)
            ' These are the same registry values read above, so displayText always gets the same
            ' font and size as Label1.
            siz2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2 size", Nothing)

            If siz2.Length <> 0 And fon2.Length <> 0 Then
                displayText.Font = New System.Drawing.Font(fon2, siz2, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            End If
            '-------------------------------------------------------------------------------

            displayText.Show()
            ' Both labels are shown only when every step above succeeded, because any exception
            ' jumps straight to the catch.
            Label1.Show()

        Catch ex As Exception
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 44)"
        End Try

    End Sub
#Region "get number correction"
    '---------------------------------------------------------------------
    Function chart() As String

        ' CStr uses the current culture, so this yields "0.5" or "0,5" depending on the machine's
        ' regional settings.
        chart = CStr(0.5)
        ' Mid drops the first and last characters, leaving only the decimal separator. For "0,5"
        ' (length 3) it takes 1 character from position 2 and returns ",". For "0.5" it returns
        ' ".".
        chart = Mid(chart, 2, Len(chart) - 2)

    End Function

#End Region

End Class

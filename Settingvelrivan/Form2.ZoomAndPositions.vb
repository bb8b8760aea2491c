Imports System.Windows.Forms
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zoom scales each background image to fit the button while keeping its aspect ratio. Every
    ''' button from 1 to 52 is listed by name, so a button added to the form keeps its default
    ''' layout unless a line is added here.
    ''' </summary>
    Private Sub buttonImageS2()
        ' Each assignment stands on its own, so their order does not matter. The layout is a
        ' property of the button, so it stays in force for any background image assigned before or
        ' after this call.
        Button1.BackgroundImageLayout = ImageLayout.Zoom
        Button2.BackgroundImageLayout = ImageLayout.Zoom
        Button3.BackgroundImageLayout = ImageLayout.Zoom
        Button4.BackgroundImageLayout = ImageLayout.Zoom
        Button5.BackgroundImageLayout = ImageLayout.Zoom
        Button6.BackgroundImageLayout = ImageLayout.Zoom
        Button7.BackgroundImageLayout = ImageLayout.Zoom
        Button8.BackgroundImageLayout = ImageLayout.Zoom
        Button9.BackgroundImageLayout = ImageLayout.Zoom
        Button10.BackgroundImageLayout = ImageLayout.Zoom
        Button11.BackgroundImageLayout = ImageLayout.Zoom
        Button12.BackgroundImageLayout = ImageLayout.Zoom
        Button13.BackgroundImageLayout = ImageLayout.Zoom
        Button14.BackgroundImageLayout = ImageLayout.Zoom
        Button15.BackgroundImageLayout = ImageLayout.Zoom
        Button16.BackgroundImageLayout = ImageLayout.Zoom
        Button17.BackgroundImageLayout = ImageLayout.Zoom
        Button18.BackgroundImageLayout = ImageLayout.Zoom
        Button19.BackgroundImageLayout = ImageLayout.Zoom
        Button20.BackgroundImageLayout = ImageLayout.Zoom
        Button21.BackgroundImageLayout = ImageLayout.Zoom
        Button22.BackgroundImageLayout = ImageLayout.Zoom
        Button23.BackgroundImageLayout = ImageLayout.Zoom
        Button24.BackgroundImageLayout = ImageLayout.Zoom
        Button25.BackgroundImageLayout = ImageLayout.Zoom
        Button26.BackgroundImageLayout = ImageLayout.Zoom
        Button27.BackgroundImageLayout = ImageLayout.Zoom
        Button28.BackgroundImageLayout = ImageLayout.Zoom
        Button29.BackgroundImageLayout = ImageLayout.Zoom
        Button30.BackgroundImageLayout = ImageLayout.Zoom
        Button31.BackgroundImageLayout = ImageLayout.Zoom
        Button32.BackgroundImageLayout = ImageLayout.Zoom
        Button33.BackgroundImageLayout = ImageLayout.Zoom
        Button34.BackgroundImageLayout = ImageLayout.Zoom
        Button35.BackgroundImageLayout = ImageLayout.Zoom
        Button36.BackgroundImageLayout = ImageLayout.Zoom
        Button37.BackgroundImageLayout = ImageLayout.Zoom
        Button38.BackgroundImageLayout = ImageLayout.Zoom
        Button39.BackgroundImageLayout = ImageLayout.Zoom
        Button40.BackgroundImageLayout = ImageLayout.Zoom
        Button41.BackgroundImageLayout = ImageLayout.Zoom
        Button42.BackgroundImageLayout = ImageLayout.Zoom
        Button43.BackgroundImageLayout = ImageLayout.Zoom
        Button44.BackgroundImageLayout = ImageLayout.Zoom
        Button45.BackgroundImageLayout = ImageLayout.Zoom
        Button46.BackgroundImageLayout = ImageLayout.Zoom
        Button47.BackgroundImageLayout = ImageLayout.Zoom
        Button48.BackgroundImageLayout = ImageLayout.Zoom
        Button49.BackgroundImageLayout = ImageLayout.Zoom
        Button50.BackgroundImageLayout = ImageLayout.Zoom
        Button51.BackgroundImageLayout = ImageLayout.Zoom
        ' Button52 is the last button handled here and also the last one placed by button_poz. A
        ' new button therefore needs a line in both methods to get both the Zoom layout and a
        ' restored position.
        Button52.BackgroundImageLayout = ImageLayout.Zoom
    End Sub

    ''' <summary>
    ''' The display panel gets the same Zoom layout as the buttons, so its image is scaled to fit
    ''' whole instead of being tiled.
    ''' </summary>
    Private Sub displayImageS2()
        ' Only the panel's own background image layout changes here; any controls placed on it are
        ' not touched.
        Panel1.BackgroundImageLayout = ImageLayout.Zoom

    End Sub

    ''' <summary>
    ''' Restores the saved position of all 52 buttons. This method only reads the file and never
    ''' writes it.
    ''' </summary>
    Private Sub button_poz()

        ' Holds the file with one line per element. The lines are read in pairs, X then Y, so
        ' button n takes elements 2(n-1) and 2(n-1)+1; for Button10 that is 2×9 = 18 and 19.
        Dim contentPoz As String()

        ' ReadAllLines loads the whole file before any button moves, so a missing file or folder
        ' leaves every button at its designer position. A short file fails partway instead: with
        ' 50 lines, Buttons 1 to 25 move, reading index 50 for Button26 throws, and Buttons 26 to
        ' 52 stay where they were. A rooted path such as "\buttonPoz" is resolved against the root
        ' of the current drive. Any failure is caught below and only reported as text, so the
        ' caller never sees the exception.
        Try
            ' The folder comes from the "path folder setting PL" value under
            ' HKEY_CURRENT_USER\Software\velrivan.5.x\form, with "\buttonPoz" appended. If that
            ' value is absent, GetValue returns Nothing, which & treats as empty, so the path
            ' becomes just "\buttonPoz".
            contentPoz = File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonPoz")
            ' Each string is converted to Integer implicitly when passed to Point, so a line like
            ' "120" becomes 120, while a blank or non-numeric line throws and stops the remaining
            ' assignments at that button. Location is relative to the button's parent, so the
            ' numbers are coordinates within that container's client area.
            Button1.Location = New Point(contentPoz(0), contentPoz(1))
            ' Button2 follows at elements 2 and 3, right after Button1's pair. Swapping the two
            ' lines of one pair in the file swaps that button's X and Y rather than moving it to
            ' another button's place.
            Button2.Location = New Point(contentPoz(2), contentPoz(3))
            Button3.Location = New Point(contentPoz(4), contentPoz(5))
            Button4.Location = New Point(contentPoz(6), contentPoz(7))
            Button5.Location = New Point(contentPoz(8), contentPoz(9))
            Button6.Location = New Point(contentPoz(10), contentPoz(11))
            Button7.Location = New Point(contentPoz(12), contentPoz(13))
            Button8.Location = New Point(contentPoz(14), contentPoz(15))
            Button9.Location = New Point(contentPoz(16), contentPoz(17))
            Button10.Location = New Point(contentPoz(18), contentPoz(19))
            Button11.Location = New Point(contentPoz(20), contentPoz(21))
            Button12.Location = New Point(contentPoz(22), contentPoz(23))
            Button13.Location = New Point(contentPoz(24), contentPoz(25))
            Button14.Location = New Point(contentPoz(26), contentPoz(27))
            Button15.Location = New Point(contentPoz(28), contentPoz(29))
            Button16.Location = New Point(contentPoz(30), contentPoz(31))
            Button17.Location = New Point(contentPoz(32), contentPoz(33))
            Button18.Location = New Point(contentPoz(34), contentPoz(35))
            Button19.Location = New Point(contentPoz(36), contentPoz(37))
            Button20.Location = New Point(contentPoz(38), contentPoz(39))
            Button21.Location = New Point(contentPoz(40), contentPoz(41))
            Button22.Location = New Point(contentPoz(42), contentPoz(43))
            Button23.Location = New Point(contentPoz(44), contentPoz(45))
            Button24.Location = New Point(contentPoz(46), contentPoz(47))
            Button25.Location = New Point(contentPoz(48), contentPoz(49))
            ' The index pattern continues unchanged here: Button26 is the 26th button, so 2×25 =
            ' 50 gives X and 51 gives Y.
            Button26.Location = New Point(contentPoz(50), contentPoz(51))
            Button27.Location = New Point(contentPoz(52), contentPoz(53))
            Button28.Location = New Point(contentPoz(54), contentPoz(55))
            Button29.Location = New Point(contentPoz(56), contentPoz(57))
            Button30.Location = New Point(contentPoz(58), contentPoz(59))
            Button31.Location = New Point(contentPoz(60), contentPoz(61))
            Button32.Location = New Point(contentPoz(62), contentPoz(63))
            Button33.Location = New Point(contentPoz(64), contentPoz(65))
            Button34.Location = New Point(contentPoz(66), contentPoz(67))
            Button35.Location = New Point(contentPoz(68), contentPoz(69))
            Button36.Location = New Point(contentPoz(70), contentPoz(71))
            Button37.Location = New Point(contentPoz(72), contentPoz(73))
            Button38.Location = New Point(contentPoz(74), contentPoz(75))
            Button39.Location = New Point(contentPoz(76), contentPoz(77))
            Button40.Location = New Point(contentPoz(78), contentPoz(79))
            Button41.Location = New Point(contentPoz(80), contentPoz(81))
            Button42.Location = New Point(contentPoz(82), contentPoz(83))
            Button43.Location = New Point(contentPoz(84), contentPoz(85))
            Button44.Location = New Point(contentPoz(86), contentPoz(87))
            Button45.Location = New Point(contentPoz(88), contentPoz(89))
            Button46.Location = New Point(contentPoz(90), contentPoz(91))
            Button47.Location = New Point(contentPoz(92), contentPoz(93))
            Button48.Location = New Point(contentPoz(94), contentPoz(95))
            Button49.Location = New Point(contentPoz(96), contentPoz(97))
            Button50.Location = New Point(contentPoz(98), contentPoz(99))
            Button51.Location = New Point(contentPoz(100), contentPoz(101))
            ' Button52 reads elements 102 and 103, so a complete file has at least 104 lines, and
            ' any lines after the 104th are ignored. Positions already applied to earlier buttons
            ' are kept even if this last pair fails.
            Button52.Location = New Point(contentPoz(102), contentPoz(103))
        Catch ex As Exception
            ' CR LF is added first so each message starts on its own line after the existing text.
            ' The error window's text is only appended to, never replaced.
            errorForm.RichTextBox1.Text += Chr(13) + Chr(10) + ex.Message + "(error save - 4)"
        End Try

    End Sub
End Class

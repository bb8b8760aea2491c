Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores Button1 to Button52 positions from the "buttonPoz" file in the settings folder. The
    ''' file holds one integer per line, X then Y for each button in order, so it needs at least 104
    ''' lines. Any lines after the first 104 are ignored.
    ''' </summary>
    Private Sub button_poz()
        Try


            ' The folder comes from the registry on every call. If that value is missing, Nothing
            ' concatenates as an empty string and the path becomes just "\buttonPoz".
            Dim reader5() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonPoz")
            Button1.Location = New Point(reader5(0), reader5(1))
            Button2.Location = New Point(reader5(2), reader5(3))
            Button3.Location = New Point(reader5(4), reader5(5))
            Button4.Location = New Point(reader5(6), reader5(7))
            Button5.Location = New Point(reader5(8), reader5(9))
            Button6.Location = New Point(reader5(10), reader5(11))
            Button7.Location = New Point(reader5(12), reader5(13))
            Button8.Location = New Point(reader5(14), reader5(15))
            Button9.Location = New Point(reader5(16), reader5(17))
            Button10.Location = New Point(reader5(18), reader5(19))
            Button11.Location = New Point(reader5(20), reader5(21))
            Button12.Location = New Point(reader5(22), reader5(23))
            Button13.Location = New Point(reader5(24), reader5(25))
            Button14.Location = New Point(reader5(26), reader5(27))
            Button15.Location = New Point(reader5(28), reader5(29))
            Button16.Location = New Point(reader5(30), reader5(31))
            Button17.Location = New Point(reader5(32), reader5(33))
            Button18.Location = New Point(reader5(34), reader5(35))
            Button19.Location = New Point(reader5(36), reader5(37))
            Button20.Location = New Point(reader5(38), reader5(39))
            Button21.Location = New Point(reader5(40), reader5(41))
            Button22.Location = New Point(reader5(42), reader5(43))
            Button23.Location = New Point(reader5(44), reader5(45))
            Button24.Location = New Point(reader5(46), reader5(47))
            Button25.Location = New Point(reader5(48), reader5(49))
            Button26.Location = New Point(reader5(50), reader5(51))
            Button27.Location = New Point(reader5(52), reader5(53))
            Button28.Location = New Point(reader5(54), reader5(55))
            Button29.Location = New Point(reader5(56), reader5(57))
            Button30.Location = New Point(reader5(58), reader5(59))
            Button31.Location = New Point(reader5(60), reader5(61))
            Button32.Location = New Point(reader5(62), reader5(63))
            Button33.Location = New Point(reader5(64), reader5(65))
            Button34.Location = New Point(reader5(66), reader5(67))
            Button35.Location = New Point(reader5(68), reader5(69))
            Button36.Location = New Point(reader5(70), reader5(71))
            Button37.Location = New Point(reader5(72), reader5(73))
            Button38.Location = New Point(reader5(74), reader5(75))
            Button39.Location = New Point(reader5(76), reader5(77))
            Button40.Location = New Point(reader5(78), reader5(79))
            Button41.Location = New Point(reader5(80), reader5(81))
            Button42.Location = New Point(reader5(82), reader5(83))
            Button43.Location = New Point(reader5(84), reader5(85))
            Button44.Location = New Point(reader5(86), reader5(87))
            Button45.Location = New Point(reader5(88), reader5(89))
            Button46.Location = New Point(reader5(90), reader5(91))
            Button47.Location = New Point(reader5(92), reader5(93))
            Button48.Location = New Point(reader5(94), reader5(95))
            Button49.Location = New Point(reader5(96), reader5(97))
            Button50.Location = New Point(reader5(98), reader5(99))
            Button51.Location = New Point(reader5(100), reader5(101))
            Button52.Location = New Point(reader5(102), reader5(103))
        Catch ex As Exception
            ' A failure is only appended to Form2's log and is not rethrown. "error-18" marks this
            ' method so position failures can be told apart from size failures.
            Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & vbNewLine & ex.Message & "(error-18)"
        End Try
    End Sub

    ''' <summary>
    ''' Reads the "buttonSize" file in the same layout as button_poz, with width then height per
    ''' button, and again needs 104 lines.
    ''' </summary>
    Private Sub buttonSizII()
        Try

            Dim reader5() As String = System.IO.File.ReadAllLines(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing) & "\buttonSize")
            ' The same index mapping applies here: Button N uses indexes 2(N-1) and 2(N-1)+1. A
            ' bad or missing line stops the remaining buttons from being resized, while earlier
            ' ones keep their new sizes.
            Button1.Size = New Size(reader5(0), reader5(1))
            Button2.Size = New Size(reader5(2), reader5(3))
            Button3.Size = New Size(reader5(4), reader5(5))
            Button4.Size = New Size(reader5(6), reader5(7))
            Button5.Size = New Size(reader5(8), reader5(9))
            Button6.Size = New Size(reader5(10), reader5(11))
            Button7.Size = New Size(reader5(12), reader5(13))
            Button8.Size = New Size(reader5(14), reader5(15))
            Button9.Size = New Size(reader5(16), reader5(17))
            Button10.Size = New Size(reader5(18), reader5(19))
            Button11.Size = New Size(reader5(20), reader5(21))
            Button12.Size = New Size(reader5(22), reader5(23))
            Button13.Size = New Size(reader5(24), reader5(25))
            Button14.Size = New Size(reader5(26), reader5(27))
            Button15.Size = New Size(reader5(28), reader5(29))
            Button16.Size = New Size(reader5(30), reader5(31))
            Button17.Size = New Size(reader5(32), reader5(33))
            Button18.Size = New Size(reader5(34), reader5(35))
            Button19.Size = New Size(reader5(36), reader5(37))
            Button20.Size = New Size(reader5(38), reader5(39))
            Button21.Size = New Size(reader5(40), reader5(41))
            Button22.Size = New Size(reader5(42), reader5(43))
            Button23.Size = New Size(reader5(44), reader5(45))
            Button24.Size = New Size(reader5(46), reader5(47))
            Button25.Size = New Size(reader5(48), reader5(49))
            Button26.Size = New Size(reader5(50), reader5(51))
            Button27.Size = New Size(reader5(52), reader5(53))
            Button28.Size = New Size(reader5(54), reader5(55))
            Button29.Size = New Size(reader5(56), reader5(57))
            Button30.Size = New Size(reader5(58), reader5(59))
            Button31.Size = New Size(reader5(60), reader5(61))
            Button32.Size = New Size(reader5(62), reader5(63))
            Button33.Size = New Size(reader5(64), reader5(65))
            Button34.Size = New Size(reader5(66), reader5(67))
            Button35.Size = New Size(reader5(68), reader5(69))
            Button36.Size = New Size(reader5(70), reader5(71))
            Button37.Size = New Size(reader5(72), reader5(73))
            Button38.Size = New Size(reader5(74), reader5(75))
            Button39.Size = New Size(reader5(76), reader5(77))
            Button40.Size = New Size(reader5(78), reader5(79))
            Button41.Size = New Size(reader5(80), reader5(81))
            Button42.Size = New Size(reader5(82), reader5(83))
            Button43.Size = New Size(reader5(84), reader5(85))
            Button44.Size = New Size(reader5(86), reader5(87))
            Button45.Size = New Size(reader5(88), reader5(89))
            Button46.Size = New Size(reader5(90), reader5(91))
            Button47.Size = New Size(reader5(92), reader5(93))
            Button48.Size = New Size(reader5(94), reader5(95))
            Button49.Size = New Size(reader5(96), reader5(97))
            Button50.Size = New Size(reader5(98), reader5(99))
            Button51.Size = New Size(reader5(100), reader5(101))
            Button52.Size = New Size(reader5(102), reader5(103))
        Catch ex As Exception
            ' "error-19" identifies a size failure; position failures log "error-18".
            Form2.RichTextBox1.Text = Form2.RichTextBox1.Text & vbNewLine & ex.Message & "(error-19)"
        End Try
    End Sub


End Class

' Sets up how the form's numbered buttons look and lets the user resize some of them with the
' mouse. Three setup routines give the buttons a popup flat style, shared fonts (one copied from
' Button1, one built from two registry values) and a transparent background. Each routine appends
' any exception to errorForm's text box with its own numeric tag. The mouse handlers share a
' single MouseIsDown flag: a press near a button's bottom-right corner sets it, moves while it is
' set resize that button to the pointer, and MouseUp clears it. A left-button move that did not
' begin a resize instead releases mouse capture and sends a message to the button's handle.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives Button1 through Button52 the Popup flat style. All the assignments sit in one Try, so
    ''' if one throws, the buttons after it keep their old style and the message is logged with tag
    ''' 45.
    ''' </summary>
    Private Sub style_button()
        Try
            Button1.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button2.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button3.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button4.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button5.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button6.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button7.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button8.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button9.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button10.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button11.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button12.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button13.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button14.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button15.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button16.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button17.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button18.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button19.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button20.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button21.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button22.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button23.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button24.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button25.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button26.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button27.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button28.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button29.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button30.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button31.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button32.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button33.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button34.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button35.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button36.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button37.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button38.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button39.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button40.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button41.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button42.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button43.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button44.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button45.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button46.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button47.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button48.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button49.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button50.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button51.FlatStyle = Windows.Forms.FlatStyle.Popup
            Button52.FlatStyle = Windows.Forms.FlatStyle.Popup
        Catch ex As Exception
            ' The message is appended rather than replacing the text, so errors from earlier setup
            ' routines stay visible. The numeric tag shows which routine failed.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 45)"
        End Try
    End Sub
    ''' <summary>
    ''' Builds two font groups. Button2 to Button26 take Button1's Font, and Button29 to Button51
    ''' take a Font built for Button27 from the registry. Font is a reference type, so each group
    ''' shares one Font instance rather than getting copies.
    ''' </summary>
    Private Sub FontButton_load()
        Try

            ' This copy comes first, so it still happens if a later font step throws.
            fontButton = font_Button
            ' The source is whatever font Button1 has when this runs. That group is fully assigned
            ' before the registry reads, so a bad registry value cannot undo it.
            Button2.Font = Button1.Font
            Button3.Font = Button1.Font
            Button4.Font = Button1.Font
            Button5.Font = Button1.Font
            Button6.Font = Button1.Font
            Button7.Font = Button1.Font
            Button8.Font = Button1.Font
            Button9.Font = Button1.Font
            Button10.Font = Button1.Font
            Button11.Font = Button1.Font
            Button12.Font = Button1.Font
            Button13.Font = Button1.Font
            Button14.Font = Button1.Font
            Button15.Font = Button1.Font
            Button16.Font = Button1.Font
            Button17.Font = Button1.Font
            Button18.Font = Button1.Font
            Button19.Font = Button1.Font
            Button20.Font = Button1.Font
            Button21.Font = Button1.Font
            Button22.Font = Button1.Font
            Button23.Font = Button1.Font
            Button24.Font = Button1.Font
            Button25.Font = Button1.Font
            Button26.Font = Button1.Font

            ' Each registry read returns an Object that is converted implicitly to String. If the
            ' value name is absent, the default vbNullString is returned.
            Dim fontname As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", vbNullString)
            Dim fontsizebutton As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", vbNullString)
            ' The size string is converted implicitly to Single, and GraphicsUnit.Pixel makes it a
            ' height in pixels, so "14" gives a 14-pixel regular font. A missing, zero or
            ' non-numeric size makes this line throw, which logs tag 46 and leaves Button27 onward
            ' with their old fonts.
            Button27.Font = New Font(fontname, fontsizebutton, FontStyle.Regular, GraphicsUnit.Pixel)
            ' The rest of this group reuse Button27's new Font object instead of reading the
            ' registry again.
            Button29.Font = Button27.Font
            Button30.Font = Button27.Font
            Button31.Font = Button27.Font
            Button32.Font = Button27.Font
            Button33.Font = Button27.Font
            Button34.Font = Button27.Font
            Button35.Font = Button27.Font
            Button36.Font = Button27.Font
            Button37.Font = Button27.Font
            Button38.Font = Button27.Font
            Button39.Font = Button27.Font
            Button40.Font = Button27.Font
            Button41.Font = Button27.Font
            Button42.Font = Button27.Font
            Button43.Font = Button27.Font
            Button44.Font = Button27.Font
            Button45.Font = Button27.Font
            Button46.Font = Button27.Font
            Button47.Font = Button27.Font
            Button48.Font = Button27.Font
            Button49.Font = Button27.Font
            Button50.Font = Button27.Font
            Button51.Font = Button27.Font
        Catch ex As Exception
            ' Tag 46 covers both the Button1 copies and the registry-based font.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 46)"
        End Try
    End Sub
    ''' <summary>
    ''' Sets a transparent BackColor on Button1 to Button30 and on Button41 to Button52. Button31 to
    ''' Button40 keep their current back color. As in the other setup routines, the first failure
    ''' stops the remaining assignments.
    ''' </summary>
    Private Sub buttonTran()
        Try

            Button1.BackColor = Color.Transparent
            Button2.BackColor = Color.Transparent
            Button3.BackColor = Color.Transparent
            Button4.BackColor = Color.Transparent
            Button5.BackColor = Color.Transparent
            Button6.BackColor = Color.Transparent
            Button7.BackColor = Color.Transparent
            Button8.BackColor = Color.Transparent
            Button9.BackColor = Color.Transparent
            Button10.BackColor = Color.Transparent
            Button11.BackColor = Color.Transparent
            Button12.BackColor = Color.Transparent
            Button13.BackColor = Color.Transparent
            Button14.BackColor = Color.Transparent
            Button15.BackColor = Color.Transparent
            Button16.BackColor = Color.Transparent
            Button17.BackColor = Color.Transparent
            Button18.BackColor = Color.Transparent
            Button19.BackColor = Color.Transparent
            Button20.BackColor = Color.Transparent
            Button21.BackColor = Color.Transparent
            Button22.BackColor = Color.Transparent
            Button23.BackColor = Color.Transparent
            Button24.BackColor = Color.Transparent
            Button25.BackColor = Color.Transparent
            Button26.BackColor = Color.Transparent
            Button27.BackColor = Color.Transparent
            Button28.BackColor = Color.Transparent
            Button29.BackColor = Color.Transparent
            Button30.BackColor = Color.Transparent

            Button41.BackColor = Color.Transparent
            Button42.BackColor = Color.Transparent
            Button43.BackColor = Color.Transparent
            Button44.BackColor = Color.Transparent
            Button45.BackColor = Color.Transparent
            Button46.BackColor = Color.Transparent
            Button47.BackColor = Color.Transparent
            Button48.BackColor = Color.Transparent
            Button49.BackColor = Color.Transparent
            Button50.BackColor = Color.Transparent
            Button51.BackColor = Color.Transparent
            Button52.BackColor = Color.Transparent
        Catch ex As Exception
            ' Tag 47 marks failures from the back-color pass.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text & vbNewLine & ex.Message & "(error - 47)"

        End Try
    End Sub

    ''' <summary>
    ''' Does nothing on click; Button1's behavior in this file comes from its mouse handlers.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    ''' <summary>
    ''' Starts a resize only when the press lands in the corner band, which is the last five pixels
    ''' on each axis because the test is strictly greater than size minus 6. For a 100 x 40 button,
    ''' a press at (97, 37) passes (97 &gt; 94, 37 &gt; 34), while a press at (50, 37) leaves the
    ''' flag unchanged.
    ''' </summary>
    Private Sub Button1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseDown
        If e.X > Button1.Width - 6 And e.Y > Button1.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Empty, so leaving the button neither resets the cursor nor clears MouseIsDown.
    ''' </summary>
    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave

    End Sub

    ''' <summary>
    ''' Handles three cases in order. With no resize active, the left button held and the form not
    ''' maximized, it releases capture and sends the message to Button1's handle. During a resize it
    ''' sizes the button from the pointer; otherwise it only updates the cursor.
    ''' </summary>
    Private Sub Button1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        ' MouseDown runs before any move of the same press, so a corner press has already set the
        ' flag and skips this branch.
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ' The button holds mouse capture from the press, and it is released before the
                ' message goes to its handle.
                ReleaseCapture()
                SendMessage(Button1.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            ' e.X and e.Y are measured from the button's top-left, so the bottom-right corner
            ' follows the pointer. With the pointer at (130, 50), the button becomes 130 x 50.
            Button1.Width = e.X
            Button1.Height = e.Y
        Else
            ' This is the same test as MouseDown, used here only for feedback, so the diagonal
            ' cursor shows exactly where a press would start a resize.
            If e.X > Button1.Width - 6 And e.Y > Button1.Height - 6 Then
                Button1.Cursor = Cursors.SizeNWSE
            Else
                Button1.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Clears the shared flag, so later moves over Button1 stop resizing it.
    ''' </summary>
    Private Sub Button1_MouseUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseUp
        MouseIsDown = False

    End Sub



    ''' <summary>
    ''' Does nothing on click; in this file Button51 takes part only through the shared MouseUp
    ''' handler.
    ''' </summary>
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click

    End Sub


    ''' <summary>
    ''' Does nothing on click; Button27's behavior here is the corner resize and the registry font.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

    End Sub

    ''' <summary>
    ''' Same corner test as Button1_MouseDown, measured against Button27's own width and height.
    ''' </summary>
    Private Sub Button27_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button27.MouseDown
        If e.X > Button27.Width - 6 And e.Y > Button27.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button27. Resizing changes only Button27; the other buttons
    ''' that share its Font object keep their sizes.
    ''' </summary>
    Private Sub Button27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button27.MouseMove
        If MouseIsDown = False Then
            ' While the form is maximized the message branch is skipped, but the resize and cursor
            ' branches below still run.
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button27.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button27.Width = e.X
            Button27.Height = e.Y
        Else
            If e.X > Button27.Width - 6 And e.Y > Button27.Height - 6 Then
                Button27.Cursor = Cursors.SizeNWSE
            Else
                Button27.Cursor = Cursors.Arrow
            End If

        End If
    End Sub


    ''' <summary>
    ''' This handler comes before Button31's MouseDown in the class; order does not matter because
    ''' each is bound through Handles.
    ''' </summary>
    Private Sub Button31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button31.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button31.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button31.Width = e.X
            Button31.Height = e.Y
        Else
            If e.X > Button31.Width - 6 And e.Y > Button31.Height - 6 Then
                Button31.Cursor = Cursors.SizeNWSE
            Else
                Button31.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' One handler clears the shared flag for Button27 and Button30 through Button52. Its name
    ''' comes from only one of those buttons, so search the Handles list before adding a separate
    ''' MouseUp for any of them.
    ''' </summary>
    Private Sub Button48_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button52.MouseUp, Button51.MouseUp, Button50.MouseUp, Button49.MouseUp, Button48.MouseUp, Button47.MouseUp, Button46.MouseUp, Button45.MouseUp, Button44.MouseUp, Button43.MouseUp, Button42.MouseUp, Button41.MouseUp, Button40.MouseUp, Button39.MouseUp, Button38.MouseUp, Button37.MouseUp, Button36.MouseUp, Button35.MouseUp, Button34.MouseUp, Button33.MouseUp, Button32.MouseUp, Button31.MouseUp, Button30.MouseUp, Button27.MouseUp
        MouseIsDown = False
    End Sub

    ''' <summary>
    ''' Button29 uses the same corner test. Its flag, like every button's here, is the shared
    ''' MouseIsDown.
    ''' </summary>
    Private Sub Button29_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button29.MouseDown
        If e.X > Button29.Width - 6 And e.Y > Button29.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' For Button29 the steps are the same as for Button1: message branch, then either resize or
    ''' cursor feedback.
    ''' </summary>
    Private Sub Button29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button29.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button29.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button29.Width = e.X
            Button29.Height = e.Y
        Else
            If e.X > Button29.Width - 6 And e.Y > Button29.Height - 6 Then
                Button29.Cursor = Cursors.SizeNWSE
            Else
                Button29.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' For a 75 x 23 button, the band that starts a resize is X 70 to 74 and Y 18 to 22, because
    ''' the limits are 69 and 17 and the test is strict.
    ''' </summary>
    Private Sub Button30_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button30.MouseDown
        If e.X > Button30.Width - 6 And e.Y > Button30.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Button30's moves follow the same three-way split, with the flag cleared by the shared
    ''' MouseUp handler.
    ''' </summary>
    Private Sub Button30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button30.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button30.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button30.Width = e.X
            Button30.Height = e.Y
        Else
            ' Only the cursor changes here; nothing is resized until a press in this band sets the
            ' flag.
            If e.X > Button30.Width - 6 And e.Y > Button30.Height - 6 Then
                Button30.Cursor = Cursors.SizeNWSE
            Else
                Button30.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button31, whose MouseMove handler appears earlier in the class.
    ''' </summary>
    Private Sub Button31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button31.MouseDown
        If e.X > Button31.Width - 6 And e.Y > Button31.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' A press outside the band leaves MouseIsDown as it was, so the move handler treats it as a
    ''' plain left-button move.
    ''' </summary>
    Private Sub Button32_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button32.MouseDown
        If e.X > Button32.Width - 6 And e.Y > Button32.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' While resizing, a pointer at (40, 12) makes Button32 40 x 12; the size is taken straight
    ''' from the pointer with no minimum applied.
    ''' </summary>
    Private Sub Button32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button32.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button32.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button32.Width = e.X
            Button32.Height = e.Y
        Else
            If e.X > Button32.Width - 6 And e.Y > Button32.Height - 6 Then
                Button32.Cursor = Cursors.SizeNWSE
            Else
                Button32.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button33.
    ''' </summary>
    Private Sub Button33_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button33.MouseDown
        If e.X > Button33.Width - 6 And e.Y > Button33.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Button33's moves use the same rule. The size comes only from the pointer's position, so
    ''' starting the press a pixel or two inside the corner does not offset the result.
    ''' </summary>
    Private Sub Button33_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button33.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button33.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button33.Width = e.X
            Button33.Height = e.Y
        Else
            If e.X > Button33.Width - 6 And e.Y > Button33.Height - 6 Then
                Button33.Cursor = Cursors.SizeNWSE
            Else
                Button33.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button34.
    ''' </summary>
    Private Sub Button34_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button34.MouseDown
        If e.X > Button34.Width - 6 And e.Y > Button34.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button34. Both e.X and e.Y must pass the corner test, so a
    ''' press on the right edge alone shows the arrow cursor.
    ''' </summary>
    Private Sub Button34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button34.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button34.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button34.Width = e.X
            Button34.Height = e.Y
        Else
            If e.X > Button34.Width - 6 And e.Y > Button34.Height - 6 Then
                Button34.Cursor = Cursors.SizeNWSE
            Else
                Button34.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Defined before Button35's MouseDown; the press handler still runs first at runtime, so the
    ''' flag is settled before any move is seen.
    ''' </summary>
    Private Sub Button35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button35.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button35.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button35.Width = e.X
            Button35.Height = e.Y
        Else
            If e.X > Button35.Width - 6 And e.Y > Button35.Height - 6 Then
                Button35.Cursor = Cursors.SizeNWSE
            Else
                Button35.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button35.
    ''' </summary>
    Private Sub Button35_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button35.MouseDown
        If e.X > Button35.Width - 6 And e.Y > Button35.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button36.
    ''' </summary>
    Private Sub Button36_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button36.MouseDown
        If e.X > Button36.Width - 6 And e.Y > Button36.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button36; Width and Height are set separately, so the button
    ''' is laid out twice per move.
    ''' </summary>
    Private Sub Button36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button36.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button36.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button36.Width = e.X
            Button36.Height = e.Y
        Else
            If e.X > Button36.Width - 6 And e.Y > Button36.Height - 6 Then
                Button36.Cursor = Cursors.SizeNWSE
            Else
                Button36.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button37.
    ''' </summary>
    Private Sub Button37_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button37.MouseDown
        If e.X > Button37.Width - 6 And e.Y > Button37.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button37, again with the message branch skipped when the form
    ''' is maximized.
    ''' </summary>
    Private Sub Button37_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button37.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button37.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button37.Width = e.X
            Button37.Height = e.Y
        Else
            If e.X > Button37.Width - 6 And e.Y > Button37.Height - 6 Then
                Button37.Cursor = Cursors.SizeNWSE
            Else
                Button37.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button38.
    ''' </summary>
    Private Sub Button38_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button38.MouseDown
        If e.X > Button38.Width - 6 And e.Y > Button38.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button38. During a resize the cursor is not updated, so it
    ''' keeps the diagonal shape set while hovering the corner.
    ''' </summary>
    Private Sub Button38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button38.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button38.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button38.Width = e.X
            Button38.Height = e.Y
        Else
            If e.X > Button38.Width - 6 And e.Y > Button38.Height - 6 Then
                Button38.Cursor = Cursors.SizeNWSE
            Else
                Button38.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button39.
    ''' </summary>
    Private Sub Button39_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button39.MouseDown
        If e.X > Button39.Width - 6 And e.Y > Button39.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button39.
    ''' </summary>
    Private Sub Button39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button39.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button39.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button39.Width = e.X
            Button39.Height = e.Y
        Else
            If e.X > Button39.Width - 6 And e.Y > Button39.Height - 6 Then
                Button39.Cursor = Cursors.SizeNWSE
            Else
                Button39.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button40.
    ''' </summary>
    Private Sub Button40_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button40.MouseDown
        If e.X > Button40.Width - 6 And e.Y > Button40.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button40.
    ''' </summary>
    Private Sub Button40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button40.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button40.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button40.Width = e.X
            Button40.Height = e.Y
        Else
            If e.X > Button40.Width - 6 And e.Y > Button40.Height - 6 Then
                Button40.Cursor = Cursors.SizeNWSE
            Else
                Button40.Cursor = Cursors.Arrow
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same corner test for Button41.
    ''' </summary>
    Private Sub Button41_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button41.MouseDown
        If e.X > Button41.Width - 6 And e.Y > Button41.Height - 6 Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Button1_MouseMove for Button41.
    ''' </summary>
    Private Sub Button41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button41.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button41.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button41.Width = e.X
            Button41.Height = e.Y
        Else
            If e.X > Button41.Width - 6 And e.Y > Button41.Height - 6 Then
                Button41.Cursor = Cursors.SizeNWSE
            Else
                Button41.Cursor = Cursors.Arrow
            End If

        End If
    End Sub


    ''' <summary>
    ''' Button42 has a move handler here but no MouseDown, so no press on Button42 sets the flag.
    ''' Its moves take the message or cursor branch unless another button's press has already set
    ''' the shared flag.
    ''' </summary>
    Private Sub Button42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button42.MouseMove
        If MouseIsDown = False Then
            If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button42.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Button42.Width = e.X
            Button42.Height = e.Y
        Else
            If e.X > Button42.Width - 6 And e.Y > Button42.Height - 6 Then
                Button42.Cursor = Cursors.SizeNWSE
            Else
                Button42.Cursor = Cursors.Arrow
            End If

        End If
    End Sub
End Class

' Lets the user restyle this form and move or resize its buttons while it runs. The displayMenu
' routines open a colour or file dialog and apply the choice to Panel1 or to the two text labels.
' They also write the choice under the form key in the current user's registry hive, and log any
' exception to errorForm with a numbered tag. The paint handler turns on DWM glass when
' composition is on, and the form's own mouse handler starts a window drag or opens the system
' menu. Each button's MouseDown and MouseMove pair shares one MouseIsDown flag, which decides
' between dragging the button and resizing it from its bottom-right corner.
Imports System.Net.Dns
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the layout through buttonImageS first, and only then records 1 under "button image
    ''' setting". If buttonImageS throws, nothing is written.
    ''' </summary>
    Private Sub StretchKeyImages()
        buttonImageS()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", 1)
    End Sub
    ''' <summary>
    ''' Lets the user pick a solid background colour for Panel1 and stores it. Cancelling the dialog
    ''' changes nothing, and any exception is appended to errorForm's log tagged error - 34.
    ''' </summary>
    Private Sub displayMenu1()
        Try
            Dim ofDlg As New ColorDialog
            If ofDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' BackgroundImage is painted over BackColor, so it has to be cleared for the
                ' picked colour to show.
                Me.Panel1.BackgroundImage = Nothing
                Me.Panel1.BackColor = ofDlg.Color
                ' ToArgb packs alpha, red, green and blue into one Integer, which fits a DWord
                ' value. An opaque colour has 255 in its top byte, so the stored number is
                ' negative as a signed Integer: opaque pure red gives -65536.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", ofDlg.Color.ToArgb(), Microsoft.Win32.RegistryValueKind.DWord)
                ' The stored image path is blanked in the same step as the colour write, so the
                ' registry records a colour rather than an image as the panel background.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", "")
            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf + ex.Message + "(error - 34)"
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user choose an image file as Panel1's background. It asks a yes-or-no question
    ''' whose text comes from lines, and runs one of two display routines depending on the answer.
    ''' Exceptions are appended to errorForm tagged error - 35.
    ''' </summary>
    Private Sub displayMenu2()
        Try
            Dim ofDlg As New OpenFileDialog
            ' The visible description is taken from entry 208 of lines, while the patterns after
            ' the bar are fixed in code.
            ofDlg.Filter = lines(208) + "(*.bmp, *.gif, *.jpg, *.png)|*.bmp;*.gif;*.jpg;*png"
            ofDlg.Title = lines(209)
            If ofDlg.ShowDialog() = DialogResult.OK Then
                ' The question is asked only after a file is chosen. MsgBoxStyle.YesNo returns
                ' only Yes or No, so exactly one of the two branches below runs.
                Dim result As MsgBoxResult = MsgBox(lines(210), MsgBoxStyle.YesNo)
                ' The path is stored before the image is loaded. A file that then fails to open as
                ' a Bitmap still leaves its path, and the settings written below, in the registry
                ' before the error is logged.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", ofDlg.FileName)
                ' Yes runs displayImageS and stores 1 under "display image setting". No runs
                ' displayImageS2 and stores 0. The flag is written after its routine, so a routine
                ' that throws leaves the old flag in place.
                If result = MsgBoxResult.Yes Then
                    displayImageS()
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", 1)
                End If
                If result = MsgBoxResult.No Then
                    displayImageS2()
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", 0)
                End If
                ' When an image is chosen, a fixed number replaces the stored colour. It is passed
                ' as a string with DWord kind, so SetValue stores it as a number.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", "536870911", Microsoft.Win32.RegistryValueKind.DWord)
                ' A transparent back colour lets the parent show around an image that does not
                ' cover the panel.
                Me.Panel1.BackColor = Color.Transparent
                ' A Bitmap built from a path keeps that file open for as long as the Bitmap is in
                ' use.
                Me.Panel1.BackgroundImage = New System.Drawing.Bitmap(ofDlg.FileName)
            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf + ex.Message + "(error - 35)"
        End Try
    End Sub

    ''' <summary>
    ''' Sets one fore colour on both Label1 and displayText, shows both labels with texts from
    ''' entries 211 and 212 of lines, and stores the colour as a DWord under "display fore color".
    ''' Exceptions are appended to errorForm tagged error - 36.
    ''' </summary>
    Private Sub displayMenu3()
        Try
            Dim ofDlg As New ColorDialog
            If ofDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Label1.ForeColor = ofDlg.Color
                Me.displayText.ForeColor = ofDlg.Color
                ' Both labels are shown here, so picking a colour also reveals them even if they
                ' were hidden before.
                Me.Label1.Show()
                Me.displayText.Show()
                Me.Label1.Text = lines(211)
                Me.displayText.Text = lines(212)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display fore color", ofDlg.Color.ToArgb(), Microsoft.Win32.RegistryValueKind.DWord)
            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text += vbCrLf + ex.Message + "(error - 36)"
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every repaint, so the glass check follows composition being turned on or off while
    ''' the form is open.
    ''' </summary>
    Private Sub form2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim isActiveComposition As Integer = 0
        ' The call fills isActiveComposition, and any value above zero is taken as composition
        ' being on.
        DwmIsCompositionEnabled(isActiveComposition)
        If isActiveComposition > 0 Then
            ' Extends the window frame into the client area using a Rectangle as the margins
            ' argument, with the form's height as its third field. With glass extended, client
            ' pixels painted black let the glass show, which is why BackColor becomes black.
            DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))
            Me.BackColor = Color.Black
        Else
            ' Without composition there is no glass to show through, and a form takes no
            ' transparent colour, so it gets the plain window colour.
            Me.BackColor = SystemColors.Control
        End If
    End Sub
    Private Sub Form2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' YOU CAN MOVE FORM CLICK LEFT on the form
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            ' ReleaseCapture drops the mouse capture the form took on the press. Sending
            ' WM_NCLBUTTONDOWN (&HA1) with HTCAPTION (2) then makes Windows run its own move loop,
            ' as if the title bar had been pressed. The check above skips this for a maximized
            ' form.
            ReleaseCapture()
            SendMessage(Me.Handle, &HA1, 2, 0)
        End If
        'show system menu click right mouse button
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' GetSystemMenu with 0 (False) returns the window's current system menu without
            ' resetting it. Cursor.Position is in screen coordinates, which TrackPopupMenu
            ' expects, so the menu opens at the pointer. The picked item (&H100, TPM_RETURNCMD) is
            ' sent as WM_SYSCOMMAND (&H112), as Windows does.
            SendMessage(Me.Handle, &H112, TrackPopupMenu(GetSystemMenu(Me.Handle, 0), &H100, System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y, 0, Me.Handle, 0), 0)
        End If
    End Sub
    ' resize button
    Private Sub Button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown
        ' Only a press in the bottom-right grip arms resizing. With Width 80 and Height 30, e.X
        ' must be 75 to 79 (greater than 74) and e.Y 25 to 29 (greater than 24). MouseIsDown is
        ' one flag read by every button's MouseMove handler here, not a flag per button.
        If e.X > Me.Button2.Width - 6 AndAlso e.Y > Me.Button2.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        ' While not resizing, a move with the left button held sends WM_NCLBUTTONDOWN with
        ' HTCAPTION to the button's own handle. Windows then drags the button inside its parent as
        ' though it were a captioned window. MouseMove fires as soon as the pointer moves, so a
        ' left press outside the grip becomes a drag on the first move.
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button2.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            ' While resizing, the button's size follows the pointer, whose position is measured
            ' from the button's top-left corner. A pointer at (120, 40) gives a 120 by 40 button.
            Me.Button2.Width = e.X
            Me.Button2.Height = e.Y
        Else
            ' Outside a resize, the cursor becomes the diagonal sizing arrow only over the same
            ' corner that MouseDown tests, so the user sees where a press arms resizing.
            If e.X > Me.Button2.Width - 6 AndAlso e.Y > Me.Button2.Height - 6 Then
                Me.Button2.Cursor = Cursors.SizeNWSE
            Else
                Me.Button2.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same corner test as Button2. A 100 by 40 button arms resizing only for e.X 95 to 99
    ''' and e.Y 35 to 39, and the press sets the shared MouseIsDown.
    ''' </summary>
    Private Sub Button3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseDown
        If e.X > Me.Button3.Width - 6 AndAlso e.Y > Me.Button3.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseMove
        ' Same drag-or-resize logic as Button2. Once any button has set MouseIsDown, this handler
        ' resizes Button3 instead of dragging it.
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button3.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button3.Width = e.X
            Me.Button3.Height = e.Y
        Else
            If e.X > Me.Button3.Width - 6 AndAlso e.Y > Me.Button3.Height - 6 Then
                Me.Button3.Cursor = Cursors.SizeNWSE
            Else
                Me.Button3.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the Button2 pattern. The 6 in this test has to match the 6 in the cursor check
    ''' below, or the sizing cursor would show where a press does not arm resizing.
    ''' </summary>
    Private Sub Button4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseDown
        If e.X > Me.Button4.Width - 6 AndAlso e.Y > Me.Button4.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button4.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button4.Handle, &HA1, 2, 0)
            End If
        End If
        ' Width is set before Height, each from the pointer offset, so a pointer at (64, 22) gives
        ' a 64 by 22 button.
        If MouseIsDown Then
            Me.Button4.Width = e.X
            Me.Button4.Height = e.Y
        Else
            If e.X > Me.Button4.Width - 6 AndAlso e.Y > Me.Button4.Height - 6 Then
                Me.Button4.Cursor = Cursors.SizeNWSE
            Else
                Me.Button4.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button5. A 50 by 20 button counts a press at (46, 16) but not at (44, 16),
    ''' because 44 is not greater than 44.
    ''' </summary>
    Private Sub Button5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown
        If e.X > Me.Button5.Width - 6 AndAlso e.Y > Me.Button5.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseMove
        ' The left-button check uses And, not AndAlso, so both sides are evaluated. The result is
        ' the same, because neither side has side effects.
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button5.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button5.Width = e.X
            Me.Button5.Height = e.Y
        Else
            If e.X > Me.Button5.Width - 6 AndAlso e.Y > Me.Button5.Height - 6 Then
                Me.Button5.Cursor = Cursors.SizeNWSE
            Else
                Me.Button5.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button6, arming the shared resize flag.
    ''' </summary>
    Private Sub Button6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseDown
        If e.X > Me.Button6.Width - 6 AndAlso e.Y > Me.Button6.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button6.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button6.Handle, &HA1, 2, 0)
            End If
        End If
        ' In resize mode the MouseMove handler reads only MouseIsDown, not e.Button, so the size
        ' keeps following the pointer for as long as the flag stays set.
        If MouseIsDown Then
            Me.Button6.Width = e.X
            Me.Button6.Height = e.Y
        Else
            If e.X > Me.Button6.Width - 6 AndAlso e.Y > Me.Button6.Height - 6 Then
                Me.Button6.Cursor = Cursors.SizeNWSE
            Else
                Me.Button6.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button7. The grip is measured from the button's current size, so it moves
    ''' with every resize.
    ''' </summary>
    Private Sub Button7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseDown
        If e.X > Me.Button7.Width - 6 AndAlso e.Y > Me.Button7.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button7.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button7.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button7. The size comes straight from the pointer offset, with no
        ' minimum applied here.
        If MouseIsDown Then
            Me.Button7.Width = e.X
            Me.Button7.Height = e.Y
        Else
            If e.X > Me.Button7.Width - 6 AndAlso e.Y > Me.Button7.Height - 6 Then
                Me.Button7.Cursor = Cursors.SizeNWSE
            Else
                Me.Button7.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button8, identical in form to Button2's.
    ''' </summary>
    Private Sub Button8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseDown
        If e.X > Me.Button8.Width - 6 AndAlso e.Y > Me.Button8.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button8.MouseMove
        ' The drag is skipped for a maximized form, as in the form's own MouseDown handler.
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button8.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button8.Width = e.X
            Me.Button8.Height = e.Y
        Else
            If e.X > Me.Button8.Width - 6 AndAlso e.Y > Me.Button8.Height - 6 Then
                Me.Button8.Cursor = Cursors.SizeNWSE
            Else
                Me.Button8.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button9. For a 120 by 60 button the grip spans e.X 115 to 119 and e.Y 55 to
    ''' 59.
    ''' </summary>
    Private Sub Button9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseDown
        If e.X > Me.Button9.Width - 6 AndAlso e.Y > Me.Button9.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button9.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button9.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button9. A pointer at (90, 45) sets 90 by 45.
        If MouseIsDown Then
            Me.Button9.Width = e.X
            Me.Button9.Height = e.Y
        Else
            If e.X > Me.Button9.Width - 6 AndAlso e.Y > Me.Button9.Height - 6 Then
                Me.Button9.Cursor = Cursors.SizeNWSE
            Else
                Me.Button9.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button10, arming the shared MouseIsDown.
    ''' </summary>
    Private Sub Button10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button10.MouseDown
        If e.X > Me.Button10.Width - 6 AndAlso e.Y > Me.Button10.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button10.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button10.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button10.Width = e.X
            Me.Button10.Height = e.Y
        Else
            ' Cursor feedback for Button10 uses the same bounds as its MouseDown test.
            If e.X > Me.Button10.Width - 6 AndAlso e.Y > Me.Button10.Height - 6 Then
                Me.Button10.Cursor = Cursors.SizeNWSE
            Else
                Me.Button10.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button11.
    ''' </summary>
    Private Sub Button11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button11.MouseDown
        If e.X > Me.Button11.Width - 6 AndAlso e.Y > Me.Button11.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button11.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button11.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button11, sized from the pointer offset.
        If MouseIsDown Then
            Me.Button11.Width = e.X
            Me.Button11.Height = e.Y
        Else
            If e.X > Me.Button11.Width - 6 AndAlso e.Y > Me.Button11.Height - 6 Then
                Me.Button11.Cursor = Cursors.SizeNWSE
            Else
                Me.Button11.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button12. A 30 by 30 button arms resizing only for e.X and e.Y from 25 to
    ''' 29.
    ''' </summary>
    Private Sub Button12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button12.MouseDown
        If e.X > Me.Button12.Width - 6 AndAlso e.Y > Me.Button12.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button12.MouseMove
        ' Drag branch for Button12. It runs only when no resize has been armed.
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button12.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button12.Width = e.X
            Me.Button12.Height = e.Y
        Else
            If e.X > Me.Button12.Width - 6 AndAlso e.Y > Me.Button12.Height - 6 Then
                Me.Button12.Cursor = Cursors.SizeNWSE
            Else
                Me.Button12.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button13.
    ''' </summary>
    Private Sub Button13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseDown
        If e.X > Me.Button13.Width - 6 AndAlso e.Y > Me.Button13.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button13.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button13.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button13. A pointer at (150, 35) gives a 150 by 35 button.
        If MouseIsDown Then
            Me.Button13.Width = e.X
            Me.Button13.Height = e.Y
        Else
            If e.X > Me.Button13.Width - 6 AndAlso e.Y > Me.Button13.Height - 6 Then
                Me.Button13.Cursor = Cursors.SizeNWSE
            Else
                Me.Button13.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button14, identical in form to Button2's.
    ''' </summary>
    Private Sub Button14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button14.MouseDown
        If e.X > Me.Button14.Width - 6 AndAlso e.Y > Me.Button14.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button14.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button14.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button14.Width = e.X
            Me.Button14.Height = e.Y
        Else
            ' The sizing cursor for Button14 appears only over its five-pixel corner.
            If e.X > Me.Button14.Width - 6 AndAlso e.Y > Me.Button14.Height - 6 Then
                Me.Button14.Cursor = Cursors.SizeNWSE
            Else
                Me.Button14.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button15, arming the shared flag.
    ''' </summary>
    Private Sub Button15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button15.MouseDown
        If e.X > Me.Button15.Width - 6 AndAlso e.Y > Me.Button15.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button15.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button15.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button15.
        If MouseIsDown Then
            Me.Button15.Width = e.X
            Me.Button15.Height = e.Y
        Else
            If e.X > Me.Button15.Width - 6 AndAlso e.Y > Me.Button15.Height - 6 Then
                Me.Button15.Cursor = Cursors.SizeNWSE
            Else
                Me.Button15.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button16. For a 70 by 25 button the grip is e.X 65 to 69 and e.Y 20 to 24.
    ''' </summary>
    Private Sub Button16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button16.MouseDown
        If e.X > Me.Button16.Width - 6 AndAlso e.Y > Me.Button16.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button16.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                ' Sends the caption-press message to Button16's handle, so it is the button that
                ' moves, not the form.
                SendMessage(Button16.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button16.Width = e.X
            Me.Button16.Height = e.Y
        Else
            If e.X > Me.Button16.Width - 6 AndAlso e.Y > Me.Button16.Height - 6 Then
                Me.Button16.Cursor = Cursors.SizeNWSE
            Else
                Me.Button16.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button17.
    ''' </summary>
    Private Sub Button17_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button17.MouseDown
        If e.X > Me.Button17.Width - 6 AndAlso e.Y > Me.Button17.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button17.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button17.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button17, following the pointer.
        If MouseIsDown Then
            Me.Button17.Width = e.X
            Me.Button17.Height = e.Y
        Else
            If e.X > Me.Button17.Width - 6 AndAlso e.Y > Me.Button17.Height - 6 Then
                Me.Button17.Cursor = Cursors.SizeNWSE
            Else
                Me.Button17.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button18.
    ''' </summary>
    Private Sub Button18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button18.MouseDown
        If e.X > Me.Button18.Width - 6 AndAlso e.Y > Me.Button18.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button18.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                ' Drag for Button18. ReleaseCapture comes first, so Windows can take over the
                ' mouse for the move loop.
                SendMessage(Button18.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button18.Width = e.X
            Me.Button18.Height = e.Y
        Else
            If e.X > Me.Button18.Width - 6 AndAlso e.Y > Me.Button18.Height - 6 Then
                Me.Button18.Cursor = Cursors.SizeNWSE
            Else
                Me.Button18.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button19.
    ''' </summary>
    Private Sub Button19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button19.MouseDown
        If e.X > Me.Button19.Width - 6 AndAlso e.Y > Me.Button19.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button19.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button19.Handle, &HA1, 2, 0)
            End If
        End If
        ' Resize branch for Button19. A pointer at (200, 50) gives a 200 by 50 button.
        If MouseIsDown Then
            Me.Button19.Width = e.X
            Me.Button19.Height = e.Y
        Else
            If e.X > Me.Button19.Width - 6 AndAlso e.Y > Me.Button19.Height - 6 Then
                Me.Button19.Cursor = Cursors.SizeNWSE
            Else
                Me.Button19.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Corner test for Button20.
    ''' </summary>
    Private Sub Button20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button20.MouseDown
        If e.X > Me.Button20.Width - 6 AndAlso e.Y > Me.Button20.Height - 6 Then MouseIsDown = True
    End Sub
    Private Sub Button20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button20.MouseMove
        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button20.Handle, &HA1, 2, 0)
            End If
        End If
        If MouseIsDown Then
            Me.Button20.Width = e.X
            Me.Button20.Height = e.Y
        Else
            ' Cursor feedback for Button20, matching its MouseDown bounds.
            If e.X > Me.Button20.Width - 6 AndAlso e.Y > Me.Button20.Height - 6 Then
                Me.Button20.Cursor = Cursors.SizeNWSE
            Else
                Me.Button20.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Button21 arms the shared MouseIsDown flag with the same bottom-right corner test as the
    ''' other buttons.
    ''' </summary>
    Private Sub Button21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button21.MouseDown
        If e.X > Me.Button21.Width - 6 AndAlso e.Y > Me.Button21.Height - 6 Then MouseIsDown = True
    End Sub
End Class

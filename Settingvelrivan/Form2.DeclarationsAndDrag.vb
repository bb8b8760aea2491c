' Lets the user move and resize a set of buttons on this form while it runs, and starts a timed
' form-size change from Button52's click. Each button's MouseDown turns on resize mode when the
' press lands in the button's bottom-right 6-pixel corner. Its MouseMove then does one of two
' things. It can hand a left-button drag to Windows as a caption drag of the button's own window.
' Once resize mode is on, it sizes the button to the pointer and sets the corner cursor instead.
' One MouseIsDown flag is shared by every handler, so resize mode is not tracked per button.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer that Button52_Click enables after it resets formSizeTimer.
    ''' </summary>
    Friend WithEvents FormSize As System.Windows.Forms.Timer

    ''' <summary>
    ''' Step counter for the FormSize timer; Button52_Click sets it to 1 just before enabling the
    ''' timer.
    ''' </summary>
    Private formSizeTimer As Integer
    ''' <summary>
    ''' Set by any MouseDown handler whose press hits a resize corner. While it is True, every
    ''' MouseMove handler here resizes its button instead of dragging it or updating the cursor.
    ''' </summary>
    Private MouseIsDown As Boolean

    ''' <summary>
    ''' The MouseMove handlers use this to send WM_NCLBUTTONDOWN (&amp;HA1) with HTCAPTION (2),
    ''' which makes Windows treat the press as a click on a title bar.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByRef lParam As Int32) As Int32
    ''' <summary>
    ''' A control captures the mouse on mouse down, and that capture must be dropped first so the
    ''' system move loop can take over the pointer.
    ''' </summary>
    Public Declare Sub ReleaseCapture Lib "user32" ()
    ''' <summary>
    ''' Window-menu helpers: one gets the system menu handle, and the other shows a popup menu at
    ''' screen coordinates.
    ''' </summary>
    Private Declare Function GetSystemMenu Lib "user32" (ByVal hwnd As IntPtr, ByVal bRevert As Integer) As Integer
    Private Declare Function TrackPopupMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal wFlags As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nReserved As Integer, ByVal hwnd As IntPtr, ByVal lprc As Integer) As Integer
    ''' <summary>
    ''' The Rectangle's four Integer fields (X, Y, Width, Height) are passed in place of the left,
    ''' right, top and bottom margins, in that order.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Function DwmExtendFrameIntoClientArea(ByVal hWnd As IntPtr, ByRef pMarinset As Rectangle) As Integer
    End Function
    ''' <summary>
    ''' Writes a nonzero value into the ByRef argument when desktop composition is on.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("dwmapi.dll")> _
    Public Shared Sub DwmIsCompositionEnabled(ByRef enabledptr As Integer)
    End Sub

    ''' <summary>
    ''' Turns on resize mode only for a press strictly inside the last 6 pixels of both width and
    ''' height. For a 100 by 40 button, a press at (97, 37) passes because 97 &gt; 94 and 37 &gt;
    ''' 34, but a press at (94, 37) fails.
    ''' </summary>
    Private Sub Button42_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button42.MouseDown

        If e.X > Button42.Width - 6 AndAlso e.Y > Button42.Height - 6 Then MouseIsDown = True

    End Sub

    Private Sub Button43_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button43.MouseDown

        If e.X > Button43.Width - 6 AndAlso e.Y > Button43.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Runs on every pointer move over Button43, pressed or not. The drag test comes first, so a
    ''' held left button outside resize mode starts a move before any cursor update.
    ''' </summary>
    Private Sub Button43_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button43.MouseMove

        If Not MouseIsDown Then
            ' Only a plain left press counts, because e.Button is compared for equality. Dragging
            ' is also skipped while the form is maximized.
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                ' Because the message goes to the button's own handle, Windows moves the button
                ' inside its parent rather than moving the form. The call stays in the move loop
                ' until the button is released, so the code below runs only after the drag ends.
                SendMessage(Button43.Handle, &HA1, 2, 0)
            End If
        End If

        ' In resize mode the size follows the pointer's client coordinates. A move to (120, 50)
        ' makes the button 120 by 50.
        If MouseIsDown Then
            Button43.Width = e.X
            Button43.Height = e.Y
        Else
            ' Outside resize mode, the diagonal cursor marks the same corner zone that the
            ' MouseDown test uses, so the user can see where a press will start a resize.
            If e.X > Button43.Width - 6 AndAlso e.Y > Button43.Height - 6 Then
                Button43.Cursor = Cursors.SizeNWSE
            Else
                Button43.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test as Button42, applied to Button44.
    ''' </summary>
    Private Sub Button44_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button44.MouseDown

        If e.X > Button44.Width - 6 AndAlso e.Y > Button44.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor steps as Button43_MouseMove, applied to Button44.
    ''' </summary>
    Private Sub Button44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button44.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button44.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button44.Width = e.X
            Button44.Height = e.Y
        Else
            If e.X > Button44.Width - 6 AndAlso e.Y > Button44.Height - 6 Then
                Button44.Cursor = Cursors.SizeNWSE
            Else
                Button44.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button45.
    ''' </summary>
    Private Sub Button45_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button45.MouseDown

        If e.X > Button45.Width - 6 AndAlso e.Y > Button45.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same drag-then-resize order as Button43_MouseMove, for Button45.
    ''' </summary>
    Private Sub Button45_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button45.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button45.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button45.Width = e.X
            Button45.Height = e.Y
        Else
            If e.X > Button45.Width - 6 AndAlso e.Y > Button45.Height - 6 Then
                Button45.Cursor = Cursors.SizeNWSE
            Else
                Button45.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button46.
    ''' </summary>
    Private Sub Button46_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button46.MouseDown

        If e.X > Button46.Width - 6 AndAlso e.Y > Button46.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button46.
    ''' </summary>
    Private Sub Button46_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button46.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button46.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button46.Width = e.X
            Button46.Height = e.Y
        Else
            If e.X > Button46.Width - 6 AndAlso e.Y > Button46.Height - 6 Then
                Button46.Cursor = Cursors.SizeNWSE
            Else
                Button46.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button47.
    ''' </summary>
    Private Sub Button47_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button47.MouseDown

        If e.X > Button47.Width - 6 AndAlso e.Y > Button47.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button47.
    ''' </summary>
    Private Sub Button47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button47.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button47.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button47.Width = e.X
            Button47.Height = e.Y
        Else
            If e.X > Button47.Width - 6 AndAlso e.Y > Button47.Height - 6 Then
                Button47.Cursor = Cursors.SizeNWSE
            Else
                Button47.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button48.
    ''' </summary>
    Private Sub Button48_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button48.MouseDown

        If e.X > Button48.Width - 6 AndAlso e.Y > Button48.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button48.
    ''' </summary>
    Private Sub Button48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button48.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button48.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button48.Width = e.X
            Button48.Height = e.Y
        Else
            If e.X > Button48.Width - 6 AndAlso e.Y > Button48.Height - 6 Then
                Button48.Cursor = Cursors.SizeNWSE
            Else
                Button48.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button49.
    ''' </summary>
    Private Sub Button49_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button49.MouseDown

        If e.X > Button49.Width - 6 AndAlso e.Y > Button49.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button49.
    ''' </summary>
    Private Sub Button49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button49.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button49.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button49.Width = e.X
            Button49.Height = e.Y
        Else
            If e.X > Button49.Width - 6 AndAlso e.Y > Button49.Height - 6 Then
                Button49.Cursor = Cursors.SizeNWSE
            Else
                Button49.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same handling for Button50. It is declared before Button50's MouseDown, but handler order in
    ''' the file does not affect which event fires first.
    ''' </summary>
    Private Sub Button50_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button50.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button50.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button50.Width = e.X
            Button50.Height = e.Y
        Else
            If e.X > Button50.Width - 6 AndAlso e.Y > Button50.Height - 6 Then
                Button50.Cursor = Cursors.SizeNWSE
            Else
                Button50.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button50.
    ''' </summary>
    Private Sub Button50_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button50.MouseDown

        If e.X > Button50.Width - 6 AndAlso e.Y > Button50.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button51.
    ''' </summary>
    Private Sub Button51_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button51.MouseDown

        If e.X > Button51.Width - 6 AndAlso e.Y > Button51.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button51.
    ''' </summary>
    Private Sub Button51_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button51.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button51.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button51.Width = e.X
            Button51.Height = e.Y
        Else
            If e.X > Button51.Width - 6 AndAlso e.Y > Button51.Height - 6 Then
                Button51.Cursor = Cursors.SizeNWSE
            Else
                Button51.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same corner test, applied to Button52. A press here can also lead to Button52_Click.
    ''' </summary>
    Private Sub Button52_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button52.MouseDown

        If e.X > Button52.Width - 6 AndAlso e.Y > Button52.Height - 6 Then MouseIsDown = True

    End Sub

    ''' <summary>
    ''' Same move, resize and cursor handling, for Button52.
    ''' </summary>
    Private Sub Button52_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button52.MouseMove

        If Not MouseIsDown Then
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> Windows.Forms.FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button52.Handle, &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button52.Width = e.X
            Button52.Height = e.Y
        Else
            If e.X > Button52.Width - 6 AndAlso e.Y > Button52.Height - 6 Then
                Button52.Cursor = Cursors.SizeNWSE
            Else
                Button52.Cursor = Cursors.Arrow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Starts the timed size change only when the form is currently wider than the stored NormX
    ''' width.
    ''' </summary>
    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click

        ' NormX is read from the registry on every click. GetValue returns an Object, so this
        ' comparison is late-bound and compiles only with Option Strict off. A form width at or
        ' below the stored value ends the click with nothing changed.
        If Me.Width <= My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing) Then Exit Sub
        ' The step is reset before the timer starts, so each run begins from the first step.
        formSizeTimer = 1
        Button28.Show()
        ' Enabling the timer only schedules its ticks, so this method returns at once without
        ' waiting for the resize to finish.
        FormSize.Enabled = True

        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing) = 0 Then

        End If

    End Sub

End Class

' Gives Form2's buttons and Panel1 drag and corner-resize handling, and animates the form's width
' between a narrow and a wide value. A MouseDown inside a control's bottom-right grip sets the
' shared MouseIsDown flag, and the MouseUp handlers clear it. While the flag is set, each
' MouseMove handler sizes its control to the pointer. Otherwise a left-button move is passed on
' through ReleaseCapture and SendMessage. Button28_Click starts the FormSize timer, whose ticks
' slide, fade or jump the width, using formSizeTimer for direction and modVELRIVAN plus registry
' values for mode and limits; a fade out hands over to FormSize2 to fade back in. ImageButton_load
' gives every button Button1's background image and the Popup flat style.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Template for every MouseMove handler below: pass a plain left-button move on through
    ''' SendMessage, resize while a grip press is active, and otherwise only update the cursor. The
    ''' handlers for Button22 through Button28 repeat it with their own control.
    ''' </summary>
    Private Sub Button21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button21.MouseMove
        ' The pass-on path runs only when no grip resize is in progress, so a grip press is never
        ' turned into a SendMessage call.
        If Not MouseIsDown Then
            ' Not applies to the whole comparison WindowState = Maximized, and And evaluates both
            ' sides. The call happens only with the left button held on a form that is not
            ' maximized.
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ' ReleaseCapture runs first so the control gives up the mouse before SendMessage
                ' delivers the fixed message and arguments to its handle.
                ReleaseCapture()
                SendMessage(Button21.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        ' MouseIsDown is one flag shared by every control here. A grip press on one control
        ' therefore also puts any other control's MouseMove into resize mode until a MouseUp
        ' clears it.
        If MouseIsDown Then
            ' e.X and e.Y are relative to the control's top-left corner, so a pointer at (120, 40)
            ' makes the control 120 wide and 40 high. No lower bound is applied here.
            Button21.Width = e.X
            Button21.Height = e.Y
        Else
            ' Grip test: with Width 80, e.X > 74 holds for X 75 to 79, and the same applies to Y.
            ' The grip is therefore the 5 by 5 pixel square at the bottom-right corner.
            If (e.X > Button21.Width - 6) AndAlso _
                  (e.Y > Button21.Height - 6) Then
                Button21.Cursor = Cursors.SizeNWSE
            Else
                Button21.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms a resize only when the press lands in the same 5-pixel corner square that MouseMove
    ''' marks with the SizeNWSE cursor. A press anywhere else leaves MouseIsDown False, so movement
    ''' takes the pass-on path instead.
    ''' </summary>
    Private Sub Button22_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button22.MouseDown
        If (e.X > Button22.Width - 6) AndAlso _
          (e.Y > Button22.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button22.
    ''' </summary>
    Private Sub Button22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button22.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button22.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button22.Width = e.X
            Button22.Height = e.Y
        Else
            If (e.X > Button22.Width - 6) AndAlso _
                  (e.Y > Button22.Height - 6) Then
                Button22.Cursor = Cursors.SizeNWSE
            Else
                Button22.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same grip test as Button22_MouseDown; the flag it sets is the shared MouseIsDown.
    ''' </summary>
    Private Sub Button23_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseDown
        If (e.X > Button23.Width - 6) AndAlso _
          (e.Y > Button23.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button23.
    ''' </summary>
    Private Sub Button23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button23.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button23.Width = e.X
            Button23.Height = e.Y
        Else
            If (e.X > Button23.Width - 6) AndAlso _
                  (e.Y > Button23.Height - 6) Then
                Button23.Cursor = Cursors.SizeNWSE
            Else
                Button23.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same grip test as Button22_MouseDown, for Button24.
    ''' </summary>
    Private Sub Button24_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button24.MouseDown
        If (e.X > Button24.Width - 6) AndAlso _
          (e.Y > Button24.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button24.
    ''' </summary>
    Private Sub Button24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button24.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button24.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button24.Width = e.X
            Button24.Height = e.Y
        Else
            If (e.X > Button24.Width - 6) AndAlso _
                  (e.Y > Button24.Height - 6) Then
                Button24.Cursor = Cursors.SizeNWSE
            Else
                Button24.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same grip test as Button22_MouseDown, for Button25.
    ''' </summary>
    Private Sub Button25_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button25.MouseDown
        If (e.X > Button25.Width - 6) AndAlso _
          (e.Y > Button25.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button25.
    ''' </summary>
    Private Sub Button25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button25.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button25.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button25.Width = e.X
            Button25.Height = e.Y
        Else
            If (e.X > Button25.Width - 6) AndAlso _
                  (e.Y > Button25.Height - 6) Then
                Button25.Cursor = Cursors.SizeNWSE
            Else
                Button25.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same grip test as Button22_MouseDown, for Button26.
    ''' </summary>
    Private Sub Button26_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button26.MouseDown
        If (e.X > Button26.Width - 6) AndAlso _
          (e.Y > Button26.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button26.
    ''' </summary>
    Private Sub Button26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button26.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button26.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button26.Width = e.X
            Button26.Height = e.Y
        Else
            If (e.X > Button26.Width - 6) AndAlso _
                  (e.Y > Button26.Height - 6) Then
                Button26.Cursor = Cursors.SizeNWSE
            Else
                Button26.Cursor = Cursors.Arrow
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same grip test as Button22_MouseDown, for Button28.
    ''' </summary>
    Private Sub Button28_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button28.MouseDown
        If (e.X > Button28.Width - 6) AndAlso _
          (e.Y > Button28.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    ''' <summary>
    ''' Same drag, resize and cursor logic as Button21_MouseMove, applied to Button28, the button
    ''' whose Click starts the width animation.
    ''' </summary>
    Private Sub Button28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button28.MouseMove
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
              WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Button28.Handle, _
                  &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Button28.Width = e.X
            Button28.Height = e.Y
        Else
            If (e.X > Button28.Width - 6) AndAlso _
                  (e.Y > Button28.Height - 6) Then
                Button28.Cursor = Cursors.SizeNWSE
            Else
                Button28.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click

        ' Resetting formSizeTimer to 0 makes FormSize_Tick take its widening path, or the
        ' full-width target in modes 1 and 2, whatever state the last run left.
        formSizeTimer = 0

        ' The width change happens over the following FormSize ticks, not in this handler.
        FormSize.Enabled = True

        ' Hiding Button28 keeps it from being clicked again while the animation runs.
        Button28.Hide()

    End Sub
    ''' <summary>
    ''' Each tick moves the form one step toward its target width and disables FormSize once the
    ''' target is reached. The registry-driven branch runs when modVELRIVAN is True and the
    ''' fixed-number branch when it is False.
    ''' </summary>
    Private Sub FormSize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSize.Tick

        If modVELRIVAN = True Then

            Dim animation_speed
            Dim animation_setting
            Dim animation_speed_opacity
            Dim settingAnimationSpeed As String
            Dim settingFullX As String
            ' Every tick rereads the settings. A change made in the registry during an animation
            ' takes effect on the next tick. The untyped locals and String values are converted by
            ' late binding in the arithmetic and comparisons.
            animation_speed = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", Nothing)
            animation_setting = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing)
            animation_speed_opacity = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing)
            ' Despite its name, settingAnimationSpeed holds NormX, the narrow width. It is the
            ' shrink target and the width set when fading back in narrow.
            settingAnimationSpeed = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing)
            settingFullX = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", Nothing)
            ' Mode 0 slides: Width changes by animation_speed on each tick.
            If animation_setting = 0 Then
                If formSizeTimer = 0 Then
                    ' With Width 339, animation_speed 5 and fullX 663, the 65th tick gives 664.
                    ' That passes the >= test, so the form stops 1 pixel past fullX because steps
                    ' are not clamped.
                    Me.Width = Me.Width + (animation_speed)

                    If Me.Width >= settingFullX Then

                        ' Flipping formSizeTimer to 1 here makes the next run started by
                        ' Button28_Click shrink. That run is reset to 0 by the click itself,
                        ' though.
                        formSizeTimer = 1
                        ' The timer is disposed and disabled in the same step, so no further tick
                        ' of this run reaches the width code.
                        FormSize.Dispose()
                        FormSize.Enabled = False

                    End If
                ElseIf formSizeTimer = 1 Then

                    ' Shrink path: mirrors the widening path, stopping once Width is at or below
                    ' NormX and setting formSizeTimer back to 0.
                    Me.Width = Me.Width - (animation_speed)
                    If Me.Width <= settingAnimationSpeed Then
                        formSizeTimer = 0

                        FormSize.Dispose()
                        FormSize.Enabled = False

                    End If
                End If

            End If
            ' Mode 1 fades: Opacity drops by animation_speed_opacity per tick. At zero the width
            ' is switched while the form is invisible, then FormSize2 fades it back in.
            If animation_setting = 1 Then


                If formSizeTimer = 0 Then
                    ' With a step of 0.25, Opacity goes 1, 0.75, 0.5, 0.25, 0, so the width switch
                    ' happens on the fourth tick.
                    Me.Opacity = Me.Opacity - animation_speed_opacity


                    ' Form.Opacity clamps assignments to the 0 to 1 range. A step that would go
                    ' negative therefore lands on exactly 0 and this equality test still succeeds.
                    If Me.Opacity = 0 Then

                        ' The width switch to fullX is made while Opacity is 0, and FormSize2 is
                        ' started only after it, so the resize happens while the form is
                        ' invisible.
                        Me.Width = settingFullX
                        FormSize2.Enabled = True
                        FormSize.Dispose()

                        FormSize.Enabled = False
                    End If
                End If
                ' This is a separate If rather than ElseIf. Neither fade branch changes
                ' formSizeTimer, so only one of them runs per tick.
                If formSizeTimer = 1 Then
                    Me.Opacity = Me.Opacity - animation_speed_opacity

                    If Me.Opacity = 0 Then

                        Me.Width = settingAnimationSpeed
                        FormSize2.Enabled = True
                        FormSize.Dispose()

                        FormSize.Enabled = False
                    End If
                End If




            End If
            ' Mode 2 has no animation: the first tick sets Width straight to fullX or NormX and
            ' disables the timer.
            If animation_setting = 2 Then

                If formSizeTimer = 0 Then


                    Me.Width = settingFullX

                    FormSize.Dispose()

                    FormSize.Enabled = False
                End If
                If formSizeTimer = 1 Then


                    Me.Width = settingAnimationSpeed


                    FormSize.Dispose()

                    FormSize.Enabled = False
                End If

            End If

        Else : End If


        ' The fixed-number path moves 5 pixels per tick between 339 and 663. For example, Width
        ' 339 reaches 664 after 65 ticks and stops there.
        If modVELRIVAN = False Then

            If formSizeTimer = 0 Then
                Me.Width = Me.Width + 5
                If Me.Width >= 663 Then
                    formSizeTimer = 1
                    FormSize.Dispose()
                    FormSize.Enabled = False
                End If
            ElseIf formSizeTimer = 1 Then

                Me.Width = Me.Width - 5
                ' formSizeTimer returns to 0 once the form is back at or below 339, matching the
                ' shrink end of the registry-driven path.
                If Me.Width <= 339 Then
                    formSizeTimer = 0
                    FormSize.Dispose()
                    FormSize.Enabled = False
                End If
            End If

        Else : End If

    End Sub

    ''' <summary>
    ''' Fades the form back in after FormSize switched its width at Opacity 0. It adds the registry
    ''' opacity step each tick and disables this timer once Opacity is 1.
    ''' </summary>
    Private Sub FormSize2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormSize2.Tick

        Dim modAnimationSpeed2
        modAnimationSpeed2 = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing)
        ' Because Opacity clamps at 1, a step that does not divide 1 evenly, such as 0.3, still
        ' ends at exactly 1: the values run 0.3, 0.6, 0.9, then 1.
        Me.Opacity = Me.Opacity + modAnimationSpeed2
        If Me.Opacity = 1 Then

            FormSize2.Dispose()
            FormSize2.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Shows the option block: Button27 and Button29 through Button52. Button28 is left out, since
    ''' Button28_Click hides it on its own. This list must match HideExtendedKeys so the block shows and
    ''' hides as a whole.
    ''' </summary>
    Private Sub ShowExtendedKeys()


        Button27.Show()

        Button29.Show()

        Button30.Show()

        Button31.Show()
        Button32.Show()

        Button33.Show()

        Button34.Show()

        Button35.Show()

        Button36.Show()

        Button37.Show()

        Button38.Show()
        Button39.Show()

        Button40.Show()

        Button41.Show()

        Button42.Show()
        Button43.Show()

        Button44.Show()

        Button45.Show()

        Button46.Show()

        Button47.Show()
        Button48.Show()

        Button49.Show()

        Button50.Show()

        Button51.Show()

        Button52.Show()

    End Sub

    ''' <summary>
    ''' Counterpart to ShowExtendedKeys; neither method changes Button28's visibility.
    ''' </summary>
    Private Sub HideExtendedKeys()

        Button27.Hide()

        Button29.Hide()

        Button30.Hide()

        Button31.Hide()
        Button32.Hide()

        Button33.Hide()

        Button34.Hide()

        Button35.Hide()

        Button36.Hide()

        Button37.Hide()

        Button38.Hide()
        Button39.Hide()

        Button40.Hide()

        Button41.Hide()

        Button42.Hide()
        Button43.Hide()

        Button44.Hide()

        Button45.Hide()

        Button46.Hide()

        Button47.Hide()
        Button48.Hide()

        Button49.Hide()

        Button50.Hide()

        Button51.Hide()

        Button52.Hide()

    End Sub

    ''' <summary>
    ''' Gives Panel1 the same 5-pixel bottom-right grip test as the buttons, setting the shared
    ''' MouseIsDown flag.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        If (e.X > Panel1.Width - 6) AndAlso _
        (e.Y > Panel1.Height - 6) Then
            MouseIsDown = True
        End If
    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        ' Any pointer movement over Panel1 hides displayText and Label1 before the drag and resize
        ' logic runs. Once hidden, they stay hidden unless other code shows them.
        displayText.Hide()
        Label1.Hide()
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
            WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Panel1.Handle, _
                &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Panel1.Width = e.X
            Panel1.Height = e.Y
        Else
            If (e.X > Panel1.Width - 6) AndAlso _
                  (e.Y > Panel1.Height - 6) Then
                Panel1.Cursor = Cursors.SizeNWSE
            Else
                Panel1.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Moving over Label1 hides it and displayText, then runs Panel1's drag and resize logic. That
    ''' way the label does not block dragging the panel beneath it.
    ''' </summary>
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Label1.Hide()
        displayText.Hide()
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
            WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                ' SendMessage targets Panel1's handle, not Label1's, so this pass-on acts on the
                ' panel.
                SendMessage(Panel1.Handle, _
                &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            ' e.X and e.Y here are measured from Label1's own corner, not Panel1's, yet they are
            ' used to size Panel1. The grip test at the next branch uses them the same way.
            Panel1.Width = e.X
            Panel1.Height = e.Y
        Else
            If (e.X > Panel1.Width - 6) AndAlso _
                  (e.Y > Panel1.Height - 6) Then
                Panel1.Cursor = Cursors.SizeNWSE
            Else
                Panel1.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as Label1_MouseMove: the display text hides itself and Label1, then passes
    ''' any drag or resize to Panel1.
    ''' </summary>
    Private Sub displayText_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles displayText.MouseMove
        displayText.Hide()
        Label1.Hide()
        If Not MouseIsDown Then
            If e.Button = MouseButtons.Left And Not _
            WindowState = FormWindowState.Maximized Then
                ReleaseCapture()
                SendMessage(Panel1.Handle, _
                &HA1, 2, 0)
            End If
        End If

        If MouseIsDown Then
            Panel1.Width = e.X
            Panel1.Height = e.Y
        Else
            If (e.X > Panel1.Width - 6) AndAlso _
                  (e.Y > Panel1.Height - 6) Then
                Panel1.Cursor = Cursors.SizeNWSE
            Else
                Panel1.Cursor = Cursors.Arrow
            End If
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' This handler and the numbered MouseUp handlers that follow have no Handles clause, so they
    ''' are not attached to any control in the code shown here.
    ''' </summary>
    Private Sub Button1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub
    Private Sub Button2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub

    Private Sub Button3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub

    Private Sub Button4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub

    Private Sub Button5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub

    Private Sub Button6_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub
    Private Sub Button7_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub
    Private Sub Button8_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub
    ''' <summary>
    ''' Single MouseUp handler that ends a grip resize for Button2 through Button26 and Button28.
    ''' Once MouseIsDown is False, later moves only update cursors or pass on a drag.
    ''' </summary>
    Private Sub Button1_MouseUp_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button28.MouseUp, Button26.MouseUp, Button25.MouseUp, Button24.MouseUp, Button23.MouseUp, Button22.MouseUp, Button10.MouseUp, Button21.MouseUp, Button20.MouseUp, Button19.MouseUp, Button18.MouseUp, Button17.MouseUp, Button16.MouseUp, Button15.MouseUp, Button14.MouseUp, Button13.MouseUp, Button12.MouseUp, Button11.MouseUp, Button9.MouseUp, Button8.MouseUp, Button7.MouseUp, Button6.MouseUp, Button5.MouseUp, Button4.MouseUp, Button3.MouseUp, Button2.MouseUp
        MouseIsDown = False
    End Sub
    Private Sub Button52_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseIsDown = False
    End Sub
    ''' <summary>
    ''' Clears the flag when the button is released over Label1 or displayText, since their
    ''' MouseMove handlers resize Panel1 while MouseIsDown is set.
    ''' </summary>
    Private Sub Label1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp, displayText.MouseUp
        MouseIsDown = False
    End Sub

    Private Sub Panel1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseUp
        MouseIsDown = False
    End Sub
    ''' <summary>
    ''' Gives Button2 through Button52 Button1's BackgroundImage and sets every button to the Popup
    ''' flat style. An exception stops the remaining assignments and is logged in errorForm.
    ''' </summary>
    Private Sub ImageButton_load()
        Try

            ' Images are assigned before any FlatStyle change, so a failure partway leaves the
            ' buttons after the failing one with neither the image nor the Popup style.
            Button2.BackgroundImage = Button1.BackgroundImage
            Button3.BackgroundImage = Button1.BackgroundImage
            Button4.BackgroundImage = Button1.BackgroundImage
            Button5.BackgroundImage = Button1.BackgroundImage
            Button6.BackgroundImage = Button1.BackgroundImage
            Button7.BackgroundImage = Button1.BackgroundImage
            Button8.BackgroundImage = Button1.BackgroundImage
            Button9.BackgroundImage = Button1.BackgroundImage
            Button10.BackgroundImage = Button1.BackgroundImage
            Button11.BackgroundImage = Button1.BackgroundImage
            Button12.BackgroundImage = Button1.BackgroundImage
            Button13.BackgroundImage = Button1.BackgroundImage
            Button14.BackgroundImage = Button1.BackgroundImage
            Button15.BackgroundImage = Button1.BackgroundImage
            Button16.BackgroundImage = Button1.BackgroundImage
            Button17.BackgroundImage = Button1.BackgroundImage
            Button18.BackgroundImage = Button1.BackgroundImage
            Button19.BackgroundImage = Button1.BackgroundImage
            Button20.BackgroundImage = Button1.BackgroundImage

            Button21.BackgroundImage = Button1.BackgroundImage
            Button22.BackgroundImage = Button1.BackgroundImage
            Button23.BackgroundImage = Button1.BackgroundImage
            Button24.BackgroundImage = Button1.BackgroundImage
            Button25.BackgroundImage = Button1.BackgroundImage
            Button26.BackgroundImage = Button1.BackgroundImage
            Button27.BackgroundImage = Button1.BackgroundImage
            Button28.BackgroundImage = Button1.BackgroundImage
            Button29.BackgroundImage = Button1.BackgroundImage
            Button30.BackgroundImage = Button1.BackgroundImage
            Button31.BackgroundImage = Button1.BackgroundImage
            Button32.BackgroundImage = Button1.BackgroundImage
            Button33.BackgroundImage = Button1.BackgroundImage
            Button34.BackgroundImage = Button1.BackgroundImage
            Button35.BackgroundImage = Button1.BackgroundImage
            Button36.BackgroundImage = Button1.BackgroundImage
            Button37.BackgroundImage = Button1.BackgroundImage
            Button38.BackgroundImage = Button1.BackgroundImage
            Button39.BackgroundImage = Button1.BackgroundImage
            Button40.BackgroundImage = Button1.BackgroundImage
            Button41.BackgroundImage = Button1.BackgroundImage
            Button42.BackgroundImage = Button1.BackgroundImage
            Button43.BackgroundImage = Button1.BackgroundImage
            Button44.BackgroundImage = Button1.BackgroundImage
            Button45.BackgroundImage = Button1.BackgroundImage
            Button46.BackgroundImage = Button1.BackgroundImage
            Button47.BackgroundImage = Button1.BackgroundImage
            Button48.BackgroundImage = Button1.BackgroundImage
            Button49.BackgroundImage = Button1.BackgroundImage
            Button50.BackgroundImage = Button1.BackgroundImage
            Button51.BackgroundImage = Button1.BackgroundImage
            Button52.BackgroundImage = Button1.BackgroundImage

            ' The style pass starts at Button1 as well, unlike the image pass, which uses Button1
            ' only as the source.
            Button1.FlatStyle = FlatStyle.Popup
            Button2.FlatStyle = FlatStyle.Popup
            Button3.FlatStyle = FlatStyle.Popup
            Button4.FlatStyle = FlatStyle.Popup
            Button5.FlatStyle = FlatStyle.Popup
            Button6.FlatStyle = FlatStyle.Popup
            Button7.FlatStyle = FlatStyle.Popup
            Button8.FlatStyle = FlatStyle.Popup
            Button9.FlatStyle = FlatStyle.Popup
            Button10.FlatStyle = FlatStyle.Popup
            Button11.FlatStyle = FlatStyle.Popup
            Button12.FlatStyle = FlatStyle.Popup
            Button13.FlatStyle = FlatStyle.Popup
            Button14.FlatStyle = FlatStyle.Popup
            Button15.FlatStyle = FlatStyle.Popup
            Button16.FlatStyle = FlatStyle.Popup
            Button17.FlatStyle = FlatStyle.Popup
            Button18.FlatStyle = FlatStyle.Popup
            Button19.FlatStyle = FlatStyle.Popup
            Button20.FlatStyle = FlatStyle.Popup
            Button21.FlatStyle = FlatStyle.Popup
            Button22.FlatStyle = FlatStyle.Popup
            Button23.FlatStyle = FlatStyle.Popup
            Button24.FlatStyle = FlatStyle.Popup
            Button25.FlatStyle = FlatStyle.Popup
            Button26.FlatStyle = FlatStyle.Popup
            Button27.FlatStyle = FlatStyle.Popup
            Button28.FlatStyle = FlatStyle.Popup
            Button29.FlatStyle = FlatStyle.Popup
            Button30.FlatStyle = FlatStyle.Popup
            Button31.FlatStyle = FlatStyle.Popup
            Button32.FlatStyle = FlatStyle.Popup
            Button33.FlatStyle = FlatStyle.Popup
            Button34.FlatStyle = FlatStyle.Popup
            Button35.FlatStyle = FlatStyle.Popup
            Button36.FlatStyle = FlatStyle.Popup
            Button37.FlatStyle = FlatStyle.Popup
            Button38.FlatStyle = FlatStyle.Popup
            Button39.FlatStyle = FlatStyle.Popup
            Button40.FlatStyle = FlatStyle.Popup
            Button41.FlatStyle = FlatStyle.Popup
            Button42.FlatStyle = FlatStyle.Popup
            Button43.FlatStyle = FlatStyle.Popup
            Button44.FlatStyle = FlatStyle.Popup
            Button45.FlatStyle = FlatStyle.Popup
            Button46.FlatStyle = FlatStyle.Popup
            Button47.FlatStyle = FlatStyle.Popup
            Button48.FlatStyle = FlatStyle.Popup
            Button49.FlatStyle = FlatStyle.Popup
            Button50.FlatStyle = FlatStyle.Popup
            Button51.FlatStyle = FlatStyle.Popup
            Button52.FlatStyle = FlatStyle.Popup
        Catch ex As Exception
            ' The message is appended to errorForm's text box on a new line with the fixed "(error
            ' - 37)" tag, so entries accumulate rather than replace one another.
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 37)"

        End Try
    End Sub
End Class

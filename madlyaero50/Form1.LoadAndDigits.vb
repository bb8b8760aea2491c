' Sets up the main number-entry window from settings under the current user's registry key, and
' handles its digit and decimal keys. The load handler starts a setup program when no language or
' reg value is stored, and starts welcome and update programs when their flags are 0. It then
' applies window styling and, only when the lite value is 0, a long run of saved appearance
' settings. Each later step has its own Try block that appends the message and a numbered tag to
' Form2.RichTextBox1, so a bad value skips only that step. Digit and decimal keys feed displayText
' and Label1 through one rule driven by sign_Indicator.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Try
            ' GetValue returns Nothing when the key or value is absent, and Len treats that as 0,
            ' so a missing language counts the same as an empty one.
            Dim language As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", Nothing)
            Dim reg As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\reg", "reg", Nothing)
            ' When no language is stored or reg is 0, the setup program is started and the rest of
            ' this handler is skipped, so none of the settings below are applied.
            If Len(language) = 0 Or reg = 0 Then
                Process.Start(Application.StartupPath & "\primary window.exe") : Exit Sub
            Else
            End If
        Catch ex As Exception
            ' Only this first block reports through a message box, and loading carries on
            ' afterwards.
            MsgBox(ex.Message & "(global error)")
        End Try

        Try
            ' A "ws" value of 0 starts the welcome program alongside this form rather than in
            ' place of it.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\welcome", "ws", Nothing) = 0 Then Process.Start(Application.StartupPath & "\Welcome screen.exe")
        Catch ex As Exception
            ' From here on, failures are appended to Form2's text box with a numbered tag such as
            ' "(error-0)", so the source step can be found from the log.
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-0)"
        End Try
        ' The update picture stays hidden unless the "new version" check below shows it.
        PictureBox1.Hide()

        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\update", "no update", Nothing) = 0 Then
            Try
                ' The updater gets the argument "0", and the form takes focus back afterwards so
                ' the started program does not keep it.
                Process.Start(Application.StartupPath & "\update velrivan.exe", "0")
                Me.Focus()
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-1)"
            End Try
        End If
        Try
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\update", "new version", Nothing) = 1 Then
                PictureBox1.Image = New Bitmap(Application.StartupPath & "\new ver\update_available.png")
                ' The tooltip joins two text lines, lines(221) and lines(222), and the hand cursor
                ' marks the picture as clickable.
                ToolTip1.ToolTipIcon = ToolTipIcon.Info : ToolTip1.SetToolTip(PictureBox1, lines(221) & vbNewLine & lines(222)) : PictureBox1.Cursor = Cursors.Hand : PictureBox1.Show()
            End If
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-2)"
        End Try

        'aero (lite mode)
        Dim lite As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\lite", "lite", Nothing) ' 1 without aero 0 news aero
        'aero
        DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))
        ' Sets the decimal key to the current culture's separator first, so a stored separator
        ' further down can override it.
        Button12.Text = DecimalSeparator()
        Me.Text = lines(7)
        ' All styling up to the end of this block is applied only when lite is 0; any other value
        ' keeps the default look.
        If lite = 0 Then

            Try
                Dim image As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", Nothing)
                ' An empty path leaves the form's background untouched, and ImageLayout.None draws
                ' the image at its own size from the top-left corner.
                If image.Length = 0 Then

                Else
                    Me.BackgroundImage = New Bitmap(image)
                    Me.BackgroundImageLayout = ImageLayout.None
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-3)"
            End Try

            Try
                Dim X, Y As String
                X = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing)
                Y = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", Nothing)
                ' The stored size is used only when both width and height are present, and
                ' modVELRIVAN is set to True only in that case.
                If X.Length = 0 Or Y.Length = 0 Then
                Else
                    Me.Width = X
                    Me.Height = Y
                    modVELRIVAN = True
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-4)"
            End Try
            Try
                Dim formTopMost As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", Nothing)
                If formTopMost.Length = 0 Then
                Else
                    ' Only the value 1 makes the window stay on top; any other non-empty value
                    ' leaves TopMost as it is.
                    If formTopMost = 1 Then
                        Me.TopMost = True
                    End If
                End If

            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-5)"
            End Try
            displayFont()
            Try
                Dim colorDisplay As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", Nothing)
                If colorDisplay.Length = 0 Then
                Else
                    ' Colours are stored as ARGB integer text, so "-16777216" (0xFF000000) gives
                    ' an opaque black display panel.
                    Panel1.BackColor = Color.FromArgb(colorDisplay)
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-6)"
            End Try
            Dim imagesPath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", Nothing)
            Try
                If imagesPath.Length = 0 Then
                Else
                    Panel1.BackgroundImage = New Bitmap(imagesPath)
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-7)"
            End Try
            Try
                Dim colorButton As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", Nothing)
                If colorButton.Length = 0 Then
                Else
                    ' Button1 receives the stored colour before button_color is called.
                    Button1.BackColor = Color.FromArgb(colorButton)
                    Call button_color()
                End If

            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-8)"
            End Try
            ' Read outside the Try block; only "." or "," replaces the culture default set
            ' earlier, so any other stored text is ignored.
            Dim storedSeparator As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "standard in floating ...", Nothing)
            Try
                If storedSeparator.Length = 0 Then

                Else
                    If storedSeparator = "." Or storedSeparator = "," Then Button12.Text = storedSeparator
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-9)"
            End Try

            Try
                ' Font family and size come from font_Button and sizeButton. Button1 is rebuilt
                ' with a Regular style only when both texts are non-empty, and FontButton_load
                ' runs after that.
                fontButton = font_Button : Dim fontSize As String = sizeButton
                If fontButton.Length = 0 Or fontSize.Length = 0 Then

                Else
                    Button1.Font = New Font(fontButton, sizeButton, FontStyle.Regular)
                    Call FontButton_load()
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-10)"
            End Try
            Try
                Dim imageButtonPath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", Nothing)
                If imageButtonPath.Length = 0 Then
                Else
                    ' The image is loaded onto Button1 before ImageButton_load is called.
                    Button1.BackgroundImage = New Bitmap(imageButtonPath)
                    Call ImageButton_load()
                End If

            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-11)"
            End Try
            Try
                Dim c As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button fore color", Nothing)
                If Len(c) = 0 Then
                Else
                    ' The button fore colour and the display fore colour are independent values,
                    ' but they share one Try block, so a bad button colour also skips the display
                    ' colour.
                    Button1.ForeColor = Color.FromArgb(c)
                    Call button_foreColor()
                End If
                Dim d As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display fore color", Nothing)
                If d.Length = 0 Then
                Else
                    ' The same colour is given to both Label1 and displayText so the two display
                    ' lines match.
                    Label1.ForeColor = Color.FromArgb(d)
                    displayText.ForeColor = Color.FromArgb(d)
                End If
            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-12)"
            End Try
            Try
                ' The version write happens on every load that reaches this block, so the stored
                ' "ver" always follows the running build.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", Nothing) = 1 Then Call style_button()
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver", Application.ProductVersion)
                Form3.Text = lines(12)

                ' The display panel's menu is built here rather than in the designer, so its item
                ' texts come from lines.
                Dim displayMenu As New ContextMenuStrip

                Dim copyItem, cutItem, pasteItem, journalItem As New ToolStripMenuItem

                copyItem.Text = lines(13)
                ' Each item carries a tag from "1" to "4" in menu order. The journal item reuses
                ' lines(12), the same text given to Form3's title.
                copyItem.Tag = "1"
                AddHandler copyItem.Click, AddressOf CopyToolStripMenuItem_Click
                displayMenu.Items.Add(copyItem)

                cutItem.Text = lines(14)
                cutItem.Tag = "2"
                AddHandler cutItem.Click, AddressOf CutToolStripMenuItem_Click
                displayMenu.Items.Add(cutItem)

                pasteItem.Text = lines(15)
                pasteItem.Tag = "3"
                AddHandler pasteItem.Click, AddressOf PasteToolStripMenuItem_Click
                displayMenu.Items.Add(pasteItem)

                journalItem.Text = lines(12)
                journalItem.Tag = "4"
                AddHandler journalItem.Click, AddressOf JournalToolStripMenuItem_Click
                displayMenu.Items.Add(journalItem)
                Panel1.ContextMenuStrip = displayMenu

                Dim menuColor As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "color", Nothing)
                Dim menuForeColor As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "fore color", Nothing)
                ' Back and fore colours of the menu are applied separately, so either one can be
                ' stored without the other.
                If Len(menuColor) = 0 Then

                Else
                    displayMenu.BackColor = Color.FromArgb(menuColor)
                End If
                If Len(menuForeColor) = 0 Then

                Else
                    displayMenu.ForeColor = Color.FromArgb(menuForeColor)
                End If

                Dim positionX As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "x", Nothing)
                Dim positionY As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "y", Nothing)
                ' The window is moved only when both coordinates are non-zero, so a saved x or y
                ' of 0 leaves the position the form already has.
                If positionX = 0 Or positionY = 0 Then

                Else
                    Me.Left = positionX : Me.Top = positionY
                End If

                Dim settingFolder As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing)
                ' Button and display position and size are restored only when a settings folder
                ' path is stored, and buttons come before the display.
                If settingFolder.Length = 0 Then
                Else
                    Call button_poz()
                    Call button_size()
                    Call displPoz()
                    Call displSize()
                End If

                ' A value of 0 gives the system look, 1 gives the manager renderer, and any other
                ' value keeps the menu's default renderer.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 0 Then
                    displayMenu.RenderMode = ToolStripRenderMode.System
                End If
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing) = 1 Then
                    displayMenu.RenderMode = ToolStripRenderMode.ManagerRenderMode
                End If

                ' A value of 1 starts the window minimised and 2 closes it.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Running the program", Nothing) = 1 Then
                    Me.WindowState = FormWindowState.Minimized
                End If
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Running the program", Nothing) = 2 Then
                    Me.Close()
                End If

                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", Nothing) = 1 Then
                    Call buttonImageS()
                End If
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", Nothing) = 1 Then
                    Call displayImageS()
                End If


            Catch ex As Exception
                Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-13)"
            End Try
        End If
        Try
            ' Toolbar and window texts on the other forms are set whether or not lite mode is on.
            Form3.ToolStripButton1.Text = lines(16)
            Form3.ToolStripButton2.Text = lines(14)
            Form3.ToolStripButton3.Text = lines(17)
            Form3.ToolStripButton4.Text = lines(18)
            Form3.ToolStripButton5.Text = lines(19)
            Form2.Text = lines(20)
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-14)"
        End Try
        Try
            ' The division yields a Double that is rounded on assignment, so a 100-pixel panel
            ' gives Label1 33 and displayText 67.
            Label1.Height = Panel1.Height / 3

            displayText.Height = Panel1.Height / 1.5
            ' A "display2" value of 0 drops the upper line and lets the display fill the whole
            ' panel.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", Nothing) = 0 Then
                Label1.Hide()
                displayText.Height = Panel1.Height
            End If

            Button21.Focus()
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-15)"
        End Try
        Try
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "symbol", Nothing) = 1 Then
                ' Clearing the text leaves only the backspace image on the key.
                Button26.Image = New Bitmap(Application.StartupPath + "\symbol\backspace.png") : Button26.Text = ""
            End If
        Catch ex As Exception
            Form2.RichTextBox1.Text &= vbNewLine & ex.Message & "(error-30)"
        End Try
    End Sub

    Private Sub Form1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        'move form
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", Nothing) = 1 Then
            ' Dragging works only with the left button and never while the window is maximised.
            If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
                ReleaseCapture()
                ' ReleaseCapture drops the form's mouse capture, then WM_NCLBUTTONDOWN (&HA1) with
                ' HTCAPTION (&H2) makes Windows treat the press as a title-bar drag, so the window
                ' moves with the mouse.
                SendMessage(Me.Handle, &HA1, &H2, 0)
            Else
            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click opens the window's system menu at the cursor. &H100 (TPM_RETURNCMD)
            ' returns the picked item, which is sent as WM_SYSCOMMAND (&H112) as Windows does.
            SendMessage(Me.Handle, &H112, TrackPopupMenu(GetSystemMenu(Me.Handle, 0), &H100, Cursor.Position.X, Cursor.Position.Y, 0, Me.Handle, 0), 0)
        End If

    End Sub
    ''' <summary>
    ''' The registry and the composition state are read on every paint, so turning composition on or
    ''' off takes effect at the next repaint.
    ''' </summary>
    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        'aero
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\aero velrivan", "no aero", Nothing) = 1 Then

        Else
            Dim isGlassEnabled As Integer
            DwmIsCompositionEnabled(isGlassEnabled)
            If isGlassEnabled > 0 Then
                ' While composition is on, the frame is extended again on each paint, and the
                ' black back colour lets the extended area show as glass.
                DwmExtendFrameIntoClientArea(Me.Handle, New Rectangle(0, 0, Me.Height, 0))
                Me.BackColor = Color.Black
            Else
                ' Without desktop composition there is no glass to show, and a form takes no
                ' transparent colour, so it gets the plain window colour.
                Me.BackColor = SystemColors.Control
            End If
        End If
        'aero
    End Sub

    Function DecimalSeparator() As String
        ' Assigning 0.5 to a String formats it with the current culture. For "0.5", Mid(s, 2, 3 -
        ' 2) returns ".", and for "0,5" it returns ",".
        Dim s As String = 0.5
        s = Mid(s, 2, Len(s) - 2)
        Return s
    End Function

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        ' Because of the line continuation, the Else belongs to this single-line If. A
        ' sign_Indicator other than 0 or 1 leaves the display unchanged, yet Label1 and
        ' numberEntered still change.
        If sign_Indicator = 0 Then displayText.Text = displayText.Text & 2 _
        Else : If sign_Indicator = 1 Then displayText.Text = 2 : sign_Indicator = 0

        ' numberEntered is set to 1 after every digit, whatever sign_Indicator was.
        numberEntered = 1
        ' Label1 always appends the digit, even when the main display was replaced.
        Label1.Text &= 2

    End Sub
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        If sign_Indicator = 0 Then displayText.Text = displayText.Text & 3 _
        Else : If sign_Indicator = 1 Then displayText.Text = 3 : sign_Indicator = 0

        numberEntered = 1
        Label1.Text &= 3

    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If sign_Indicator = 0 Then displayText.Text = displayText.Text & 4 _
        Else : If sign_Indicator = 1 Then displayText.Text = 4 : sign_Indicator = 0

        numberEntered = 1
        Label1.Text &= 4

    End Sub
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        If sign_Indicator = 0 Then displayText.Text = displayText.Text & 5 _
        Else : If sign_Indicator = 1 Then displayText.Text = 5 : sign_Indicator = 0

        numberEntered = 1
        Label1.Text &= 5

    End Sub

    ''' <summary>
    ''' Button2's entry rule for any key: on 0 the text is appended to the display, on 1 it replaces
    ''' the display and sign_Indicator returns to 0; Label1 gets it in either case.
    ''' </summary>
    Private Sub entry(ByVal key As String)
        If sign_Indicator = 0 Then displayText.Text = displayText.Text & key _
        Else : If sign_Indicator = 1 Then displayText.Text = key : sign_Indicator = 0

        numberEntered = 1
        Label1.Text &= key
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The Integer argument is turned into the text "1" for entry's String parameter.
        entry(1)
    End Sub
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        entry(6)
    End Sub
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' Button7 is the "8" key.
        entry(8)
    End Sub
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        ' Button8 is the "7" key.
        entry(7)
    End Sub
    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        entry(9)
    End Sub
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        ' Button11 is the "0" key.
        entry(0)
    End Sub
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        ' The decimal key enters its own text, the culture's separator or the saved one.
        entry(Button12.Text)
    End Sub

End Class

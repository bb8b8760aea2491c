' Builds a settings editor window whose layout, colors, fonts and images are kept under a per-user
' registry key and restored when the form loads. Load first reads a Unicode language file whose
' lines, picked by index, supply the prompts and menu texts. It asks whether to restore saved
' settings, then applies the values one at a time, each in its own Try, so a missing or bad value
' only logs a numbered error and the other steps still run. The key menu handlers write the same
' registry values that Load reads back, so a choice made now is applied again next time. Closing
' asks whether to save the layout.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load fills this menu with the key appearance items and separators.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button

    ''' <summary>
    ''' Load sets this False. KeyImage sets it True and KeyColor sets it False again, and
    ''' TransparentKeys reads it to decide whether to offer removing the key image.
    ''' </summary>
    Dim backImage As Boolean
    Dim fontButton As String

    ''' <summary>
    ''' Raw registry values for the key font, kept as Object. They are converted to String and
    ''' Single only where they are used.
    ''' </summary>
    Dim font_Button As Object
    Dim sizeButton As Object

    Dim modVELRIVAN As Boolean
    ''' <summary>
    ''' Language file lines indexed by number, filled at the start of Load. Every later lines(n)
    ''' lookup depends on this array holding enough entries.
    ''' </summary>
    Dim lines() As String

    ''' <summary>
    ''' The close is never cancelled, because e.Cancel is not set. The answer only decides whether
    ''' layout and display placement are saved before the form goes.
    ''' </summary>
    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim response As MsgBoxResult
        response = MsgBox(lines(195), MsgBoxStyle.YesNo)
        If response = MsgBoxResult.Yes Then
            saveLocation()
            saveSize()
            saveDispLocation()
            saveDispSize()

            ' Stores a folder path under the same value that Load checks before it restores button
            ' and display placement.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Restores saved appearance in a fixed order. Placement comes first, then the form size, then
    ''' the lite check, then the look of the background, buttons and display, and last the position.
    ''' The menu block after the big If runs whatever the user answered.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim response As MsgBoxResult
        ' The language file is read when the editor opens, not when the form is created (Form1's size
        ' boxes create it earlier), so a language picked in between shows.
        lines = File.ReadAllLines(Application.StartupPath & "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), System.Text.Encoding.Unicode)

        ' Answering No skips every restore step, but the window frame and context menus below are
        ' still set up.
        response = MsgBox(lines(196), MsgBoxStyle.YesNo)
        If response = MsgBoxResult.Yes Then

            Dim folder_setting As String

            Try
                ' A missing value comes back as Nothing, so .Length throws and error 12 is logged
                ' instead of placement being restored. Length <> False compares against 0, so an
                ' empty string also skips it.
                folder_setting = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing)
                If folder_setting.Length <> False Then
                    button_poz()  'button location in form2
                    button_size()  'load buttons resize in form2 (normal)
                    displPoz()  'location display in Form2
                    displSize()  'resize display in Form2
                    displayFont()  'conect label to display with fonts
                End If
            Catch ex As Exception

                errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 12)"

            End Try

            Button12.Text = DecimalSeparator
            Try
                Me.Text = lines(197)
            Catch ex As Exception
                errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 13)"
            End Try

            ' resize normal Form2
            modVELRIVAN = True

            ' If a stored value cannot convert to an integer, error 14 is logged and the form
            ' keeps the size it had.
            Try
                ' With no size saved yet the form keeps its own size.
                Me.Height = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", Me.Height)
                Me.Width = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Me.Width)
            Catch ex As Exception
                errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 14)"
            End Try

            'check if the version is  normal or  lite

            Dim lite As String
            ' The whole appearance block below runs only when this stored value compares equal to
            ' 0. Any other value goes straight to restoring the position.
            lite = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\lite", "lite", Nothing)

            If lite = 0 Then

                Dim pathImage As String
                'load background image
                Try
                    pathImage = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", Nothing)
                    ' An empty stored path (length 0) leaves the background alone. A path to an
                    ' unreadable file makes New Bitmap throw, and error 15 is logged.
                    If pathImage.Length <> False Then

                        Me.BackgroundImage = New Bitmap(pathImage)
                        Me.BackgroundImageLayout = ImageLayout.None

                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 15)"
                End Try

                'button look
                Try

                    ' Only a stored 1 applies the button style. KeyColor and KeyImage write 1 and
                    ' TransparentKeys writes 0.
                    If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", Nothing) = 1 Then
                        style_button()
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 16)"
                End Try


                'foreColorButton
                Try
                    Dim buttonForeColor As String
                    ' The stored text is the integer that KeyTextColor saved with ToArgb. FromArgb
                    ' turns it back into the same color, and it is set on Button1 before
                    ' foreColorButton runs.
                    buttonForeColor = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button fore color", Nothing)
                    If buttonForeColor.Length <> False Then
                        Button1.ForeColor = (Color.FromArgb(buttonForeColor))
                        foreColorButton()
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 17)"
                End Try

                'resize buttons!
                Try
                    Dim sizeButtonX As String
                    Dim sizeButtonY As String
                    sizeButtonX = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing)
                    sizeButtonY = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", Nothing)

                    If sizeButtonX.Length <> False And sizeButtonY.Length <> False Then
                        Me.Width = sizeButtonX
                        Me.Height = sizeButtonY
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 18)"
                End Try
                ' Runs again after the resize, outside any Try, so an exception here leaves Load.
                displayFont()

                'change color display
                Try
                    Dim colorDisplay As String
                    colorDisplay = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", Nothing)
                    ' The value is the ARGB integer in text form. A non-numeric value fails the
                    ' conversion and logs error 19.
                    If colorDisplay.Length <> False Then Panel1.BackColor = (Color.FromArgb(colorDisplay))

                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 19)"
                End Try


                'load background display image
                Dim pathImageDisplay As String
                ' Read outside the Try. Only the .Length check and the bitmap load inside it can
                ' log error 20.
                pathImageDisplay = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", Nothing)
                Try
                    If pathImageDisplay.Length <> False Then
                        Panel1.BackgroundImage = New Bitmap(pathImageDisplay)

                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 20)"
                End Try

                ' change color buttons
                Try
                    Dim buttonColor As String
                    ' KeyColor and TransparentKeys write this value, as a DWord. Button1 gets the
                    ' color first, and button_color runs after it.
                    buttonColor = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", Nothing)
                    If buttonColor.Length <> False Then
                        Button1.BackColor = (Color.FromArgb(buttonColor))
                        button_color()
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 21)"
                End Try

                Dim storedSeparator As String
                ' Read outside the Try as well. A missing value makes .Length throw inside it, so
                ' error 22 is logged and the DecimalSeparator text stays.
                storedSeparator = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "standard in floating ...", Nothing)
                Try
                    If storedSeparator.Length <> False Then
                        ' Only "." or "," replaces the separator text. Any other stored value
                        ' leaves the text set from DecimalSeparator.
                        If storedSeparator = "." Or storedSeparator = "," Then
                            Button12.Text = storedSeparator
                        End If
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 22)"
                End Try

                '=======================================
                '  change font buttons 
                '=======================================
                Try
                    ' The saved key font is read into the fields first, as KeyFont does. Without it
                    ' .Length throws and error 23 is logged.
                    font_Button = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", Nothing)
                    sizeButton = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", Nothing)
                    fontButton = font_Button
                    Dim sizeFont As String = sizeButton
                    ' Both the name and the size must be non-empty. The size reaches the Font
                    ' constructor as an Object and is converted there, so a size that isn't
                    ' numeric throws and logs error 23.
                    If fontButton.Length <> False And sizeFont.Length <> False Then
                        Button1.Font = New Font(fontButton, sizeButton, FontStyle.Regular)
                        FontButton_load()
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 23)"
                End Try


                'Load image buttons
                Dim pathImageButton As String
                Try
                    pathImageButton = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", Nothing)
                    ' The path is cleared to "" by KeyColor and by TransparentKeys when the user
                    ' agrees. Either one makes this check skip the image.
                    If pathImageButton.Length <> False Then

                        Button1.BackgroundImage = New Bitmap(pathImageButton)
                        ImageButton_load()
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 24)"
                End Try

                'change foreColor button
                Try
                    Dim buttonForeColor As String
                    buttonForeColor = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button fore color", Nothing)
                    If buttonForeColor.Length <> False Then
                        Button1.ForeColor = (Color.FromArgb(buttonForeColor))
                        foreColorButton()
                    End If

                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 25)"
                End Try

                'change fore color for text in display
                Try
                    Dim foreColorDisplayText As String
                    foreColorDisplayText = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display fore color", Nothing)
                    ' The same saved color goes to both Label1 and displayText, so the two always
                    ' match.
                    If foreColorDisplayText.Length <> False Then
                        Label1.ForeColor = (Color.FromArgb(foreColorDisplayText))
                        displayText.ForeColor = (Color.FromArgb(foreColorDisplayText))
                    End If
                Catch ex As Exception
                    errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 26)"
                End Try
            End If

            'load last poz form!
            Try
                Dim posFormX As String
                Dim posFormY As String
                posFormX = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "x", Nothing)
                posFormY = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\position velrivan", "y", Nothing)
                ' A negative saved coordinate puts that edge at 10 pixels. For example, x = -8
                ' gives Left = 10 and x = 200 gives Left = 200.
                If posFormX < 0 Then
                    Me.Left = 10
                Else
                    Me.Left = posFormX
                End If

                If posFormY < 0 Then
                    Me.Top = 10
                Else
                    Me.Top = posFormY
                End If

                ' Only the value 1 turns these image settings on. ZoomKeyImages writes 0 to turn the
                ' button image setting off.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", Nothing) = 1 Then buttonImageS()
                ' Both image setting checks share the position Try. If reading or converting the
                ' position fails, neither check runs and error 27 is logged.
                If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", Nothing) = 1 Then displayImageS()
            Catch ex As Exception
                errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 27)"
            End Try

        End If

        '**************************************
        'only for vista
        '*************************************
        Try
            ' The margins go to the Desktop Window Manager call that extends the window frame into
            ' the client area. Every step after it shares this Try, so a failure there skips
            ' building both menus and logs error 28.
            Dim margins As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, Me.Height, 0)
            DwmExtendFrameIntoClientArea(Me.Handle, margins)
            backImage = False

            Label1.Show()
            displayText.Show()

            'This "button text" will pop up a context menu!
            Dim mnu As New ContextMenuStrip()

            'Add a menuitem,give it a text
            Dim mnuItem As New ToolStripMenuItem()
            ' Each Panel1 item gets its text from the language file and is wired to its own
            ' displayMenu handler. The Tag values are set but not read in this file.
            mnuItem.Text = lines(198)
            mnuItem.Tag = "1"

            'Add an event for this menuitem
            AddHandler mnuItem.Click, AddressOf Me.displayMenu1

            'Add the menuitem to the mnu
            mnu.Items.Add(mnuItem)

            'Add another menuitem, give it a text
            mnuItem = New ToolStripMenuItem()
            mnuItem.Text = lines(199)
            mnuItem.Tag = "2"



            'Add an event for this menuitem
            AddHandler mnuItem.Click, AddressOf Me.displayMenu2
            'Add the menuitem to the mnu
            mnu.Items.Add(mnuItem)

            mnuItem = New ToolStripMenuItem()
            mnuItem.Text = lines(200)
            mnuItem.Tag = "2"

            'Add an event for this menuitem
            AddHandler mnuItem.Click, AddressOf Me.displayMenu3
            'Add the menuitem to the mnu
            mnu.Items.Add(mnuItem)

            'Set the above contextmenustrip as the ContextMenuStrip for the Label control
            Panel1.ContextMenuStrip = mnu


            ' The key menu items are wired to the handlers below. None of them sets a Tag.
            Dim secondKeyFontItem As New ToolStripMenuItem
            secondKeyFontItem.Text = lines(201)
            AddHandler secondKeyFontItem.Click, AddressOf SecondKeyFont

            Dim keyImageItem As New ToolStripMenuItem
            keyImageItem.Text = lines(202)

            AddHandler keyImageItem.Click, AddressOf KeyImage

            Dim keyFontItem As New ToolStripMenuItem
            keyFontItem.Text = lines(203)

            AddHandler keyFontItem.Click, AddressOf KeyFont

            Dim keyColorItem As New ToolStripMenuItem
            keyColorItem.Text = lines(204)

            AddHandler keyColorItem.Click, AddressOf KeyColor

            Dim transparentKeysItem As New ToolStripMenuItem
            transparentKeysItem.Text = lines(205)

            AddHandler transparentKeysItem.Click, AddressOf TransparentKeys

            Dim keyTextColorItem As New ToolStripMenuItem
            keyTextColorItem.Text = lines(206)

            AddHandler keyTextColorItem.Click, AddressOf KeyTextColor

            ContextMenuStrip1.Items.Add(secondKeyFontItem)
            ' A "-" text entry is added as a separator, which splits the menu into groups.
            ContextMenuStrip1.Items.Add("-")
            ContextMenuStrip1.Items.Add(keyImageItem)
            ContextMenuStrip1.Items.Add(keyColorItem)
            ContextMenuStrip1.Items.Add("-")
            ContextMenuStrip1.Items.Add(keyFontItem)
            ContextMenuStrip1.Items.Add("-")
            ContextMenuStrip1.Items.Add(transparentKeysItem)
            ContextMenuStrip1.Items.Add(keyTextColorItem)

        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 28)"
        End Try
        '************************************

        'show error indicator
        If errorForm.RichTextBox1.Text.Length <> False Then Form1.PictureBox3.Show()
    End Sub


    ''' <summary>
    ''' Saves a second key font under the "2" registry names and then calls FontButton_load. Unlike
    ''' the other handlers, it shows errors in a message box instead of logging them.
    ''' </summary>
    Private Sub SecondKeyFont()


        Try
            Dim fontDialog1 As FontDialog = New FontDialog

            If fontDialog1.ShowDialog() = DialogResult.OK Then

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", fontDialog1.Font.Name)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", fontDialog1.Font.Size)

                FontButton_load()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub



    ''' <summary>
    ''' Saves the chosen font, then reads it back from the registry into the shared fields. The font
    ''' applied to Button1 is therefore exactly what Load will read next time.
    ''' </summary>
    Private Sub KeyFont()

        Dim fontDialog1 As FontDialog
        Try

            fontDialog1 = New FontDialog
            If fontDialog1.ShowDialog() = DialogResult.OK Then

                Dim sizeFont As String

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", fontDialog1.Font.Name)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", fontDialog1.Font.Size)

                'FONT:

                font_Button = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", Nothing)
                sizeButton = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", Nothing)
                fontButton = font_Button
                sizeFont = sizeButton

                If fontButton.Length <> False And sizeFont.Length <> False Then
                    Button1.Font = New Font(fontButton, sizeButton, FontStyle.Regular)
                    FontButton_load()
                End If

                ' Called even when the check above fails, so FontButton_load always runs after a
                ' font is chosen.
                FontButton_load()

            End If


        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 29)"
        End Try

    End Sub
    ''' <summary>
    ''' Applies the text color at once and saves it with ToArgb. Load rebuilds the color with
    ''' FromArgb, in the blocks logging errors 17 and 25.
    ''' </summary>
    Private Sub KeyTextColor()

        Try
            Dim dialog As New ColorDialog
            If dialog.ShowDialog() = DialogResult.OK Then
                Button1.ForeColor = dialog.Color
                foreColorButton()
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button fore color", dialog.Color.ToArgb)

            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 30)"
        End Try

    End Sub
    ''' <summary>
    ''' Makes the keys transparent and flat and saves style 0 so Load skips style_button. The color
    ''' stays saved as a fixed DWord value.
    ''' </summary>
    Private Sub TransparentKeys()

        Try
            Button1.BackColor = Color.Transparent

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", "536870911", Microsoft.Win32.RegistryValueKind.DWord)

            ImageButton_load2()
            buttonFlatStyle()

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", 0)
            ' backImage is True only after KeyImage in this session, so a key image loaded from
            ' the registry at startup is not offered for removal here.
            If backImage Then
                Dim response As MsgBoxResult
                response = MsgBox(lines(207), MsgBoxStyle.YesNo)
                If response = MsgBoxResult.Yes Then
                    backgroundImageNothing()
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", "")
                Else
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 31)"
        End Try


    End Sub
    ''' <summary>
    ''' Replaces any key image with a plain color. It clears backImage and the saved image path, and
    ''' saves style 1 so Load calls style_button and applies this color.
    ''' </summary>
    Private Sub KeyColor()

        Try

            Dim dialog As New ColorDialog()
            If dialog.ShowDialog() = DialogResult.OK Then
                Button1.BackColor = dialog.Color

                backgroundImageNothing()
                backImage = False
                ImageButton_load2()

                ' This writes the "color button" value that Load reads.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", dialog.Color.ToArgb, Microsoft.Win32.RegistryValueKind.DWord)
                ' An empty path makes Load's .Length check skip the key image, so the color is not
                ' covered by an old image next time.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", "")

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", 1)

            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 32)"
        End Try

    End Sub
    ''' <summary>
    ''' The image is loaded into Button1 before its path is saved. An unreadable file throws first,
    ''' logs error 33 and leaves the registry unchanged.
    ''' </summary>
    Private Sub KeyImage()

        Try
            Dim dialog As New OpenFileDialog()
            ' The filter pairs the translated label with the extension list that the dialog uses
            ' to filter files.
            dialog.Filter = lines(208) & "(*.bmp, *.gif, *.jpg, *.png)|*.bmp;*.gif;*.jpg;*png"
            dialog.Title = lines(209)
            If dialog.ShowDialog() = DialogResult.OK Then


                Button1.BackgroundImage = New Bitmap(dialog.FileName)

                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", dialog.FileName)
                ImageButton_load()

                Dim response As MsgBoxResult
                response = MsgBox(lines(210), MsgBoxStyle.YesNo)
                ' Yes stretches the key images and No zooms them. ZoomKeyImages also saves 0 so
                ' the button image setting is off at the next Load.
                If response = MsgBoxResult.Yes Then StretchKeyImages()
                If response = MsgBoxResult.No Then ZoomKeyImages()
                ' backImage tells TransparentKeys to offer removing this image later.
                backImage = True
                ' The same fixed color value that TransparentKeys writes is saved with style 1.
                ' buttonTran then runs so the keys take on the new look.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", "536870911", Microsoft.Win32.RegistryValueKind.DWord)
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", 1)
                buttonTran()


            End If
        Catch ex As Exception
            errorForm.RichTextBox1.Text &= vbCrLf & ex.Message & "(error - 33)"
        End Try
    End Sub

    ''' <summary>
    ''' Applies the zoomed image layout now and stores 0, so Load does not call buttonImageS on the
    ''' next start.
    ''' </summary>
    Private Sub ZoomKeyImages()
        buttonImageS2()

        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", 0)
    End Sub


End Class

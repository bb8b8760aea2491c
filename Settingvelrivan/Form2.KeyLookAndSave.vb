Imports System.IO
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend lets other code in the same assembly reach this key, and WithEvents lets any method
    ''' with a Handles clause for Button2 receive its events; assigning a new Button to this field
    ''' moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' The fields here run from Button52 down to Button29, but the order of declaration has no
    ''' effect at run time; every routine below and both key save files walk the keys in ascending
    ''' number, Button1 first.
    ''' </summary>
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each key is reached only through its own named field, so renaming or removing one, such as
    ''' Button47, means editing the matching line in each colour, style, image and save routine
    ''' below that names it.
    ''' </summary>
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button29 closes this run of declarations; the routines below touch 52 keys, Button1 to
    ''' Button52, and that count fixes the 104 lines that buttonPoz and buttonSize each hold.
    ''' </summary>
    Friend WithEvents Button29 As System.Windows.Forms.Button

    ''' <summary>
    ''' Gives every key the colour of Button1, so Button1.BackColor must already hold the chosen
    ''' colour before this runs. Button1 is the source and is never assigned here.
    ''' </summary>
    Private Sub ImageButton_load2()
        ' If Button1.BackColor is changed later, the other keys keep the old colour until this
        ' routine runs again.
        Button2.BackColor = Button1.BackColor
        ' ImageButton_load2 has no Try block, unlike the routines after it, so an exception from
        ' any of these assignments leaves the call at once and passes to the caller; keys after
        ' the failing line keep their earlier colour, and this call gives no key the Popup style.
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
        ' For example, with Button1.BackColor set to Color.Yellow, Button2 through Button28 are
        ' already yellow when this line runs, and Button29 through Button52 follow in turn; the
        ' form shows the change when it next repaints.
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
        ' Button52 is the last target; after this line all 51 copies are done, so the colour pass
        ' is complete before any key's FlatStyle changes below.
        Button52.BackColor = Button1.BackColor

        ' Button1 is included in the Popup pass although it was skipped in the colour pass, so all
        ' 52 keys end up with the same style. buttonFlatStyle undoes this by setting Standard.
        Button1.FlatStyle = FlatStyle.Popup
        ' With FlatStyle.Popup a button draws flat and only takes a raised look while the mouse
        ' pointer is over it, so the keys read as flat coloured tiles until pointed at.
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
        ' Each key's style is set independently with a fixed value rather than a toggle, so
        ' running this routine twice gives the same result as running it once.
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
        ' After this line all 52 keys share Popup; calling buttonFlatStyle later sets all 52 back
        ' to Standard but does not touch the BackColor values copied above.
        Button52.FlatStyle = FlatStyle.Popup
    End Sub

    ''' <summary>
    ''' Removes the background image from all 52 keys, so the colour set by ImageButton_load2 is
    ''' what shows.
    ''' </summary>
    Private Sub backgroundImageNothing()
        ' If one assignment throws, the keys after it keep their image. The catch only logs the
        ' error and does not restore the earlier keys.
        Try
            ' Clearing BackgroundImage lets the BackColor show across the whole key; since this
            ' routine and ImageButton_load2 touch different properties, calling them in either
            ' order gives the same final look.
            Button1.BackgroundImage = Nothing
            Button2.BackgroundImage = Nothing
            Button3.BackgroundImage = Nothing
            Button4.BackgroundImage = Nothing
            Button5.BackgroundImage = Nothing
            Button6.BackgroundImage = Nothing
            Button7.BackgroundImage = Nothing
            Button8.BackgroundImage = Nothing
            Button9.BackgroundImage = Nothing
            Button10.BackgroundImage = Nothing
            Button11.BackgroundImage = Nothing
            Button12.BackgroundImage = Nothing
            Button13.BackgroundImage = Nothing
            Button14.BackgroundImage = Nothing
            Button15.BackgroundImage = Nothing
            Button16.BackgroundImage = Nothing
            Button17.BackgroundImage = Nothing
            Button18.BackgroundImage = Nothing
            Button19.BackgroundImage = Nothing
            Button20.BackgroundImage = Nothing
            Button21.BackgroundImage = Nothing
            Button22.BackgroundImage = Nothing
            Button23.BackgroundImage = Nothing
            Button24.BackgroundImage = Nothing
            Button25.BackgroundImage = Nothing
            ' Like the other keys, Button26 keeps its BackColor, ForeColor, FlatStyle, position
            ' and size; only the image is cleared, so saveLocation and saveSize see unchanged
            ' values afterwards.
            Button26.BackgroundImage = Nothing
            Button27.BackgroundImage = Nothing
            Button28.BackgroundImage = Nothing
            Button29.BackgroundImage = Nothing
            Button30.BackgroundImage = Nothing
            Button31.BackgroundImage = Nothing
            Button32.BackgroundImage = Nothing
            Button33.BackgroundImage = Nothing
            Button34.BackgroundImage = Nothing
            Button35.BackgroundImage = Nothing
            Button36.BackgroundImage = Nothing
            Button37.BackgroundImage = Nothing
            Button38.BackgroundImage = Nothing
            Button39.BackgroundImage = Nothing
            Button40.BackgroundImage = Nothing
            Button41.BackgroundImage = Nothing
            Button42.BackgroundImage = Nothing
            Button43.BackgroundImage = Nothing
            Button44.BackgroundImage = Nothing
            Button45.BackgroundImage = Nothing
            Button46.BackgroundImage = Nothing
            Button47.BackgroundImage = Nothing
            Button48.BackgroundImage = Nothing
            Button49.BackgroundImage = Nothing
            Button50.BackgroundImage = Nothing
            Button51.BackgroundImage = Nothing
            ' Reaching this line means every key's image was cleared; running the routine again on
            ' keys that already have no image assigns Nothing again and changes nothing visible.
            Button52.BackgroundImage = Nothing

        Catch er As Exception
            ' Each failure adds one line to errorForm.RichTextBox1 instead of replacing its text,
            ' so earlier messages stay visible. "(error - 38)" marks this routine as the source.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error - 38)"
        End Try
    End Sub

    ''' <summary>
    ''' Returns every key, Button1 included, to the Standard flat style. This reverses the Popup
    ''' style set by ImageButton_load2.
    ''' </summary>
    Private Sub buttonFlatStyle()
        ' The Try wraps all 52 assignments, so one failing key stops the pass there: keys before
        ' it are Standard, while keys from it on keep whatever style they had, for example Popup
        ' if ImageButton_load2 ran last.
        Try
            ' Unlike ImageButton_load2's colour pass and foreColorButton, this pass writes Button1
            ' too, so when it completes Button1 has the same style as the other keys.
            Button1.FlatStyle = FlatStyle.Standard
            Button2.FlatStyle = FlatStyle.Standard
            Button3.FlatStyle = FlatStyle.Standard
            Button4.FlatStyle = FlatStyle.Standard
            Button5.FlatStyle = FlatStyle.Standard
            Button6.FlatStyle = FlatStyle.Standard
            Button7.FlatStyle = FlatStyle.Standard
            Button8.FlatStyle = FlatStyle.Standard
            Button9.FlatStyle = FlatStyle.Standard
            Button10.FlatStyle = FlatStyle.Standard
            Button11.FlatStyle = FlatStyle.Standard
            Button12.FlatStyle = FlatStyle.Standard
            Button13.FlatStyle = FlatStyle.Standard
            Button14.FlatStyle = FlatStyle.Standard
            Button15.FlatStyle = FlatStyle.Standard
            Button16.FlatStyle = FlatStyle.Standard
            Button17.FlatStyle = FlatStyle.Standard
            Button18.FlatStyle = FlatStyle.Standard
            Button19.FlatStyle = FlatStyle.Standard
            Button20.FlatStyle = FlatStyle.Standard
            Button21.FlatStyle = FlatStyle.Standard
            Button22.FlatStyle = FlatStyle.Standard
            Button23.FlatStyle = FlatStyle.Standard
            Button24.FlatStyle = FlatStyle.Standard
            Button25.FlatStyle = FlatStyle.Standard
            ' Standard draws the usual raised button face; this routine changes only FlatStyle, so
            ' BackColor, ForeColor and background images are left as they were.
            Button26.FlatStyle = FlatStyle.Standard
            Button27.FlatStyle = FlatStyle.Standard
            Button28.FlatStyle = FlatStyle.Standard
            Button29.FlatStyle = FlatStyle.Standard
            Button30.FlatStyle = FlatStyle.Standard
            Button31.FlatStyle = FlatStyle.Standard
            Button32.FlatStyle = FlatStyle.Standard
            Button33.FlatStyle = FlatStyle.Standard
            Button34.FlatStyle = FlatStyle.Standard
            Button35.FlatStyle = FlatStyle.Standard
            Button36.FlatStyle = FlatStyle.Standard
            Button37.FlatStyle = FlatStyle.Standard
            Button38.FlatStyle = FlatStyle.Standard
            Button39.FlatStyle = FlatStyle.Standard
            Button40.FlatStyle = FlatStyle.Standard
            Button41.FlatStyle = FlatStyle.Standard
            Button42.FlatStyle = FlatStyle.Standard
            Button43.FlatStyle = FlatStyle.Standard
            Button44.FlatStyle = FlatStyle.Standard
            Button45.FlatStyle = FlatStyle.Standard
            Button46.FlatStyle = FlatStyle.Standard
            Button47.FlatStyle = FlatStyle.Standard
            Button48.FlatStyle = FlatStyle.Standard
            Button49.FlatStyle = FlatStyle.Standard
            Button50.FlatStyle = FlatStyle.Standard
            Button51.FlatStyle = FlatStyle.Standard
            ' Button52 is the last key of the pass; once this line succeeds, all 52 share Standard
            ' and the Catch below is skipped.
            Button52.FlatStyle = FlatStyle.Standard
        Catch er As Exception
            ' "(error - 39)" marks this routine as the source in the error log.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error - 39)"
        End Try
    End Sub

    ''' <summary>
    ''' Copies Button1's text colour to the other 51 keys. Set Button1.ForeColor to the chosen
    ''' colour first.
    ''' </summary>
    Private Sub foreColorButton()
        ' The Try covers the whole pass, so the first failing assignment ends it and control goes
        ' to the Catch, which records the message and returns normally to the caller.
        Try
            ' Button1 is only read, never written, so its own ForeColor stays as it was.
            Button2.ForeColor = Button1.ForeColor
            ' Example: with Button1.ForeColor set to Color.White before the call, Button2 through
            ' Button52 all show white captions after the pass, matching Button1.
            Button3.ForeColor = Button1.ForeColor
            Button4.ForeColor = Button1.ForeColor
            Button5.ForeColor = Button1.ForeColor
            Button6.ForeColor = Button1.ForeColor
            Button7.ForeColor = Button1.ForeColor
            Button8.ForeColor = Button1.ForeColor
            Button9.ForeColor = Button1.ForeColor
            Button10.ForeColor = Button1.ForeColor
            Button11.ForeColor = Button1.ForeColor
            Button12.ForeColor = Button1.ForeColor
            Button13.ForeColor = Button1.ForeColor
            Button14.ForeColor = Button1.ForeColor
            Button15.ForeColor = Button1.ForeColor
            Button16.ForeColor = Button1.ForeColor
            Button17.ForeColor = Button1.ForeColor
            Button18.ForeColor = Button1.ForeColor
            Button19.ForeColor = Button1.ForeColor
            Button20.ForeColor = Button1.ForeColor
            Button21.ForeColor = Button1.ForeColor
            Button22.ForeColor = Button1.ForeColor
            Button23.ForeColor = Button1.ForeColor
            Button24.ForeColor = Button1.ForeColor
            Button25.ForeColor = Button1.ForeColor
            Button26.ForeColor = Button1.ForeColor
            Button27.ForeColor = Button1.ForeColor
            ' ForeColor only changes the caption colour; a key's BackColor and BackgroundImage are
            ' untouched here, so text colour and key colour can be chosen in either order.
            Button28.ForeColor = Button1.ForeColor
            Button29.ForeColor = Button1.ForeColor
            Button30.ForeColor = Button1.ForeColor
            Button31.ForeColor = Button1.ForeColor
            Button32.ForeColor = Button1.ForeColor
            Button33.ForeColor = Button1.ForeColor
            Button34.ForeColor = Button1.ForeColor
            Button35.ForeColor = Button1.ForeColor
            Button36.ForeColor = Button1.ForeColor
            Button37.ForeColor = Button1.ForeColor
            Button38.ForeColor = Button1.ForeColor
            Button39.ForeColor = Button1.ForeColor
            Button40.ForeColor = Button1.ForeColor
            Button41.ForeColor = Button1.ForeColor
            Button42.ForeColor = Button1.ForeColor
            Button43.ForeColor = Button1.ForeColor
            Button44.ForeColor = Button1.ForeColor
            Button45.ForeColor = Button1.ForeColor
            Button46.ForeColor = Button1.ForeColor
            Button47.ForeColor = Button1.ForeColor
            Button48.ForeColor = Button1.ForeColor
            Button49.ForeColor = Button1.ForeColor
            Button50.ForeColor = Button1.ForeColor
            Button51.ForeColor = Button1.ForeColor
            ' This is the 51st and last assignment; Button1 is counted among the 52 keys but is
            ' never a target in this routine.
            Button52.ForeColor = Button1.ForeColor
        Catch er As Exception
            ' "(error - 40)" marks this routine as the source in the error log. Keys after the
            ' failing one keep their previous text colour.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error - 40)"
        End Try
    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Writes 104 lines to buttonPoz, two per key in fixed order: Button1.Left, Button1.Top,
    ''' Button2.Left, and so on through Button52.Top. Any code that reads the file back must use the
    ''' same order and count.
    ''' </summary>
    Private Sub saveLocation()
        ' Each save routine opens its own file, so a failure here leaves buttonSize,
        ' displaylocation and displaySize as they were, and only buttonPoz is affected.
        Try
            ' False overwrites the file on each save, so an older layout with a different key
            ' count leaves no trailing lines behind. The name has no extension, and the folder is
            ' the current user's application data directory.
            Dim myFilebuttonPoz As New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonPoz", False)
            ' Left and Top are measured in pixels from the top-left corner of the key's parent
            ' control and written as decimal text plus a line ending; a key at Left 12, Top 40
            ' yields "12" and "40", and one pushed past the left edge gives a negative value such
            ' as "-5".
            myFilebuttonPoz.WriteLine(Button1.Left)
            ' Top is always written right after the same key's Left, so a reader can take the file
            ' two lines at a time without any separator or key name.
            myFilebuttonPoz.WriteLine(Button1.Top)
            myFilebuttonPoz.WriteLine(Button2.Left)
            myFilebuttonPoz.WriteLine(Button2.Top)
            myFilebuttonPoz.WriteLine(Button3.Left)
            myFilebuttonPoz.WriteLine(Button3.Top)
            myFilebuttonPoz.WriteLine(Button4.Left)
            myFilebuttonPoz.WriteLine(Button4.Top)
            myFilebuttonPoz.WriteLine(Button5.Left)
            myFilebuttonPoz.WriteLine(Button5.Top)
            myFilebuttonPoz.WriteLine(Button6.Left)
            myFilebuttonPoz.WriteLine(Button6.Top)
            myFilebuttonPoz.WriteLine(Button7.Left)
            myFilebuttonPoz.WriteLine(Button7.Top)
            myFilebuttonPoz.WriteLine(Button8.Left)
            myFilebuttonPoz.WriteLine(Button8.Top)
            myFilebuttonPoz.WriteLine(Button9.Left)
            myFilebuttonPoz.WriteLine(Button9.Top)
            myFilebuttonPoz.WriteLine(Button10.Left)
            myFilebuttonPoz.WriteLine(Button10.Top)
            myFilebuttonPoz.WriteLine(Button11.Left)
            myFilebuttonPoz.WriteLine(Button11.Top)
            myFilebuttonPoz.WriteLine(Button12.Left)
            myFilebuttonPoz.WriteLine(Button12.Top)
            myFilebuttonPoz.WriteLine(Button13.Left)
            myFilebuttonPoz.WriteLine(Button13.Top)
            myFilebuttonPoz.WriteLine(Button14.Left)
            myFilebuttonPoz.WriteLine(Button14.Top)
            myFilebuttonPoz.WriteLine(Button15.Left)
            myFilebuttonPoz.WriteLine(Button15.Top)
            myFilebuttonPoz.WriteLine(Button16.Left)
            myFilebuttonPoz.WriteLine(Button16.Top)
            myFilebuttonPoz.WriteLine(Button17.Left)
            myFilebuttonPoz.WriteLine(Button17.Top)
            myFilebuttonPoz.WriteLine(Button18.Left)
            myFilebuttonPoz.WriteLine(Button18.Top)
            myFilebuttonPoz.WriteLine(Button19.Left)
            myFilebuttonPoz.WriteLine(Button19.Top)
            myFilebuttonPoz.WriteLine(Button20.Left)
            myFilebuttonPoz.WriteLine(Button20.Top)
            myFilebuttonPoz.WriteLine(Button21.Left)
            myFilebuttonPoz.WriteLine(Button21.Top)
            myFilebuttonPoz.WriteLine(Button22.Left)
            myFilebuttonPoz.WriteLine(Button22.Top)
            myFilebuttonPoz.WriteLine(Button23.Left)
            myFilebuttonPoz.WriteLine(Button23.Top)
            myFilebuttonPoz.WriteLine(Button24.Left)
            myFilebuttonPoz.WriteLine(Button24.Top)
            myFilebuttonPoz.WriteLine(Button25.Left)
            myFilebuttonPoz.WriteLine(Button25.Top)
            myFilebuttonPoz.WriteLine(Button26.Left)
            myFilebuttonPoz.WriteLine(Button26.Top)
            myFilebuttonPoz.WriteLine(Button27.Left)
            myFilebuttonPoz.WriteLine(Button27.Top)
            myFilebuttonPoz.WriteLine(Button28.Left)
            myFilebuttonPoz.WriteLine(Button28.Top)
            myFilebuttonPoz.WriteLine(Button29.Left)
            myFilebuttonPoz.WriteLine(Button29.Top)
            myFilebuttonPoz.WriteLine(Button30.Left)
            myFilebuttonPoz.WriteLine(Button30.Top)
            myFilebuttonPoz.WriteLine(Button31.Left)
            myFilebuttonPoz.WriteLine(Button31.Top)
            myFilebuttonPoz.WriteLine(Button32.Left)
            myFilebuttonPoz.WriteLine(Button32.Top)
            myFilebuttonPoz.WriteLine(Button33.Left)
            myFilebuttonPoz.WriteLine(Button33.Top)
            myFilebuttonPoz.WriteLine(Button34.Left)
            myFilebuttonPoz.WriteLine(Button34.Top)
            myFilebuttonPoz.WriteLine(Button35.Left)
            myFilebuttonPoz.WriteLine(Button35.Top)
            myFilebuttonPoz.WriteLine(Button36.Left)
            myFilebuttonPoz.WriteLine(Button36.Top)
            myFilebuttonPoz.WriteLine(Button37.Left)
            myFilebuttonPoz.WriteLine(Button37.Top)
            myFilebuttonPoz.WriteLine(Button38.Left)
            myFilebuttonPoz.WriteLine(Button38.Top)
            myFilebuttonPoz.WriteLine(Button39.Left)
            myFilebuttonPoz.WriteLine(Button39.Top)
            myFilebuttonPoz.WriteLine(Button40.Left)
            myFilebuttonPoz.WriteLine(Button40.Top)
            myFilebuttonPoz.WriteLine(Button41.Left)
            myFilebuttonPoz.WriteLine(Button41.Top)
            myFilebuttonPoz.WriteLine(Button42.Left)
            myFilebuttonPoz.WriteLine(Button42.Top)
            myFilebuttonPoz.WriteLine(Button43.Left)
            myFilebuttonPoz.WriteLine(Button43.Top)
            myFilebuttonPoz.WriteLine(Button44.Left)
            myFilebuttonPoz.WriteLine(Button44.Top)
            myFilebuttonPoz.WriteLine(Button45.Left)
            myFilebuttonPoz.WriteLine(Button45.Top)
            myFilebuttonPoz.WriteLine(Button46.Left)
            myFilebuttonPoz.WriteLine(Button46.Top)
            myFilebuttonPoz.WriteLine(Button47.Left)
            myFilebuttonPoz.WriteLine(Button47.Top)
            myFilebuttonPoz.WriteLine(Button48.Left)
            myFilebuttonPoz.WriteLine(Button48.Top)
            myFilebuttonPoz.WriteLine(Button49.Left)
            myFilebuttonPoz.WriteLine(Button49.Top)
            myFilebuttonPoz.WriteLine(Button50.Left)
            myFilebuttonPoz.WriteLine(Button50.Top)
            myFilebuttonPoz.WriteLine(Button51.Left)
            myFilebuttonPoz.WriteLine(Button51.Top)
            myFilebuttonPoz.WriteLine(Button52.Left)
            myFilebuttonPoz.WriteLine(Button52.Top)

            ' The data only reaches the file once Close flushes the writer. If an exception is
            ' thrown before this line, the catch below logs it, and the file may hold only some of
            ' the values.
            myFilebuttonPoz.Close()
        Catch er As Exception
            ' The message is appended on a new line of the error log together with a tag. The tag
            ' tells which save routine failed: 1 is positions, 2 is sizes, 3 is the display
            ' location.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error save - 1)"
        End Try
    End Sub


    ''' <summary>
    ''' Same layout as buttonPoz, but with Width and Height in place of Left and Top: 104 lines, two
    ''' per key, from Button1 to Button52.
    ''' </summary>
    Private Sub saveSize()
        Try
            ' Replaces buttonSize on each save. Its line order must match buttonPoz key for key,
            ' so that line pair n in both files describes the same button.
            Dim myFilebuttonSize As New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonSize", False)
            ' The file is only truncated once the constructor succeeds, so if opening throws, no
            ' line is written and the previous buttonSize stays as it was while the Catch logs
            ' "(error save - 2)".
            myFilebuttonSize.WriteLine(Button1.Width)
            ' Width and Height are the key's outer size in pixels; a key 48 wide and 40 high is
            ' stored as "48" then "40", in the same line slots buttonPoz uses for that key's Left
            ' and Top.
            myFilebuttonSize.WriteLine(Button1.Height)
            myFilebuttonSize.WriteLine(Button2.Width)
            myFilebuttonSize.WriteLine(Button2.Height)
            myFilebuttonSize.WriteLine(Button3.Width)
            myFilebuttonSize.WriteLine(Button3.Height)
            myFilebuttonSize.WriteLine(Button4.Width)
            myFilebuttonSize.WriteLine(Button4.Height)
            myFilebuttonSize.WriteLine(Button5.Width)
            myFilebuttonSize.WriteLine(Button5.Height)
            myFilebuttonSize.WriteLine(Button6.Width)
            myFilebuttonSize.WriteLine(Button6.Height)
            myFilebuttonSize.WriteLine(Button7.Width)
            myFilebuttonSize.WriteLine(Button7.Height)
            myFilebuttonSize.WriteLine(Button8.Width)
            myFilebuttonSize.WriteLine(Button8.Height)
            myFilebuttonSize.WriteLine(Button9.Width)
            myFilebuttonSize.WriteLine(Button9.Height)
            myFilebuttonSize.WriteLine(Button10.Width)
            myFilebuttonSize.WriteLine(Button10.Height)
            myFilebuttonSize.WriteLine(Button11.Width)
            myFilebuttonSize.WriteLine(Button11.Height)
            myFilebuttonSize.WriteLine(Button12.Width)
            myFilebuttonSize.WriteLine(Button12.Height)
            myFilebuttonSize.WriteLine(Button13.Width)
            myFilebuttonSize.WriteLine(Button13.Height)
            myFilebuttonSize.WriteLine(Button14.Width)
            myFilebuttonSize.WriteLine(Button14.Height)
            myFilebuttonSize.WriteLine(Button15.Width)
            myFilebuttonSize.WriteLine(Button15.Height)
            myFilebuttonSize.WriteLine(Button16.Width)
            myFilebuttonSize.WriteLine(Button16.Height)
            myFilebuttonSize.WriteLine(Button17.Width)
            myFilebuttonSize.WriteLine(Button17.Height)
            myFilebuttonSize.WriteLine(Button18.Width)
            myFilebuttonSize.WriteLine(Button18.Height)
            myFilebuttonSize.WriteLine(Button19.Width)
            myFilebuttonSize.WriteLine(Button19.Height)
            myFilebuttonSize.WriteLine(Button20.Width)
            myFilebuttonSize.WriteLine(Button20.Height)
            myFilebuttonSize.WriteLine(Button21.Width)
            myFilebuttonSize.WriteLine(Button21.Height)
            myFilebuttonSize.WriteLine(Button22.Width)
            myFilebuttonSize.WriteLine(Button22.Height)
            myFilebuttonSize.WriteLine(Button23.Width)
            myFilebuttonSize.WriteLine(Button23.Height)
            myFilebuttonSize.WriteLine(Button24.Width)
            myFilebuttonSize.WriteLine(Button24.Height)
            myFilebuttonSize.WriteLine(Button25.Width)
            myFilebuttonSize.WriteLine(Button25.Height)
            myFilebuttonSize.WriteLine(Button26.Width)
            myFilebuttonSize.WriteLine(Button26.Height)
            myFilebuttonSize.WriteLine(Button27.Width)
            myFilebuttonSize.WriteLine(Button27.Height)
            myFilebuttonSize.WriteLine(Button28.Width)
            myFilebuttonSize.WriteLine(Button28.Height)
            myFilebuttonSize.WriteLine(Button29.Width)
            myFilebuttonSize.WriteLine(Button29.Height)
            myFilebuttonSize.WriteLine(Button30.Width)
            myFilebuttonSize.WriteLine(Button30.Height)
            myFilebuttonSize.WriteLine(Button31.Width)
            myFilebuttonSize.WriteLine(Button31.Height)
            myFilebuttonSize.WriteLine(Button32.Width)
            myFilebuttonSize.WriteLine(Button32.Height)
            myFilebuttonSize.WriteLine(Button33.Width)
            myFilebuttonSize.WriteLine(Button33.Height)
            myFilebuttonSize.WriteLine(Button34.Width)
            myFilebuttonSize.WriteLine(Button34.Height)
            myFilebuttonSize.WriteLine(Button35.Width)
            myFilebuttonSize.WriteLine(Button35.Height)
            myFilebuttonSize.WriteLine(Button36.Width)
            myFilebuttonSize.WriteLine(Button36.Height)
            myFilebuttonSize.WriteLine(Button37.Width)
            myFilebuttonSize.WriteLine(Button37.Height)
            myFilebuttonSize.WriteLine(Button38.Width)
            myFilebuttonSize.WriteLine(Button38.Height)
            myFilebuttonSize.WriteLine(Button39.Width)
            myFilebuttonSize.WriteLine(Button39.Height)
            myFilebuttonSize.WriteLine(Button40.Width)
            myFilebuttonSize.WriteLine(Button40.Height)
            myFilebuttonSize.WriteLine(Button41.Width)
            myFilebuttonSize.WriteLine(Button41.Height)
            myFilebuttonSize.WriteLine(Button42.Width)
            myFilebuttonSize.WriteLine(Button42.Height)
            myFilebuttonSize.WriteLine(Button43.Width)
            myFilebuttonSize.WriteLine(Button43.Height)
            myFilebuttonSize.WriteLine(Button44.Width)
            myFilebuttonSize.WriteLine(Button44.Height)
            myFilebuttonSize.WriteLine(Button45.Width)
            myFilebuttonSize.WriteLine(Button45.Height)
            myFilebuttonSize.WriteLine(Button46.Width)
            myFilebuttonSize.WriteLine(Button46.Height)
            myFilebuttonSize.WriteLine(Button47.Width)
            myFilebuttonSize.WriteLine(Button47.Height)
            myFilebuttonSize.WriteLine(Button48.Width)
            myFilebuttonSize.WriteLine(Button48.Height)
            myFilebuttonSize.WriteLine(Button49.Width)
            myFilebuttonSize.WriteLine(Button49.Height)
            myFilebuttonSize.WriteLine(Button50.Width)
            myFilebuttonSize.WriteLine(Button50.Height)
            myFilebuttonSize.WriteLine(Button51.Width)
            myFilebuttonSize.WriteLine(Button51.Height)
            myFilebuttonSize.WriteLine(Button52.Width)
            myFilebuttonSize.WriteLine(Button52.Height)

            ' Close flushes the buffered text to disk and releases the file, so the next call to
            ' saveSize can open it again with False and rewrite all 104 lines.
            myFilebuttonSize.Close()
        Catch er As Exception
            ' Tag 2 in the error log points to this routine; as with the others, the message is
            ' added after a line break and the earlier log text is kept.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error save - 2)"
        End Try
    End Sub

    ''' <summary>
    ''' Saves Panel1's position to displaylocation as two lines, Left then Top, relative to Panel1's
    ''' parent. The file is overwritten each time.
    ''' </summary>
    Private Sub saveDispLocation()
        ' The Try covers the open, both writes and the Close, so any of them failing lands in the
        ' Catch, and displaylocation holds only what reached it before the failure.
        Try
            ' displaylocation lives in the same folder as buttonPoz and buttonSize; opening with
            ' False means each save starts from an empty file.
            Dim myFiledisplaylocation As New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaylocation", False)
            ' A display area at (8, 6) is saved as "8" and then "6".
            myFiledisplaylocation.WriteLine(Panel1.Left)
            ' Top goes on the second line, so the file reads Left then Top, the same order used
            ' for each key's pair in buttonPoz.
            myFiledisplaylocation.WriteLine(Panel1.Top)
            ' Close makes the two buffered lines reach the file; until it runs, the writer may
            ' still hold them in memory.
            myFiledisplaylocation.Close()
        Catch er As Exception
            ' Tag 3 marks this routine in the log; saveDispSize has no Catch and so writes no tag,
            ' which means a failure there never appears with an "(error save - n)" marker.
            errorForm.RichTextBox1.Text = errorForm.RichTextBox1.Text + vbCrLf + er.Message + "(error save - 3)"
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other three save routines, this has no Try block. A failure to open or write
    ''' displaySize reaches the caller instead of being appended to errorForm.RichTextBox1.
    ''' </summary>
    Private Sub saveDispSize()
        ' False means the file is replaced, not appended to. It always holds exactly two lines:
        ' Panel1.Width, then Panel1.Height.
        Dim myFiledisplaysize As New System.IO.StreamWriter(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaySize", False)
        ' For example, a display area 300 wide and 80 high is saved as the two lines "300" and
        ' "80".
        myFiledisplaysize.WriteLine(Panel1.Width)
        ' Height is the second and last line, so displaySize has the same two-line shape as
        ' displaylocation: Width in place of Left, Height in place of Top.
        myFiledisplaysize.WriteLine(Panel1.Height)
        ' Close flushes both lines; when it returns normally, displaySize holds only the new Width
        ' and Height, with nothing left from any earlier save.
        myFiledisplaysize.Close()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class

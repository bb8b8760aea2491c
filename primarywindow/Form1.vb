''' <summary>
''' Lets the user open one of three desktop gadget files from a form whose texts come from a chosen
''' language file, and shows a registration status in Label1. Load lists the .lng files in the
''' Language folder, maps the system UI culture to a stored file name on first run, reads that file
''' into lines and labels the form from fixed line indexes. A pick in the combo box rewrites the
''' stored name and relabels the form. The shared lines array and reg (1 after load, 0 without
''' network, 2 once the hidden page loads) let the combo handler restore the status line that Load
''' or the browser handler last set. Hovering a button shows its preview image in Form2 beside the
''' cursor, and clicking starts the matching gadget.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Holds the two-letter language code, turned into a tag such as "ru-RU" below; it starts as
    ''' Nothing and only gets the culture's code when no language name is stored.
    ''' </summary>
    Dim lang As String
    Dim reg As Integer
    ''' <summary>
    ''' Lines of the current language file, read by fixed position: 100 to 104 for the pick message,
    ''' title and status texts, and 216 to 218 for the button captions.
    ''' </summary>
    Dim lines() As String
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The browser is never shown; only its DocumentCompleted event is used, to switch the
        ' status and write the reg value.
        WebBrowser1.Hide()
        ' Navigate returns at once, so Load goes on while the page loads, and the completion
        ' handler later replaces the status set below.
        WebBrowser1.Navigate("http://registration.example/velrivan5/info.html")
        Try
            ' This is the first step of the Try, so if this write throws, the folder scan and
            ' culture match are skipped too.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver pw", My.Application.Info.Version)
            Dim sDir As New System.IO.DirectoryInfo(Application.StartupPath & "\Language")
            ' Only files ending in .lng are listed; a missing Language folder throws here, which
            ' skips the rest of the Try.
            Dim sFiles As System.IO.FileInfo() = sDir.GetFiles("*.lng")
            For Each sFileName As System.IO.FileInfo In sFiles
                Dim lang1 As String
                lang1 = sFileName.Name
                ' Cuts the four-character extension, so "de.lng" becomes "de"; the combo handler
                ' appends ".lng" again, so each listed name maps back to its file.
                lang1 = lang1.Remove((lang1.Length - 4), 4)
                ComboBox1.Items.Add(lang1)
            Next
            ' Reached only if the scan succeeds; the network check after the Try can still lower
            ' it to 0.
            reg = 1
            ' The tags below pair the language code with itself in capitals ("ru-RU"), so the
            ' culture's language is written that way and any region of a language (en-US, en-GB)
            ' matches. Only a first run, with no language stored yet, takes the culture's: a pick
            ' is kept. Each match only writes the registry value; nothing is loaded until after
            ' the Try.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", Nothing) Is Nothing Then lang = My.Computer.Info.InstalledUICulture.TwoLetterISOLanguageName
            ' With no stored name and culture de-AT, lang is "de" and becomes "de-DE", which the
            ' de test matches; with a name already stored, lang is still Nothing and becomes "-",
            ' which matches no test, so the stored name stays.
            lang = lang & "-" & UCase(lang)
            ' The tests are separate Ifs rather than ElseIf, but lang holds one value, so at most
            ' one of them writes; a code with no test here writes nothing.
            If lang = "ru-RU" Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ru.lng")
            If lang = "az-AZ" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "az.lng")
            End If
            If lang = "sq-SQ" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sq.lng")
            End If
            If lang = "en-EN" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng")
            End If
            If lang = "ar-AR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ar.lng")
            End If
            If lang = "hy-HY" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "hy.lng")
            End If
            If lang = "af-AF" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "af.lng")
            End If
            If lang = "eu-EU" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "eu.lng")
            End If
            If lang = "be-BE" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "be.lng")
            End If
            If lang = "bg-BG" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "bg.lng")
            End If
            If lang = "cy-CY" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "cy.lng")
            End If
            If lang = "hu-HU" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "hu.lng")
            End If
            If lang = "vi-VI" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "vi.lng")
            End If
            If lang = "gl-GL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "gl.lng")
            End If
            If lang = "nl-NL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "nl.lng")
            End If
            If lang = "el-EL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "el.lng")
            End If
            If lang = "ka-KA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ka.lng")
            End If
            If lang = "da-DA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "da.lng")
            End If
            If lang = "he-HE" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "he.lng")
            End If
            If lang = "id-ID" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "id.lng")
            End If
            If lang = "ga-GA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ga.lng")
            End If
            If lang = "is-IS" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "is.lng")
            End If
            If lang = "es-ES" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "es.lng")
            End If
            If lang = "it-IT" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "it.lng")
            End If
            If lang = "ca-CA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ca.lng")
            End If
            If lang = "zh-ZH" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "zh.lng")
            End If
            If lang = "ko-KO" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ko.lng")
            End If
            If lang = "la-LA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "la.lng")
            End If
            If lang = "lv-LV" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "lv.lng")
            End If
            If lang = "lt-LT" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "lt.lng")
            End If
            If lang = "mk-MK" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "mk.lng")
            End If
            If lang = "ml-ML" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ml.lng")
            End If
            If lang = "mt-MT" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "mt.lng")
            End If
            If lang = "de-DE" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "de.lng")
            End If
            If lang = "no-NO" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "no.lng")
            End If
            If lang = "fa-FA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "fa.lng")
            End If
            If lang = "pl-PL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "pl.lng")
            End If
            If lang = "pt-PT" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "pt.lng")
            End If
            If lang = "ro-RO" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ro.lng")
            End If
            If lang = "sr-SR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sr.lng")
            End If
            If lang = "sk-SK" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sk.lng")
            End If
            If lang = "sl-SL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sl.lng")
            End If
            If lang = "sw-SW" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sw.lng")
            End If
            If lang = "tl-TL" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "tl.lng")
            End If
            If lang = "th-TH" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "th.lng")
            End If
            If lang = "tr-TR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "tr.lng")
            End If
            If lang = "uk-UK" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "uk.lng")
            End If
            If lang = "ur-UR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ur.lng")
            End If
            If lang = "fi-FI" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "fi.lng")
            End If
            If lang = "fr-FR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "fr.lng")
            End If
            If lang = "hi-HI" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "hi.lng")
            End If
            If lang = "hr-HR" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "hr.lng")
            End If
            If lang = "cs-CS" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "cs.lng")
            End If
            If lang = "sv-SV" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "sv.lng")
            End If
            If lang = "et-ET" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "et.lng")
            End If
            If lang = "ja-JA" Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "ja.lng")
            End If
        Catch ex As Exception
            ' Shows the error and carries on; the language file is still read below, outside this
            ' Try.
            MsgBox(ex.Message)
        End Try
        ' The file name comes from the registry: the culture match above, or a value left by an
        ' earlier run or a language pick. A culture with no match keeps the stored name, and with
        ' no name stored yet the English file is read (the language is picked here). Files are
        ' read as UTF-16 (Encoding.Unicode), and each language file needs at least 219 lines,
        ' because entries up to lines(218) are used.
        lines = System.IO.File.ReadAllLines(Application.StartupPath & "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), System.Text.Encoding.Unicode)
        Label1.Text = lines(102)
        If My.Computer.Network.IsAvailable = False Then
            Label1.Text = lines(104)
            reg = 0
        End If
        Me.Text = lines(101)
        Button1.Text = lines(216)
        Button2.Text = lines(217)
        Button3.Text = lines(218)
    End Sub

    ''' <summary>
    ''' Runs on each selection change: it stores the picked name with its extension, then reads the
    ''' file back through the value just written.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", ComboBox1.SelectedItem & ".lng")
        ' The default here is Nothing, but the value was written on the line above, so the lookup
        ' returns the picked name.
        lines = System.IO.File.ReadAllLines(Application.StartupPath & "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", Nothing), System.Text.Encoding.Unicode)
        MsgBox(lines(100))
        Me.Text = lines(101)
        ' The three tests restore the status text for the current reg, so a language change keeps
        ' the offline, loaded-form or page-loaded state in the new language.
        If reg = 0 Then Label1.Text = lines(104)
        If reg = 1 Then Label1.Text = lines(102)
        If reg = 2 Then Label1.Text = lines(103)
        Button1.Text = lines(216)
        Button2.Text = lines(217)
        Button3.Text = lines(218)
        ' The title-bar buttons are turned on once a language has been picked.
        Me.ControlBox = True
    End Sub

    ''' <summary>
    ''' Runs when the hidden page finishes loading; it reads lines, so the language file must
    ''' already be loaded when this fires.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Label1.Text = lines(103)
        reg = 2
        ' Stored as the string "1" under its own reg key, written again on every completed page
        ' load.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\reg", "reg", "1")
    End Sub

    ''' <summary>
    ''' Hides the hover preview before the gadget opens; Process.Start with a file path opens the
    ''' file through its associated program.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form2.Hide()
        Try
            Process.Start(Application.StartupPath & "\gadget file\velrivan.gadget")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Paired with MouseMove, so the preview exists only while the pointer is over the button.
    ''' </summary>
    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        Form2.Hide()
    End Sub

    ''' <summary>
    ''' Runs on every pointer move over the button, so the image is read from disk again each time
    ''' and the window follows the cursor, 10 pixels right of and below it.
    ''' </summary>
    Private Sub Button1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button1.MouseMove
        ' Errors are dropped silently: if drag.png is missing, New Bitmap throws after Show, and
        ' the window stays up with its earlier image.
        Try
            Form2.Show()
            ' The previous preview is released once the new one is in place.
            Dim shown As Image = Form2.BackgroundImage
            Form2.BackgroundImage = New Bitmap(Application.StartupPath & "\gadget file\drag.png")
            shown?.Dispose()
            Form2.BackgroundImageLayout = ImageLayout.Zoom
            Form2.Location = New Point(MousePosition.X + 10, MousePosition.Y + 10)
            ' Matching the window to the image size means Zoom draws the image at its own scale.
            Form2.Size = Form2.BackgroundImage.Size
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the second gadget; unlike Button1 it does not hide the preview first, which stays
    ''' until MouseLeave.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Process.Start(Application.StartupPath & "\gadget file\velrivan2.gadget")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        Form2.Hide()
    End Sub

    ''' <summary>
    ''' Same preview steps as Button1's handler, with drag2.png; the one Form2 window shows
    ''' whichever button was hovered last.
    ''' </summary>
    Private Sub Button2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        Try
            Form2.Show()
            Dim shown As Image = Form2.BackgroundImage
            Form2.BackgroundImage = New Bitmap(Application.StartupPath & "\gadget file\drag2.png")
            shown?.Dispose()
            Form2.BackgroundImageLayout = ImageLayout.Zoom
            Form2.Location = New Point(MousePosition.X + 10, MousePosition.Y + 10)
            Form2.Size = Form2.BackgroundImage.Size
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the calculator gadget; the space in the file name is part of the path passed to
    ''' Process.Start.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Process.Start(Application.StartupPath & "\gadget file\calculator velrivan.gadget")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseLeave
        Form2.Hide()
    End Sub

    ''' <summary>
    ''' Same preview steps with drag3.png, sharing the Form2 window and its dispose-then-replace
    ''' handling with the other two buttons.
    ''' </summary>
    Private Sub Button3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button3.MouseMove
        Try
            Form2.Show()
            Dim shown As Image = Form2.BackgroundImage
            Form2.BackgroundImage = New Bitmap(Application.StartupPath & "\gadget file\drag3.png")
            shown?.Dispose()
            Form2.BackgroundImageLayout = ImageLayout.Zoom
            Form2.Location = New Point(MousePosition.X + 10, MousePosition.Y + 10)
            Form2.Size = Form2.BackgroundImage.Size
        Catch ex As Exception

        End Try
    End Sub

End Class

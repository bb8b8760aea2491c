''' <summary>
''' Checks Setting_velrivan's main form and its layout editor Form2, covering loading, writing
''' settings, language, sections, the glow colour, fonts, sizes, theme export with reinstall through
''' File themes velrivan.exe, and the layout the calculator reads back. The editor is always opened
''' through OpenEditor and closed inside Answering. On close, Yes writes the layout files and No is
''' used where nothing should be saved. errorForm is a shared default instance, so tests that read
''' its log clear it first.
''' </summary>
Public Class SettingTests
    ''' <summary>
    ''' Raising OnClick also works on Labels and PictureBoxes, which have no PerformClick.
    ''' </summary>
    Private Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Opens the layout editor as Button1 does, loading the saved layout if answer is Yes.</summary>
    Private Function OpenEditor(Optional answer As DialogResult = DialogResult.No) As Setting_velrivan.Form2
        Dim editor = Setting_velrivan.My.MyProject.Forms.Form2
        Answering(Sub() editor.Show(), answer)
        Return editor
    End Function

    ''' <summary>
    ''' NormX 350, NormY 400, fullX 700 and fullY 400 are used by three tests.
    ''' </summary>
    Private Sub StoredSizes()
        Stored("form\size", "NormX", "350")
        Stored("form\size", "NormY", "400")
        Stored("form\size", "fullX", "700")
        Stored("form\size", "fullY", "400")
    End Sub

    <Fact>
    Public Sub LoadShowsTheStoredSettingsAndTheVersions()
        Fresh()
        StoredSizes()
        Stored("form", "form top most", 1)
        Stored("other", "ver con", "5.0.0.0")
        Dim l = Lines("en.lng")
        Using f = Shown(Of Setting_velrivan.Form1)()
            ' The stored "form top most" of 1 checks CheckBox2, and NormX and fullX fill
            ' NumericUpDown4 and NumericUpDown6.
            Assert.True(f.CheckBox2.Checked)
            Assert.False(f.CheckBox3.Checked)
            ' The slide mode is the default; with no speed saved yet it starts at 1.
            Assert.Equal(1D, f.NumericUpDown3.Value)
            Assert.Equal(350D, f.NumericUpDown4.Value)
            Assert.Equal(700D, f.NumericUpDown6.Value)
            Assert.Equal(l(105), f.Button1.Text)
            ' The versions table is read as name to version, so the Converter row must show the
            ' stored 5.0.0.0.
            Dim versions = f.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value), Function(r) r.Cells(1).Value)
            Assert.Equal("5.0.0.0", versions("Converter"))
            Assert.Contains("en", f.ComboBox1.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Public Sub ACheckBoxAndARadioButtonWriteTheirValues()
        Fresh()
        Using f = Shown(Of Setting_velrivan.Form1)()
            ' Each change writes at once, as the integers 1 or 0.
            f.CheckBox10.Checked = True
            Assert.Equal(1, Value("lite", "lite"))
            f.CheckBox10.Checked = False
            Assert.Equal(0, Value("lite", "lite"))
            f.RadioButton5.Checked = True
            Assert.Equal(1, Value("Context Menu", "velrivan.ContextMenu"))
        End Using
    End Sub

    <Fact>
    Public Sub TheHotkeysAreSaved()
        Fresh()
        Using f = Shown(Of Setting_velrivan.Form1)()
            f.TextBox5.Text = "j"
            f.TextBox7.Text = "m"
            ' The hotkey boxes are only stored when Button15 is clicked.
            Click(f.Button15)
            Assert.Equal("j", Value("hotkeys", "Journal"))
            Assert.Equal("m", Value("hotkeys", "Menu"))
        End Using
    End Sub

    <Fact>
    Public Sub PickingALanguageStoresItAndRecaptions()
        Fresh()
        Using f = Shown(Of Setting_velrivan.Form1)()
            Answering(Sub() f.ComboBox1.SelectedItem = "ru")
            Assert.Equal("ru.lng", Value("Language", "Language"))
            Assert.Equal(Lines("ru.lng")(105), f.Button1.Text)
            Assert.True(f.Panel3.Visible)
            ' The versions table is filled again, once: eleven programs.
            Assert.Equal(11, f.DataGridView1.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ASectionSlidesOpenAndTheBackPictureClosesIt()
        Fresh()
        Using f = Shown(Of Setting_velrivan.Form1)()
            Dim places = {f.Label1.Location, f.Label2.Location, f.Label3.Location}
            ' The section opens and closes over time, so Until polls for it; afterwards the three
            ' labels must be back where they started.
            Click(f.Label3)
            Assert.True(Until(Function() f.Panel4.Visible))
            Assert.True(f.PictureBox1.Visible)
            Click(f.PictureBox1)
            Assert.True(Until(Function() Not f.Panel4.Visible))
            Assert.Equal(places, {f.Label1.Location, f.Label2.Location, f.Label3.Location})
        End Using
    End Sub

    <Fact>
    Public Sub ALeftPressOnTheWindowOrAnEditorKeyGoesOn()
        Fresh()
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        Using f = Shown(Of Setting_velrivan.Form1)()
            ' There are no asserts: these left presses on the window, on an editor key and on the
            ' editor only have to run without throwing.
            Raise(f, "OnMouseDown", press)
        End Using
        Dim editor = OpenEditor()
        Raise(editor.Button2, "OnMouseMove", press)
        Raise(editor, "OnMouseDown", press)
        Answering(Sub() editor.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub ThePickedGlowIsStoredUnderANameTheAboutBoxReads()
        Fresh()
        ' A colour picked in the dialog comes back by its value (here Lime's), not by a name.
        Dim picked = Color.FromArgb(255, 0, 255, 0)
        ' The colour dialog is modal, so a 50 ms timer finds Mono's DialogForm, sets its
        ' ColorDialog's private owner colour to Lime's value and closes it with OK.
        Dim pick As New Timer With {.Interval = 50}
        AddHandler pick.Tick, Sub()
                                  For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "DialogForm").ToArray()
                                      CType(d.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(d), ColorDialog).Color = picked
                                      d.DialogResult = DialogResult.OK
                                  Next
                              End Sub
        Using f = Shown(Of Setting_velrivan.Form1)()
            pick.Start()
            Click(f.Button23)
            pick.Stop()
        End Using
        ' Color.FromName only resolves known names, so this passes only if the picked value was
        ' stored under a name such as Lime.
        Assert.Equal(picked.ToArgb(), Color.FromName(CStr(Value("setting", "glow"))).ToArgb())
    End Sub

    <Fact>
    Public Sub TheKeyFontItemSetsTheMainKeysFont()
        Fresh()
        Dim editor = OpenEditor()
        Dim log = Setting_velrivan.My.MyProject.Forms.errorForm.RichTextBox1
        ' The error log is cleared so the check below sees only entries from this test.
        log.Text = ""
        Dim item = editor.ContextMenuStrip1.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Key font")
        Answering(Sub() item.PerformClick())
        Assert.Equal(CStr(Value("form", "button font name")), editor.Button2.Font.Name)
        Assert.DoesNotContain("error - 29", log.Text)
        Answering(Sub() editor.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub TheStoredKeyFontIsOnTheMainKeysWhenTheEditorOpens()
        Fresh()
        Stored("form", "button font name", "DejaVu Serif")
        Stored("form", "button size", "14")
        Dim log = Setting_velrivan.My.MyProject.Forms.errorForm.RichTextBox1
        log.Text = ""
        ' With Yes the saved layout loads, and the stored DejaVu Serif must be on Button2 with no
        ' "error - 23" logged.
        Dim editor = OpenEditor(DialogResult.Yes)
        Assert.Equal("DejaVu Serif", editor.Button2.Font.Name)
        Assert.DoesNotContain("error - 23", log.Text)
        Answering(Sub() editor.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub AUserWithNoLanguageIsSentToPrimaryWindow()
        Fresh(language:=Nothing)
        Using f = Shown(Of Setting_velrivan.Form1)()
            Assert.True(Appeared("primary window.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub TheEditorKeepsItsSizeWithNoneSavedAndSlidesToTheSavedFullWidth()
        Fresh()
        Dim editor = OpenEditor(DialogResult.Yes)
        ' The designer's 322 x 342, as the form font scales it.
        Assert.True(editor.ClientSize.Width >= 322 AndAlso editor.ClientSize.Height >= 342, editor.ClientSize.ToString())
        Answering(Sub() editor.Close(), DialogResult.No)
        StoredSizes()
        ' Under the screen's 640 width, to which Mono holds a window.
        Stored("form\size", "fullX", "600")
        Stored("form", "animation setting", 0)
        Stored("form", "animation speed", 10)
        editor = OpenEditor(DialogResult.Yes)
        Click(editor.Button28)
        ' Button28 widens the editor until the FormSize timer stops; with fullX at 600 the width
        ' must then be 600.
        Assert.True(Until(Function() Not editor.FormSize.Enabled))
        Assert.Equal(600, editor.Width)
        PaintedWithoutComposition(editor)
        Assert.Equal(SystemColors.Control, editor.BackColor)
        Answering(Sub() editor.Close(), DialogResult.No)
    End Sub

    <Fact>
    Public Sub TheErrorIndicatorOpensTheErrorLog()
        Fresh()
        Using f = Shown(Of Setting_velrivan.Form1)()
            Assert.True(f.PictureBox3.Visible)
            Click(f.PictureBox3)
            Assert.True(Setting_velrivan.My.MyProject.Forms.errorForm.Visible)
            ' It is hidden again because it is the shared default instance.
            Setting_velrivan.My.MyProject.Forms.errorForm.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AnExportedThemeInstallsBackThroughFileThemes()
        ' With nothing saved yet (no layout folder, no images) the export still packs main.
        Fresh()
        ' The old file is deleted, so Exists below proves that this click wrote it.
        IO.File.Delete("/windows/temp/madly.velrivan")
        Using f = Shown(Of Setting_velrivan.Form1)()
            Answering(Sub() Click(f.Button16), DialogResult.Cancel)
        End Using
        Assert.True(IO.File.Exists("/windows/temp/madly.velrivan"))
        Fresh()
        StoredSizes()
        Dim layout = IO.Path.Combine(IO.Path.GetTempPath(), "layout")
        IO.Directory.CreateDirectory(layout)
        ' A layout folder with two files is set up, so the export has parts beyond main.
        IO.File.WriteAllText(IO.Path.Combine(layout, "buttonPoz"), "11" & vbLf & "12")
        IO.File.WriteAllText(IO.Path.Combine(layout, "buttonSize"), "13" & vbLf & "14")
        Stored("form", "path folder setting PL", layout)
        Stored("form", "button font name", "Arial")
        Stored("form", "color button", -16776961)
        ' The installer stores these as numbers, so an exported theme carries all four.
        Stored("form", "Color display", -65536)
        Stored("Context Menu", "color", -256)
        Stored("Context Menu", "fore color", -16777216)
        Stored("setting", "glow", "Blue")
        Stored("form", "style button", 1)
        Stored("form", "animation speed opacity", "0.05")
        For Each image In {"path image button", "path images", "image form"}
            Stored("form", image, "")
        Next
        Using f = Shown(Of Setting_velrivan.Form1)()
            Answering(Sub() Click(f.Button16), DialogResult.Cancel)
        End Using
        Dim theme = "/windows/temp/madly.velrivan"
        Using p = IO.Packaging.Package.Open(theme, IO.FileMode.Open)
            ' main is split on CRLF or LF into its 30 lines: fullX, fullY, NormX and NormY come
            ' first, then the font name at index 6, the button colour at 10 and the glow at 21.
            Dim main = New IO.StreamReader(p.GetPart(New Uri("/main", UriKind.Relative)).GetStream()).ReadToEnd().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Assert.Equal(30, main.Length)
            Assert.Equal({"700", "400", "350", "400"}, main.Take(4).ToArray())
            Assert.Equal("Arial", main(6))
            Assert.Equal("-16776961", main(10))
            Assert.Equal("Blue", main(21))
            Assert.True(p.PartExists(New Uri("/buttonPoz", UriKind.Relative)))
        End Using
        Fresh()
        ' After Fresh wipes the settings, the installer must exit with 0 and bring back the values
        ' with the same types (colour as an integer, opacity as a string) and the buttonSize file.
        Assert.Equal(0, RunToEnd("File themes velrivan.exe", theme))
        Assert.Equal("700", Value("form\size", "fullX"))
        Assert.Equal("Arial", Value("form", "button font name"))
        Assert.Equal(-16776961, Value("form", "color button"))
        Assert.Equal("Blue", Value("setting", "glow"))
        Assert.Equal("0.05", Value("form", "animation speed opacity"))
        Assert.Equal("13" & vbLf & "14", IO.File.ReadAllText(IO.Path.Combine(CStr(Value("form", "path folder setting PL")), "buttonSize")))
    End Sub

    <Fact>
    Public Sub TheEditorsLayoutIsSavedAndTheCalculatorReadsItBack()
        Fresh()
        Dim editor = OpenEditor()
        Dim key = editor.Button2
        ' Pressing 2 pixels inside the bottom-right corner and dragging to 120, 40 resizes the key
        ' to that size.
        Raise(key, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, key.Width - 2, key.Height - 2, 0))
        Raise(key, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 1, 120, 40, 0))
        Assert.Equal(New Size(120, 40), key.Size)
        ' Moving a key is Windows' own move loop (the user32 stand-in does nothing): its result is set here.
        editor.Button3.Location = New Point(50, 60)
        ' Closing with Yes writes the four layout files into the folder stored under "path folder
        ' setting PL".
        Answering(Sub() editor.Close(), DialogResult.Yes)
        Dim folder = CStr(Value("form", "path folder setting PL"))
        For Each name In {"buttonPoz", "buttonSize", "displaylocation", "displaySize"}
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, name)), name)
        Next
        ' The context menu colours are stored as empty strings, as in the calculator's tray test,
        ' before the calculator reads this layout.
        Stored("Context Menu", "color", "")
        Stored("Context Menu", "fore color", "")
        Using calc As New Calc.Form1
            Answering(Sub() calc.Show())
            Assert.Equal(New Point(50, 60), calc.Button3.Location)
            Assert.Equal(New Size(120, 40), calc.Button2.Size)
        End Using
    End Sub
End Class

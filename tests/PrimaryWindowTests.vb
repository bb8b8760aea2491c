''' <summary>
''' Checks primary window's Form1, which handles language choice and registration. Started gives
''' every test an unregistered user and the chosen language. One test runs the program as its own
''' process under Mono to see what it does with a locale that has no language.
''' </summary>
Public Class PrimaryWindowTests
    Private Function Started(language As String) As primary_window.Form1
        Fresh(language, Nothing)
        Return Shown(Of primary_window.Form1)()
    End Function

    <Fact>
    Public Sub StartReadsTheStoredLanguageIntoTheCaptions()
        Dim l = Lines("ru.lng")
        Using f = Started("ru.lng")
            Assert.Equal(l(101), f.Text)
            Assert.Equal(If(My.Computer.Network.IsAvailable, l(102), l(104)), f.Label1.Text)
            Assert.Equal({l(216), l(217), l(218)}, {f.Button1.Text, f.Button2.Text, f.Button3.Text})
            Assert.Equal({"en", "ru"}, f.ComboBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
            Assert.NotNull(Value("other", "ver pw"))
        End Using
    End Sub

    <Fact>
    Public Sub AFirstStartStoresTheCulturesLanguageOrReadsEnglish()
        ' The C locale has no language.
        Fresh(Nothing, Nothing)
        Dim start As New ProcessStartInfo("mono", """" & Application.StartupPath & "/primary window.exe""") With {.UseShellExecute = False}
        start.EnvironmentVariables("LANG") = "C"
        Dim p = Process.Start(start)
        Dim search As New ProcessStartInfo("xdotool", "search --name """ & Lines("en.lng")(101) & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Assert.True(Until(Function() Process.Start(search).StandardOutput.ReadToEnd() <> "", 15))
        p.Kill()
        ' The process is killed, and no language has been stored.
        Assert.Null(Value("Language", "Language"))
        ' The tests run as en-US.
        Using f = Started(Nothing)
            Assert.Equal("en.lng", Value("Language", "Language"))
            Assert.Equal(Lines("en.lng")(101), f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickingALanguageStoresItRecaptionsAndShowsTheCloseBox()
        Dim l = Lines("ru.lng")
        Using f = Started("en.lng")
            Assert.False(f.ControlBox)
            Dim said = Answering(Sub() f.ComboBox1.SelectedItem = "ru")
            Assert.Equal("ru.lng", Value("Language", "Language"))
            Assert.Contains(l(100), said)
            Assert.Equal(l(101), f.Text)
            Assert.Equal(l(217), f.Button2.Text)
            Assert.True(f.ControlBox)
        End Using
    End Sub

    <Fact>
    Public Sub PageLoadedMarksTheUserRegistered()
        Using f = Started("en.lng")
            Raise(f.WebBrowser1, "OnDocumentCompleted", New WebBrowserDocumentCompletedEventArgs(New Uri("http://localhost/")))
            Assert.Equal("1", Value("reg", "reg"))
            Assert.Equal(Lines("en.lng")(103), f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HoveringAGadgetShowsItsPreviewBesideTheCursorAndLeavingHidesIt()
        Using f = Started("en.lng")
            Dim preview = primary_window.My.MyProject.Forms.Form2
            Raise(f.Button2, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.True(preview.Visible)
            ' The preview is the default Form2. It opens 10 pixels right of and below the cursor,
            ' at 16 by 16, and hides when the pointer leaves.
            Assert.Equal(New Point(Control.MousePosition.X + 10, Control.MousePosition.Y + 10), preview.Location)
            Assert.Equal(New Size(16, 16), preview.Size)
            Raise(f.Button2, "OnMouseLeave", EventArgs.Empty)
            Assert.False(preview.Visible)
        End Using
    End Sub
End Class

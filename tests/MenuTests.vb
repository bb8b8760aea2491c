''' <summary>
''' Checks the launcher bar, menu.Form1: its seven icons, its tooltips from the language file, the
''' hover motion, the program starts and the send-off to primary window. Settings are stored after
''' Fresh and before Shown, and the tests read the results straight from the controls and the stored
''' values.
''' </summary>
Public Class MenuTests
    <Fact>
    Public Sub StartLoadsTheIconsTooltipsAndTopMostSetting()
        Fresh()
        Stored("menu", "ToolTip", 1)
        Stored("menu", "top most", 0)
        Dim l = Lines("en.lng")
        Using f = Shown(Of menu.Form1)()
            Dim icons = {f.PictureBox1, f.PictureBox2, f.PictureBox3, f.PictureBox4, f.PictureBox5, f.PictureBox6, f.PictureBox7}
            Assert.All(icons, Sub(p) Assert.NotNull(p.Image))
            Assert.Equal({l(94), l(95), l(96), l(97), l(98), l(99), l(215)}, icons.Select(Function(p) f.ToolTip1.GetToolTip(p)).ToArray())
            Assert.False(f.TopMost)
            Assert.NotNull(Value("other", "ver menu"))
        End Using
    End Sub

    <Fact>
    Public Sub TopMostOneKeepsTheBarOnTopAndNoToolTipSettingLeavesNoTooltips()
        Fresh()
        Stored("menu", "top most", 1)
        Using f = Shown(Of menu.Form1)()
            Assert.True(f.TopMost)
            Assert.Equal("", f.ToolTip1.GetToolTip(f.PictureBox1))
        End Using
    End Sub

    <Fact>
    Public Sub HoverLiftsAnIconAndLeavingLowersIt()
        Fresh()
        Using f = Shown(Of menu.Form1)()
            ' Hovering lifts PictureBox4 to Top 10, and leaving puts it back at 20.
            Raise(f.PictureBox4, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
            Assert.Equal(10, f.PictureBox4.Top)
            Raise(f.PictureBox4, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(20, f.PictureBox4.Top)
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAnIconStartsItsProgramFromTheSuitesFolder()
        Fresh()
        Using f = Shown(Of menu.Form1)()
            Raise(f.PictureBox2, "OnClick", EventArgs.Empty)
            Assert.True(Appeared("converter.exe"))
        End Using
    End Sub

    <Fact>
    Public Sub AProgramThatIsNotThereShowsTheLaunchFailure()
        Fresh()
        Using f = Shown(Of menu.Form1)()
            ' The third icon's program cannot be started, so the message shown must have some text
            ' in it.
            Dim said = Answering(Sub() Raise(f.PictureBox3, "OnClick", EventArgs.Empty))
            Assert.NotEqual("", said.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub AnUnregisteredUserOrOneWithNoLanguageIsSentToPrimaryWindowAndTheBarCloses()
        For Each unset In {"reg", "Language"}
            ' Language and reg are left unset one at a time; each case must start primary
            ' window.exe and dispose the bar, which is why no Using is needed.
            Fresh(If(unset = "Language", Nothing, "en.lng"), If(unset = "reg", Nothing, "1"))
            Dim f = Shown(Of menu.Form1)()
            Assert.True(Appeared("primary window.exe"), unset)
            Assert.True(f.IsDisposed, unset)
        Next
    End Sub

    <Fact>
    Public Sub WithoutCompositionTheBarGetsThePlainColour()
        Fresh()
        Using f = Shown(Of menu.Form1)()
            PaintedWithoutComposition(f)
            Assert.Equal(SystemColors.Control, f.BackColor)
        End Using
    End Sub
End Class

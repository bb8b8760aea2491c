''' <summary>
''' Drives the calculator's Form1 the way a user would: it clicks numbered buttons, raises protected
''' key and paint handlers, and stores settings beforehand, then checks the display, the tape in
''' Label1, the journal and the window itself. Each test calls Fresh first and then works on a form
''' from Shown, inside a Using that disposes it at the end. Values written with Stored are only seen
''' if they are written before Shown, because the form reads them while it loads.
''' </summary>
Public Class CalculatorTests
    ''' <summary>Presses the keys one after another as the user clicks them.</summary>
    Private Sub Press(ParamArray keys As Button())
        For Each k In keys
            k.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub AFinishedCalculationShowsItsResultOnTheTapeAndInTheJournal()
        Fresh()
        ' The journal is the shared default Form3 from My.Forms, so it is cleared first and the
        ' Contains check then sees only this calculation.
        Dim journal = Calc.My.MyProject.Forms.Form3.RichTextBox1
        journal.Text = ""
        Using f = Shown(Of Calc.Form1)()
            ' The tape "12 + 7=19" asserted below shows that these five keys enter 1, 2, +, 7 and
            ' =.
            Press(f.Button1, f.Button2, f.Button14, f.Button8, f.Button21)
            Assert.Equal("19", f.displayText.Text)
            Assert.EndsWith("=19", f.Label1.Text)
            Assert.Contains("12 + 7=19", journal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OperatorsChainLeftToRightAndTheTapeRestartsFromAResult()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            ' Operators work left to right with no precedence: 2 + 3 gives 5, and times 4 gives
            ' 20, where precedence would give 14.
            Press(f.Button2, f.Button14, f.Button3, f.Button16, f.Button4, f.Button21)
            Assert.Equal("20", f.displayText.Text)
            ' An operator pressed after = carries on from the result, and the tape restarts from
            ' it, so it reads "20 - 5=15" with nothing of the earlier chain.
            Press(f.Button15, f.Button5, f.Button21)
            Assert.Equal("15", f.displayText.Text)
            Assert.Equal("20 - 5=15", f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PowerPercentAndDivisionByZero()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            ' 2, power, 1, 0 and = give 1024, which is 2 to the 10th; Button18 then starts each
            ' later calculation from a cleared entry.
            Press(f.Button2, f.Button20, f.Button1, f.Button11, f.Button21)
            Assert.Equal("1024", f.displayText.Text)
            Press(f.Button18, f.Button2, f.Button11, f.Button11, f.Button19, f.Button5, f.Button11, f.Button21)
            Assert.Equal("25", f.displayText.Text)
            Press(f.Button18, f.Button7, f.Button17, f.Button11, f.Button21)
            Assert.Equal(Lines("en.lng")(21), f.displayText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TypedKeysReachTheirButtons()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            ' Typed characters reach the form through OnKeyPress and Enter through OnKeyDown; the
            ' tape shows that each one, the decimal point included, pressed its key.
            For Each c In "7*8."
                Raise(f, "OnKeyPress", New KeyPressEventArgs(c))
            Next
            Raise(f, "OnKeyPress", New KeyPressEventArgs("5"c))
            Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Enter))
            Assert.Equal("7 * 8.5=59.5", f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BackspaceSignAndClearEditTheEntry()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            ' Button26 drops the last digit, so 123 becomes 12; Button13 changes the sign on both
            ' the display and the tape, and Button18 empties both.
            Press(f.Button1, f.Button2, f.Button3, f.Button26)
            Assert.Equal("12", f.displayText.Text)
            Press(f.Button13)
            Assert.Equal("-12", f.displayText.Text)
            Assert.Equal("-12", f.Label1.Text)
            Press(f.Button18)
            Assert.Equal("", f.displayText.Text)
            Assert.Equal("", f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MemoryPlusAndMinusTakeTheDisplay()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            ' The expected 11 is 7 + 4, and the later 7 is 11 − 4, taken from whatever the display
            ' holds.
            Press(f.Button8, f.Button37, f.Button4, f.Button42)
            Assert.Equal("11", f.displayText.Text)
            Press(f.Button4, f.Button47)
            Assert.Equal("7", f.displayText.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExpandAndCollapseMoveBetweenTheSavedWidths()
        Fresh()
        ' The stored widths and animation setting make the form open at 340, and Button28 and
        ' Button52 move it between 340 and 650.
        Stored("form\size", "NormX", "340")
        Stored("form\size", "NormY", "380")
        Stored("form\size", "fullX", "650")
        Stored("form", "animation setting", 2)
        Using f = Shown(Of Calc.Form1)()
            Assert.Equal(340, f.Width)
            Press(f.Button28)
            Pump(300)
            Assert.Equal(650, f.Width)
            Press(f.Button52)
            Pump(300)
            Assert.Equal(340, f.Width)
        End Using
    End Sub

    <Fact>
    Public Sub WidenedWithNoSizeStoredTheCollapseKeyStaysInside()
        Fresh()
        Using f = Shown(Of Calc.Form1)()
            Press(f.Button28)
            ' With no sizes stored, the widened width is 663, which is reached over time, so Until
            ' polls for it with 5 as its limit; Button52 must still fit inside the client area at
            ' that width.
            Until(Function() f.Width >= 663, 5)
            Assert.Equal(663, f.Width)
            Assert.True(f.Button52.Right <= f.ClientSize.Width, f.Button52.Right & " > " & f.ClientSize.Width)
        End Using
    End Sub

    <Fact>
    Public Sub LoadAppliesTheStoredDisplayColourAndOneLineDisplay()
        Fresh()
        ' These stored values have to show up: the Red panel, Label1 hidden because display2 is 0,
        ' and displayText as tall as the panel.
        Stored("form", "Color display", Color.Red.ToArgb())
        Stored("form", "display2", 0)
        ' No context menu colours are stored, and the steps after them still run.
        Stored("form\position velrivan", "x", 120)
        Stored("form\position velrivan", "y", 90)
        Using f = Shown(Of Calc.Form1)()
            Assert.Equal(New Point(120, 90), f.Location)
            Assert.Equal(Color.Red.ToArgb(), f.Panel1.BackColor.ToArgb())
            Assert.False(f.Label1.Visible)
            Assert.Equal(f.Panel1.Height, f.displayText.Height)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingHidesToTheTrayAndItsMenuRestores()
        Fresh()
        Stored("form", "form Notify Icon", 1)
        Stored("Context Menu", "color", "")
        Stored("Context Menu", "fore color", "")
        Using f = Shown(Of Calc.Form1)()
            ' With the tray flag on, Close hides the form instead of disposing it; the first tray
            ' menu item shows the form again and hides the icon.
            f.Close()
            Assert.False(f.IsDisposed)
            Assert.False(f.Visible)
            Assert.True(f.NotifyIcon1.Visible)
            f.NotifyIcon1.ContextMenuStrip.Items(0).PerformClick()
            Assert.True(f.Visible)
            Assert.False(f.NotifyIcon1.Visible)
            Stored("form", "form Notify Icon", 0)
        End Using
    End Sub

    <Fact>
    Public Sub WithoutCompositionTheWindowAndAboutBoxGetThePlainColour()
        Fresh()
        Using f = Shown(Of Calc.Form1)(), about As New Calc.AboutBox1
            PaintedWithoutComposition(f, about)
            Assert.Equal(SystemColors.Control, f.BackColor)
            Assert.Equal(SystemColors.Control, about.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnregisteredUserOrOneWithNoLanguageIsSentToPrimaryWindow()
        ' A reg of "0" and an unset language are each tried on their own, and each must start
        ' primary window.exe.
        Fresh(reg:="0")
        Using f = Shown(Of Calc.Form1)()
            Assert.True(Appeared("primary window.exe"))
        End Using
        Fresh(language:=Nothing)
        Using f = Shown(Of Calc.Form1)()
            Assert.True(Appeared("primary window.exe"))
        End Using
    End Sub
End Class

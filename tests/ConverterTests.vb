''' <summary>
''' Checks the converter's Form5 by setting its combo boxes and input box in code and reading the
''' result from TextBox2 straight away. Each test starts from Fresh, and the rounding choice is
''' stored under converter\Round. The tests check that stored value against the radio buttons and
''' the results.
''' </summary>
Public Class ConverterTests
    ''' <summary>
    ''' The category is chosen before the units, and TextBox2 is read with no wait, so the
    ''' conversion must happen inside the change handlers.
    ''' </summary>
    Private Function Converted(f As converter.Form5, category As Integer, number As String, unitFrom As Integer, unitTo As Integer) As String
        f.ComboBox1.SelectedIndex = category
        f.TextBox1.Text = number
        f.ComboBox2.SelectedIndex = unitFrom
        f.ComboBox3.SelectedIndex = unitTo
        Return f.TextBox2.Text
    End Function

    ''' <summary>
    ''' Each row gives a category, an input, the from and to unit indexes and the expected text;
    ''' Round "0" keeps every digit, as in 1609.344.
    ''' </summary>
    <Theory>
    <InlineData(0, "1", 4, 0, "1609.344")>
    <InlineData(1, "100", 1, 0, "373.15")>
    <InlineData(1, "212", 2, 1, "100")>
    <InlineData(2, "1", 7, 3, "453.59237")>
    <InlineData(3, "1", 2, 1, "1024")>
    <InlineData(4, "36", 2, 1, "10")>
    <InlineData(5, "1", 4, 6, "168")>
    Public Sub ConvertsBetweenTheUnitsOfEachCategory(category As Integer, number As String, unitFrom As Integer, unitTo As Integer, expected As String)
        Fresh()
        Stored("converter", "Round", "0")
        Using f = Shown(Of converter.Form5)()
            Assert.True(f.RadioButton4.Checked)
            Assert.Equal(expected, Converted(f, category, number, unitFrom, unitTo))
        End Using
    End Sub

    <Fact>
    Public Sub TheStoredRoundingIsAppliedAndAChoiceReconvertsAtOnce()
        Fresh()
        Stored("converter", "Round", "4")
        Using f = Shown(Of converter.Form5)()
            ' A stored Round of "4" checks RadioButton1, and 1/12 shows as 0.0833; checking
            ' RadioButton4 stores "0" and shows the full 0.0833333333333333 at once.
            Assert.True(f.RadioButton1.Checked)
            Assert.Equal("0.0833", Converted(f, 0, "1", 1, 2))
            f.RadioButton4.Checked = True
            Assert.Equal("0", Value("converter", "Round"))
            Assert.Equal("0.0833333333333333", f.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WithNoRoundingChosenTheResultIsExactAndAnEmptiedResultStaysEmpty()
        Fresh()
        Using f = Shown(Of converter.Form5)()
            Assert.Equal("0.0833333333333333", Converted(f, 0, "1", 1, 2))
            Stored("converter", "Round", "4")
            ' Rounding is now stored, but an emptied result must not get a value written back into
            ' it.
            f.TextBox2.Text = ""
            Assert.Equal("", f.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OnlyDigitsBackspaceAndTheDecimalSeparatorGetIn()
        Fresh()
        Using f = Shown(Of converter.Form5)()
            ' A character gets in only if the handler leaves Handled false; the decimal separator
            ' comes from the current culture, not a fixed '.'.
            Dim letIn = Function(c As Char)
                            Dim e As New KeyPressEventArgs(c)
                            Raise(f.TextBox1, "OnKeyPress", e)
                            Return Not e.Handled
                        End Function
            Assert.True(letIn("7"c))
            Assert.True(letIn(ChrW(8)))
            Assert.True(letIn(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)))
            Assert.False(letIn("a"c))
            Assert.False(letIn("-"c))
        End Using
    End Sub

    <Fact>
    Public Sub TheSettingsFromSettingVelrivanAreAppliedAtLoad()
        Fresh()
        Stored("converter", "top most", 1)
        Stored("converter", "no panel r", 1)
        Using f = Shown(Of converter.Form5)()
            Assert.True(f.TopMost)
            Assert.False(f.Panel1.Visible)
            Assert.NotNull(Value("other", "ver con"))
        End Using
    End Sub
End Class

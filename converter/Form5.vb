' Converts a number between units of one category. Choosing a category in ComboBox1 refills
' ComboBox2 (from) and ComboBox3 (to), and any change to TextBox1 or to either unit calls
' ConvertNumber, which writes the result into TextBox2. TextBox2's TextChanged then rounds that
' text to the number of places stored in the registry value Round. Form5_Load must run first,
' because it gives every unit and category field its display string and builds the size table
' keyed by those same strings. The radio buttons store a new Round value and rerun the conversion
' through Button1_Click, which nudges TextBox1's text to raise TextChanged.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TextBox1 takes the number, ComboBox1 the category, ComboBox2 the source unit and ComboBox3
    ''' the target unit; TextBox2 shows the result.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Declared without a type, so it is Object: it holds whatever the registry returns for Round
    ''' (a string such as "4", or Nothing when never set), and every use of it is late-bound.
    ''' </summary>
    Dim storedRound
    ''' <summary>
    ''' These fields stay Nothing until Form5_Load assigns their display strings; the same strings
    ''' are the list items, the category tests and the keys of size, so all three must agree.
    ''' </summary>
    Dim metr, Dyuĭm, ft, Yard, Milya, Kilometr, Detsimetr, Santimetr, Millimetr As String
    Dim Liga, Furlong, Chyeĭn, Rod, Versta, Kosaya_sazhen, Sazhen, Arshin, Lokot, Vershok, Kabel As String
    Dim Morskaya_milya, Kelvin, Tselsiĭ, Farengyeĭt, Tonna, Tsentner, Kilogramm, Milligramm, Mikrogramm As String
    Dim gramm, Yedinitsa_atomnoĭ_massy, Pound, Untsiya, Drahma, Gran, Dlina, Temperatura, MassaVes As String
    Dim kb_mb, baĭt, kilobaĭt, megabaĭt, gigabaĭt, terabaĭt, petabaĭt As String
    Dim scorost, kmPerSecond, metrePerSecond, kmPerHour, milesPerHour, vremya, vek, gregorianYear, julianYear, calendarMonth, ned, sutki, chas, MIN, sec As String
    ''' <summary>
    ''' Each category refills both unit lists with the same units in the same order. After Clear
    ''' neither list has a selection, so ConvertNumber does nothing until both units are picked
    ''' again.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        If ComboBox1.SelectedItem = Dlina Then
            ComboBox3.Items.Clear()

            ComboBox3.Items.Add(metr)
            ComboBox3.Items.Add(Dyuĭm)

            ComboBox3.Items.Add(ft)
            ComboBox3.Items.Add(Yard)
            ComboBox3.Items.Add(Milya)
            ComboBox3.Items.Add(Kilometr)
            ComboBox3.Items.Add(Detsimetr)
            ComboBox3.Items.Add(Santimetr)
            ComboBox3.Items.Add(Millimetr)
            ComboBox3.Items.Add(Liga)
            ComboBox3.Items.Add(Furlong)
            ComboBox3.Items.Add(Chyeĭn)
            ComboBox3.Items.Add(Rod)
            ComboBox3.Items.Add(Versta)
            ComboBox3.Items.Add(Kosaya_sazhen)
            ComboBox3.Items.Add(Sazhen)
            ComboBox3.Items.Add(Arshin)
            ComboBox3.Items.Add(Lokot)
            ComboBox3.Items.Add(Vershok)
            ComboBox3.Items.Add(Kabel)
            ComboBox3.Items.Add(Morskaya_milya)

            ComboBox2.Items.Clear()

            ComboBox2.Items.Add(metr)
            ComboBox2.Items.Add(Dyuĭm)

            ComboBox2.Items.Add(ft)
            ComboBox2.Items.Add(Yard)
            ComboBox2.Items.Add(Milya)
            ComboBox2.Items.Add(Kilometr)
            ComboBox2.Items.Add(Detsimetr)
            ComboBox2.Items.Add(Santimetr)
            ComboBox2.Items.Add(Millimetr)
            ComboBox2.Items.Add(Liga)
            ComboBox2.Items.Add(Furlong)
            ComboBox2.Items.Add(Chyeĭn)
            ComboBox2.Items.Add(Rod)
            ComboBox2.Items.Add(Versta)
            ComboBox2.Items.Add(Kosaya_sazhen)
            ComboBox2.Items.Add(Sazhen)
            ComboBox2.Items.Add(Arshin)
            ComboBox2.Items.Add(Lokot)
            ComboBox2.Items.Add(Vershok)
            ComboBox2.Items.Add(Kabel)
            ComboBox2.Items.Add(Morskaya_milya)
        End If
        ' The category strings all differ, so at most one of these separate If blocks matches a
        ' selection.
        If ComboBox1.SelectedItem = Temperatura Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add(Kelvin)
            ComboBox2.Items.Add(Tselsiĭ)
            ComboBox2.Items.Add(Farengyeĭt)
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add(Kelvin)
            ComboBox3.Items.Add(Tselsiĭ)
            ComboBox3.Items.Add(Farengyeĭt)
        End If
        If ComboBox1.SelectedItem = MassaVes Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add(Tonna)
            ComboBox2.Items.Add(Tsentner)
            ComboBox2.Items.Add(Kilogramm)
            ComboBox2.Items.Add(gramm)
            ComboBox2.Items.Add(Milligramm)
            ComboBox2.Items.Add(Mikrogramm)
            ComboBox2.Items.Add(Yedinitsa_atomnoĭ_massy)
            ComboBox2.Items.Add(Pound)
            ComboBox2.Items.Add(Untsiya)
            ComboBox2.Items.Add(Drahma)
            ComboBox2.Items.Add(Gran)
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add(Tonna)
            ComboBox3.Items.Add(Tsentner)
            ComboBox3.Items.Add(Kilogramm)
            ComboBox3.Items.Add(gramm)
            ComboBox3.Items.Add(Milligramm)
            ComboBox3.Items.Add(Mikrogramm)
            ComboBox3.Items.Add(Yedinitsa_atomnoĭ_massy)
            ComboBox3.Items.Add(Pound)
            ComboBox3.Items.Add(Untsiya)
            ComboBox3.Items.Add(Drahma)
            ComboBox3.Items.Add(Gran)
        End If
        If ComboBox1.SelectedItem = kb_mb Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add(baĭt)
            ComboBox2.Items.Add(kilobaĭt)
            ComboBox2.Items.Add(megabaĭt)
            ComboBox2.Items.Add(gigabaĭt)
            ComboBox2.Items.Add(terabaĭt)
            ComboBox2.Items.Add(petabaĭt)
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add(baĭt)
            ComboBox3.Items.Add(kilobaĭt)
            ComboBox3.Items.Add(megabaĭt)
            ComboBox3.Items.Add(gigabaĭt)
            ComboBox3.Items.Add(terabaĭt)
            ComboBox3.Items.Add(petabaĭt)
        End If
        If ComboBox1.SelectedItem = scorost Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add(kmPerSecond)
            ComboBox2.Items.Add(metrePerSecond)
            ComboBox2.Items.Add(kmPerHour)
            ComboBox2.Items.Add(milesPerHour)
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add(kmPerSecond)
            ComboBox3.Items.Add(metrePerSecond)
            ComboBox3.Items.Add(kmPerHour)
            ComboBox3.Items.Add(milesPerHour)
        End If
        If ComboBox1.SelectedItem = vremya Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add(vek)
            ComboBox2.Items.Add(gregorianYear)
            ComboBox2.Items.Add(julianYear)
            ComboBox2.Items.Add(calendarMonth)
            ComboBox2.Items.Add(ned)
            ComboBox2.Items.Add(sutki)
            ComboBox2.Items.Add(chas)
            ComboBox2.Items.Add(MIN)
            ComboBox2.Items.Add(sec)
            ComboBox3.Items.Clear()
            ComboBox3.Items.Add(vek)
            ComboBox3.Items.Add(gregorianYear)
            ComboBox3.Items.Add(julianYear)
            ComboBox3.Items.Add(calendarMonth)
            ComboBox3.Items.Add(ned)
            ComboBox3.Items.Add(sutki)
            ComboBox3.Items.Add(chas)
            ComboBox3.Items.Add(MIN)
            ComboBox3.Items.Add(sec)
        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' A missing selection compares equal to "" in Visual Basic string comparison, so
        ' conversion waits until ComboBox3 also has a unit and TextBox1 has text.
        If ComboBox3.SelectedItem = "" Then
        Else
            If TextBox1.Text.Length = 0 Then Exit Sub
            ConvertNumber()
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the ComboBox2 handler, so a conversion runs as soon as the second of the two units
    ''' is chosen.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If ComboBox2.SelectedItem = "" Then
        Else
            If TextBox1.Text.Length = 0 Then Exit Sub
            ConvertNumber()
        End If
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'двойка проверка , является ли введенный символ числом
        e.Handled = True
        ' Only digits, backspace (Chr(8)) and the current culture's decimal separator get through;
        ' setting Handled to True swallows every other key.
        If e.KeyChar Like "[0-9]" Or e.KeyChar = Chr(8) Or e.KeyChar = DecimalSeparator() Then e.Handled = False
    End Sub

    ''' <summary>
    ''' Runs on every edit, including the two edits Button1_Click makes; ConvertNumber returns early
    ''' on text that does not parse.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ConvertNumber()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        e.Handled = True
        ' TextBox2 accepts the same keys, so a typed value passes through the same rounding in
        ' TextBox2_TextChanged.
        If e.KeyChar Like "[0-9]" Or e.KeyChar = Chr(8) Or e.KeyChar = DecimalSeparator() Then e.Handled = False
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        'округление знаков после запятой 
        'читаем
        storedRound = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", Nothing)
        ' Nothing converts to 0 here and "4" to 4; a stored string that is not a number would make
        ' this conversion throw.
        Dim round As Integer = storedRound
        ' "0", like a value never chosen, means results are shown exactly as produced, without
        ' rounding. Text that is no number (an emptied box) is left as it is.
        If round = 0 Or Not IsNumeric(TextBox2.Text) Then Exit Sub
        Dim result As Decimal = TextBox2.Text
        ' Writing Text raises TextChanged again, but the second pass rounds 1.2346 to 1.2346 and
        ' writes the same text, which raises no further event. Math.Round on a Decimal rounds a
        ' midpoint to the even digit, so 0.12345 to 4 places gives 0.1234.
        TextBox2.Text = Math.Round(result, round)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button being cleared and for the one being set; the
    ''' Checked test lets only the newly chosen one act.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            ' Stored as a string, because Form5_Load restores the buttons by comparing against
            ' "4", "6", "10" and "0". The conversion is then rerun from TextBox1 instead of
            ' re-rounding TextBox2, so switching to more places regains the digits that were lost.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", "4")
            'получаем нужную вешчь 
            Button1_Click(Button1, e)
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", "6")
            'получаем нужную вешчь 
            Button1_Click(Button1, e)
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", "10")
            'получаем нужную вешчь 
            Button1_Click(Button1, e)
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", "0")
            'получаем нужную вешчь 
            Button1_Click(Button1, e)
        End If
    End Sub

    ''' <summary>
    ''' Leaves TextBox1 unchanged while raising TextChanged twice. With "2.5", the first pass
    ''' converts 2.51, and the second converts 2.5 and overwrites it, so the final result is the one
    ''' for the original text. On an empty box the text goes "1" and then back to "".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text &= 1
        TextBox1.Text = TextBox1.Text.Remove(TextBox1.Text.Length - 1, 1)
    End Sub

    ''' <summary>
    ''' Converting 0.5 to String gives "0.5" or "0,5", depending on the current culture.
    ''' </summary>
    Function DecimalSeparator() As String
        Dim separator As String = 0.5
        ' Dropping the first and last characters leaves the separator: for "0,5", Len is 3, and
        ' Mid(s, 2, 1) returns ",".
        separator = Mid(separator, 2, Len(separator) - 2)
        Return separator
    End Function

    ''' <summary>
    ''' Size of each unit in its category's base unit: metre, kilogram, byte, metre per second and
    ''' second. Temperatures are not listed; ConvertNumber converts them through kelvin.
    ''' </summary>
    Dim size As New Dictionary(Of String, Double)

    ''' <summary>
    ''' Setting up the fields, the table and the lists here, before any user event, keeps the other
    ''' handlers from comparing against or looking up Nothing.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        metr = "метр" : Dyuĭm = "дюйм" : ft = "фут" : Yard = "ярд" : Milya = "миля" : Kilometr = "километр"
        Detsimetr = "дециметр" : Santimetr = "сантиметр" : Millimetr = "миллиметр" : Liga = "лига" : Furlong = "фурлонг"
        Chyeĭn = "чейн" : Rod = "род" : Versta = "верста" : Kosaya_sazhen = "косая сажень" : Sazhen = "сажень"
        Arshin = "аршин" : Lokot = "локоть" : Vershok = "вершок" : Kabel = "кабельтов" : Morskaya_milya = "морская миля"
        Kelvin = "Кельвин" : Tselsiĭ = "Цельсий" : Farengyeĭt = "Фаренгейт"
        Tonna = "тонна" : Tsentner = "центнер" : Kilogramm = "килограмм" : gramm = "грамм" : Milligramm = "миллиграмм"
        Mikrogramm = "микрограмм" : Yedinitsa_atomnoĭ_massy = "единица атомной массы" : Pound = "фунт"
        Untsiya = "унция" : Drahma = "драхма" : Gran = "гран"
        baĭt = "байт" : kilobaĭt = "килобайт" : megabaĭt = "мегабайт" : gigabaĭt = "гигабайт" : terabaĭt = "терабайт" : petabaĭt = "петабайт"
        kmPerSecond = "км/с" : metrePerSecond = "м/с" : kmPerHour = "км/ч" : milesPerHour = "миль/ч"
        vek = "век" : gregorianYear = "григорианский год" : julianYear = "юлианский год" : calendarMonth = "календарный месяц" : ned = "неделя"
        sutki = "сутки" : chas = "час" : MIN = "минута" : sec = "секунда"
        Dlina = "Длина" : Temperatura = "Температура" : MassaVes = "Масса (вес)" : kb_mb = "Информация (КБ, МБ)" : scorost = "Скорость" : vremya = "Время"

        ' Units and sizes are paired by index, so both arrays must hold the same 51 entries in the
        ' same order: 21 lengths, 11 masses, 6 data sizes, 4 speeds and 9 times. A new unit goes
        ' into both at the same position.
        Dim units() As String = {metr, Dyuĭm, ft, Yard, Milya, Kilometr, Detsimetr, Santimetr, Millimetr, Liga, Furlong, Chyeĭn, Rod, Versta, Kosaya_sazhen, Sazhen, Arshin, Lokot, Vershok, Kabel, Morskaya_milya,
            Tonna, Tsentner, Kilogramm, gramm, Milligramm, Mikrogramm, Yedinitsa_atomnoĭ_massy, Pound, Untsiya, Drahma, Gran,
            baĭt, kilobaĭt, megabaĭt, gigabaĭt, terabaĭt, petabaĭt, kmPerSecond, metrePerSecond, kmPerHour, milesPerHour, vek, gregorianYear, julianYear, calendarMonth, ned, sutki, chas, MIN, sec}
        ' Each number is that unit's size in the category's base unit. Bytes use powers of 1024,
        ' so a megabyte is 1048576, and km/h is 1/3.6 metre per second.
        Dim sizes() As Double = {1, 0.0254, 0.3048, 0.9144, 1609.344, 1000, 0.1, 0.01, 0.001, 4828.032, 201.168, 20.1168, 5.0292, 1066.8, 2.48, 2.1336, 0.7112, 0.4572, 0.04445, 185.2, 1852,
            1000, 100, 1, 0.001, 0.000001, 0.000000001, 1.6605390666E-27, 0.45359237, 0.028349523125, 0.0017718451953125, 0.00006479891,
            1, 1024, 1024 ^ 2, 1024 ^ 3, 1024 ^ 4, 1024 ^ 5, 1000, 1, 1 / 3.6, 0.44704, 3155695200, 31556952, 31557600, 2629746, 604800, 86400, 3600, 60, 1}
        For i As Integer = 0 To units.Length - 1
            ' Indexer assignment replaces an existing key instead of throwing, so a repeated
            ' display string would keep only its last size.
            size(units(i)) = sizes(i)
        Next
        ' The order here is the order the categories appear in ComboBox1.
        ComboBox1.Items.AddRange(New Object() {Dlina, Temperatura, MassaVes, kb_mb, scorost, vremya})

        ' Setting Checked raises that button's CheckedChanged, which writes the same value back
        ' and runs Button1_Click while TextBox1 is still empty. Any other stored value, or
        ' Nothing, leaves every button unchecked.
        storedRound = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "Round", Nothing)
        If storedRound = "4" Then RadioButton1.Checked = True
        If storedRound = "6" Then RadioButton2.Checked = True
        If storedRound = "10" Then RadioButton3.Checked = True
        If storedRound = "0" Then RadioButton4.Checked = True
        ' Setting velrivan's version table reads this value.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver con", My.Application.Info.Version)
        ' The two options Setting velrivan writes for the converter.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "top most", Nothing) = 1 Then Me.TopMost = True
        ' A missing value comes back as Nothing, which does not equal 1, so both options stay off
        ' unless they were explicitly set.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\converter", "no panel r", Nothing) = 1 Then Panel1.Hide()
    End Sub

    ''' <summary>
    ''' Converts TextBox1's number from the unit chosen in ComboBox2 to the unit chosen in ComboBox3 and
    ''' writes it into TextBox2 as a Decimal, the form TextBox2_TextChanged reads back. Temperatures go
    ''' through kelvin, the other units through their category's base unit. Nothing is written while
    ''' the number or a unit is missing, or for a result past the Decimal range.
    ''' </summary>
    Sub ConvertNumber()
        Dim number As Double
        ' Without both units there is nothing to convert, and TextBox2 keeps its last text.
        If ComboBox2.SelectedItem Is Nothing Or ComboBox3.SelectedItem Is Nothing Then Exit Sub
        ' Parses with the current culture, the same separator the KeyPress filters admit. Empty
        ' text or a lone separator fails, leaving TextBox2 unchanged.
        If Not Double.TryParse(TextBox1.Text, number) Then Exit Sub
        Dim unitFrom As String = ComboBox2.SelectedItem
        Dim unitTo As String = ComboBox3.SelectedItem
        Dim result As Double
        ' Temperatures first go into kelvin and then out of it. Converting 100 Фаренгейт to
        ' Цельсий gives (100 − 32) × 5 / 9 + 273.15 ≈ 310.93 K, then 310.93 − 273.15 ≈ 37.78.
        ' Kelvin to kelvin passes the number through unchanged.
        If ComboBox1.SelectedItem = Temperatura Then
            If unitFrom = Tselsiĭ Then number = number + 273.15
            If unitFrom = Farengyeĭt Then number = (number - 32) * 5 / 9 + 273.15
            result = number
            If unitTo = Tselsiĭ Then result = number - 273.15
            If unitTo = Farengyeĭt Then result = (number - 273.15) * 9 / 5 + 32
        Else
            ' Converts through the base unit: 36 км/ч to м/с is 36 × (1/3.6) / 1 = 10, and 1
            ' мегабайт to килобайт is 1048576 / 1024 = 1024. Only non-temperature units reach this
            ' line, and all of them have a size entry.
            result = number * size(unitFrom) / size(unitTo)
        End If
        ' 1 тонна in атомные единицы массы is about 6.0E+29, which exceeds Decimal.MaxValue (about
        ' 7.9E+28), so CDec would overflow; the old result stays instead.
        If Math.Abs(result) > Decimal.MaxValue Then Exit Sub
        ' CDec turns results too small for Decimal, such as 1 атомная единица in тонны (about
        ' 1.7E-30), into 0. The string written here raises TextBox2_TextChanged, which does the
        ' rounding.
        TextBox2.Text = CDec(result)
    End Sub

End Class

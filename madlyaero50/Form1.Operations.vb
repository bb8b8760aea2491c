' Implements the arithmetic, scientific, bitwise and memory keys of a calculator form. It works on
' the number in displayText and keeps a running tape of the calculation in Label1. A binary
' operator leaves the left operand in variable1 and raises one operation flag. The next operator
' or "=" runs Calculate, which applies that flag to the displayed number, and reset_SignBits
' clears every flag before a new one is raised, so operations chain strictly left to right with no
' precedence. Unary keys replace the display at once and set sign_Indicator to 1, and the memory
' keys share memoryVariable, where 0 means empty.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Left operand and running result: Calculate overwrites it with each folded result, and C sets
    ''' it back to 0.
    ''' </summary>
    Dim variable1 As Double
    ''' <summary>
    ''' Right operand, read from the display by Calculate just before the pending operation is
    ''' applied.
    ''' </summary>
    Dim variable2 As Double
    ''' <summary>
    ''' Operation flags, where 1 marks the pending operation. Every key that raises one calls
    ''' reset_SignBits first, so at most one flag is 1 at a time, and Calculate tests them in the
    ''' order they are declared here.
    ''' </summary>
    Dim addBit As Integer
    Dim subBit As Integer
    Dim multBit As Integer
    Dim divBit As Integer
    Dim modBit As Integer
    Dim powerBit As Integer
    Dim permBit As Integer
    Dim combBit As Integer
    Dim andBit As Integer
    Dim orBit As Integer
    Dim xorBit As Integer
    ''' <summary>
    ''' Memory register shared by the three memory keys; the value 0 counts as an empty memory.
    ''' </summary>
    Dim memoryVariable As Double
#Region "up bar"
    ''' <summary>
    ''' Reciprocal key: it cuts the displayed number off the end of the tape and writes the fraction
    ''' with its result, so tape "3 + 4" with display "4" becomes "3 + 1/4=0.25".
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If displayText.Text.Length <> 0 Then
            ' Remove assumes the tape ends with the displayed text and is at least as long as it.
            Label1.Text = Label1.Text.Remove(Label1.Text.Length - displayText.Text.Length, displayText.Text.Length)
            Dim operand_temp As String
            operand_temp = displayText.Text
            ' The string is converted to Double implicitly, so a display of "0" gives infinity,
            ' while a non-numeric display throws InvalidCastException.
            displayText.Text = 1 / displayText.Text
            Label1.Text = Label1.Text & 1 & "/" & operand_temp & "=" & displayText.Text
        End If
    End Sub
#End Region
#Region "arithmetic proc"
    ''' <summary>
    ''' Folds the displayed number into variable1 using the pending flag and shows the result; the
    ''' return value is always 0. Nothing happens while the display shows Button12's text. For
    ''' example, variable1 = 12 with addBit = 1 and display "7" puts 19 on the display. A
    ''' non-numeric display throws InvalidCastException at the assignment to variable2.
    ''' </summary>
    Private Function Calculate()
        If Not displayText.Text = Button12.Text Then
            variable2 = displayText.Text
            ' With numberEntered at 0 there is no pending operation, and the display simply becomes the first
            ' operand.
            If numberEntered = 0 Then
                variable1 = variable2
            Else
                If addBit = 1 Then
                    variable1 = variable1 + variable2
                ElseIf subBit = 1 Then
                    variable1 = variable1 - variable2
                ElseIf multBit = 1 Then
                    variable1 = variable1 * variable2
                ElseIf divBit = 1 Then
                    ' A zero divisor puts lines(21) on the display in place of a result and leaves
                    ' variable1 unchanged; the flags stay set until the caller resets them.
                    If variable2 = 0 Then
                        displayText.Text = lines(21)
                        Exit Function
                    End If
                    variable1 = variable1 / variable2
                ElseIf modBit = 1 Then
                    ' The % key gives the second operand as a percentage of the first: 50 after
                    ' 200 gives 50 * 100 / 200 = 25.
                    variable1 = ((variable2 * (100)) / (variable1))
                ElseIf powerBit = 1 Then
                    variable1 = variable1 ^ variable2
                ElseIf permBit = 1 Then
                    ' Both operands pass through Factorial, so 5 nPI 2 gives 120 / 6 = 20 and 5
                    ' nCr 2 gives 120 / (2 * 6) = 10.
                    variable1 = permutation(variable1, variable2)
                ElseIf combBit = 1 Then
                    variable1 = combination(variable1, variable2)
                ElseIf andBit = 1 Then
                    ' The bitwise keys round each operand first, and Math.Round rounds halves to
                    ' even, so 2.5 becomes 2. For example, 6 and 3 gives 2, 6 or 3 gives 7, and 5
                    ' xor 3 gives 6.
                    variable1 = Math.Round(variable1) And Math.Round(variable2)
                ElseIf orBit = 1 Then
                    variable1 = Math.Round(variable1) Or Math.Round(variable2)
                ElseIf xorBit = 1 Then
                    variable1 = Math.Round(variable1) Xor Math.Round(variable2)
                Else
                    ' When numberEntered is set but no flag is raised, the display simply replaces
                    ' variable1.
                    variable1 = variable2
                End If
            End If
            ' The display is rewritten even when no operation ran, so it then shows variable1 in
            ' its Double text form.
            displayText.Text = variable1
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Clears every operation flag and numberEntered, so the next Calculate treats the display as a fresh
    ''' first operand.
    ''' </summary>
    Private Function reset_SignBits()
        addBit = 0
        subBit = 0
        multBit = 0
        divBit = 0
        modBit = 0
        powerBit = 0
        permBit = 0
        combBit = 0
        andBit = 0
        orBit = 0
        xorBit = 0
        numberEntered = 0
        Return 0
    End Function
#End Region
#Region "funcs"
    Private Function permutation(ByVal variable1 As Object, ByVal variable2 As Object)
        ' When r equals n the divisor is Factorial(0), which returns 1, so nPn gives n!.
        Return Factorial(variable1) / Factorial(variable1 - variable2)
    End Function
    Private Function combination(ByVal variable1 As Object, ByVal variable2 As Object)
        ' For r = 0 or r = n the denominator is 1 * n!, so the result is 1.
        Return Factorial(variable1) / (Factorial(variable2) * Factorial(variable1 - variable2))
    End Function
    ''' <summary>
    ''' Multiplies temp by each step from temp - 1 down to 1, so 4 gives 4 * 3 * 2 * 1 = 24. For 1
    ''' and for negative values the loop does not run and temp itself is returned. For a fraction
    ''' the loop stops above 0, so 2.5 gives 2.5 * 1.5 = 3.75. From 171 upward the Double product
    ''' overflows to infinity.
    ''' </summary>
    Public Function Factorial(ByVal temp)
        Dim i As Object
        Dim fact As Double
        fact = temp
        If temp = 0 Then
            Return 1
        Else
            For i = temp - 1 To 1 Step -1
                fact = fact * i
            Next i
            Return fact
        End If
    End Function
#End Region
#Region "Buttons with math functions"
    ''' <summary>
    ''' Square root key: the root sign and then the result, not the original number, go onto the
    ''' tape, and a negative display gives NaN. While the display shows Button12's text the
    ''' computation is skipped, but sign_Indicator is still set.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If displayText.Text.Length <> 0 Then
            If Not displayText.Text = Button12.Text Then
                Label1.Text = Label1.Text & "√"
                displayText.Text = Math.Sqrt(displayText.Text)
                Label1.Text = Label1.Text & displayText.Text
            End If
            sign_Indicator = 1
        End If
    End Sub

    ''' <summary>
    ''' The trigonometric keys take the display as radians.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Sin(displayText.Text)
            Label1.Text = Label1.Text & " sin " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Cos(displayText.Text)
            Label1.Text = Label1.Text & " cos " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Tan(displayText.Text)
            Label1.Text = Label1.Text & " tan " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
#End Region
#Region "and, or, not, xor"

    ''' <summary>
    ''' Calculate runs before reset_SignBits because it still needs the previous flag, and andBit is
    ''' raised only after the reset. This way "6 and 3 =" yields 2.
    ''' </summary>
    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            andBit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " and "
        End If
    End Sub

    ''' <summary>
    ''' Follows the same order as the and key so that chained or operations fold left to right.
    ''' </summary>
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            orBit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " or "
        End If
    End Sub

    ''' <summary>
    ''' The not key works on the display alone. It rounds the value, takes the bitwise complement of
    ''' that whole number and writes it straight into variable1, so Not 5 gives -6. It calls neither
    ''' Calculate nor reset_SignBits, so any raised flag stays raised.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        If displayText.Text.Length <> 0 Then
            variable1 = displayText.Text
            variable1 = Not Math.Round(variable1)
            displayText.Text = variable1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " not "
            Label1.Text = Label1.Text & displayText.Text
        End If
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            xorBit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " xor "
        End If
    End Sub
#End Region
#Region "constants"
    ''' <summary>
    ''' znak runs before the constant is written, so after a finished "=" line the tape restarts
    ''' from the display, which by then already holds PI.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        displayText.Text = Math.PI
        sign_Indicator = 1
        znak()
        Label1.Text = Label1.Text & "PI = "
        Label1.Text = Label1.Text & Math.PI
    End Sub
#End Region
#Region "function's buttons"
    ''' <summary>
    ''' Math.Ceiling rounds toward positive infinity, so -2.5 gives -2, and the result is appended
    ''' after the old number on the tape.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        Dim number As Double
        If displayText.Text.Length <> 0 Then
            number = displayText.Text
            displayText.Text = Math.Ceiling(number)
            Label1.Text = Label1.Text & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        Dim number As Double
        If displayText.Text.Length <> 0 Then
            number = displayText.Text
            ' Unlike the ceiling key, this replaces the old number at the tape's end, so a tail of
            ' "2.6" becomes "3"; halves round to even.
            Label1.Text = Label1.Text.Remove(Label1.Text.Length - displayText.Text.Length, displayText.Text.Length)
            displayText.Text = Math.Round(number)
            Label1.Text = Label1.Text & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If displayText.Text.Length <> 0 Then
            ' Both logarithm keys give negative infinity for 0 and NaN for a negative display.
            displayText.Text = Math.Log10(displayText.Text)
            Label1.Text = Label1.Text & "Log10" & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Log(displayText.Text)
            Label1.Text = Label1.Text & " in " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Sinh(displayText.Text)
            Label1.Text = Label1.Text & " Sinh " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Cosh(displayText.Text)
            Label1.Text = Label1.Text & " Cosh " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Tanh(displayText.Text)
            Label1.Text = Label1.Text & " Tanh " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        If displayText.Text.Length <> 0 Then
            ' Asin and Acos return NaN for values outside -1 to 1, and their results are in
            ' radians.
            displayText.Text = Math.Asin(displayText.Text)
            Label1.Text = Label1.Text & " Asin " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Acos(displayText.Text)
            Label1.Text = Label1.Text & " Acos " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click
        If displayText.Text.Length <> 0 Then
            displayText.Text = Math.Atan(displayText.Text)
            Label1.Text = Label1.Text & " Atan " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        Dim number As Double
        If displayText.Text.Length <> 0 Then
            number = displayText.Text
            ' Floor rounds downward, so -2.5 gives -3, while the Truncate key below drops the
            ' fraction and gives -2.
            displayText.Text = Math.Floor(number)
            Label1.Text = Label1.Text & " Floor " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        Dim number As Double
        If displayText.Text.Length <> 0 Then
            number = displayText.Text
            displayText.Text = Math.Truncate(number)
            Label1.Text = Label1.Text & " Truncate " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
#End Region
    ''' <summary>
    ''' Unlike the PI key, this key does not call znak, so the constant is only appended to the
    ''' tape.
    ''' </summary>
    Private Sub Button45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button45.Click
        displayText.Text = Math.E
        Label1.Text = Label1.Text & "E=" & Math.E
        sign_Indicator = 1
    End Sub
#Region "perm and comb"

    ''' <summary>
    ''' The operand before nCr becomes n and the number entered after it becomes r when Calculate
    ''' later folds them.
    ''' </summary>
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            combBit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " nCr "
        End If
    End Sub

    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button41.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            permBit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " nPI "
        End If
    End Sub

    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click
        Dim number As Double
        If displayText.Text.Length <> 0 Then
            number = displayText.Text
            ' Factorial of the displayed value, with the same rules for fractions and negatives as
            ' Factorial itself.
            displayText.Text = Factorial(number)
            Label1.Text = Label1.Text & " x! " & displayText.Text
        End If
        sign_Indicator = 1
    End Sub
#End Region
#Region "memory"
    ''' <summary>
    ''' Memory store takes the display only while the memory is empty (0). A filled memory keeps its
    ''' value, and in either case the memory is then shown on the display.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        If displayText.Text.Length <> 0 Then
            If memoryVariable = 0 Then
                memoryVariable = displayText.Text
            End If
        End If
        sign_Indicator = 1
        displayText.Text = memoryVariable
    End Sub
    '  Memory add
    Private Sub Button42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button42.Click
        ' Memory add and subtract act only on a non-zero memory, so with an empty memory they just
        ' show 0.
        If memoryVariable <> 0 Then
            ' Adds the number on the display to the memory.
            memoryVariable += displayText.Text
        End If
        sign_Indicator = 1
        displayText.Text = memoryVariable
    End Sub
    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click
        If memoryVariable <> 0 Then
            ' Subtracts the number on the display from the memory.
            memoryVariable -= displayText.Text
        End If
        sign_Indicator = 1
        displayText.Text = memoryVariable
    End Sub
#End Region
#Region "operators"
    ''' <summary>
    ''' Called just before an operator or a constant is written into Label1. When the last
    ''' calculation was finished with "=" and its result is still on the display, the tape starts
    ''' again from that result, so "12 + 7=19" followed by + reads "19 + ".
    ''' </summary>
    Private Sub znak()
        Dim i As Integer = Label1.Text.LastIndexOf("=")
        ' The comparison trims the text after the last "=", and a tape without any "=" is never
        ' restarted.
        If i >= 0 AndAlso Label1.Text.Substring(i + 1).Trim() = displayText.Text Then Label1.Text = displayText.Text
    End Sub
    ''' <summary>
    ''' Button48's rule for the binary operators: the pending operation is folded in first, then
    ''' this one waits for the next number. Operations chain left to right.
    ''' </summary>
    Private Sub operation(ByRef bit As Integer, ByVal sign As String)
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            bit = 1
            sign_Indicator = 1
            znak()
            Label1.Text = Label1.Text & " " & sign & " "
        End If
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        operation(addBit, "+")
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        operation(subBit, "-")
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        operation(multBit, "*")
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        operation(divBit, "/")
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        operation(modBit, "%")
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        operation(powerBit, "^")
    End Sub
    ''' <summary>
    ''' "=": finishes the pending operation, shows the result, writes "=" and the result after the
    ''' tape and records that line in the journal.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If displayText.Text.Length <> 0 Then
            Calculate()
            reset_SignBits()
            sign_Indicator = 1
            ' The tape line is written after Calculate so it holds the final value, for example
            ' "12 + 7=19"; znak later detects this trailing "=19".
            Label1.Text = Label1.Text & "=" & displayText.Text
            ' Each finished line, ending in a newline, is added to Form3.RichTextBox1.
            Form3.RichTextBox1.AppendText(Label1.Text & vbNewLine)
        End If
    End Sub
    ''' <summary>C: clears the display, the tape and the pending operation.</summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        displayText.Text = ""
        Label1.Text = ""
        reset_SignBits()
        variable1 = 0
        sign_Indicator = 0
    End Sub
    ''' <summary>±: negates the number on the display; the tape's tail follows it.</summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If displayText.Text.Length <> 0 And Not displayText.Text = Button12.Text Then
            ' The tape's tail is cut only when it ends with the displayed text, so "3 + 5" with
            ' display "5" becomes "3 + -5"; otherwise the negated number is just appended.
            If Label1.Text.EndsWith(displayText.Text) Then Label1.Text = Label1.Text.Remove(Label1.Text.Length - displayText.Text.Length)
            displayText.Text = -displayText.Text
            Label1.Text &= displayText.Text
            ' The negated number is the one being entered: further digits extend it.
            sign_Indicator = 0
            numberEntered = 1
        End If
    End Sub
    ''' <summary>←: drops the last character of the display and of the tape.</summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        If displayText.Text.Length <> 0 Then
            ' If this empties the display, the operator keys and "=" ignore clicks until something
            ' is entered, because each checks for a non-empty display.
            displayText.Text = displayText.Text.Remove(displayText.Text.Length - 1)
            If Label1.Text.Length <> 0 Then Label1.Text = Label1.Text.Remove(Label1.Text.Length - 1)
        End If
    End Sub
#End Region
End Class

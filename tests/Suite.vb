''' <summary>
''' What the tests share: a clean registry key for the suite, a way to raise a control's event as
''' Windows Forms does, and a closer for the message boxes the programs show.
''' </summary>
Public Module Suite
    Public Const Key As String = "HKEY_CURRENT_USER\Software\velrivan.5.x"

    ''' <summary>
    ''' Empties the suite's key and sets the values every program checks at start, written through at
    ''' once (as every value set with Stored) so that a program started next reads them.
    ''' </summary>
    Public Sub Fresh(Optional language As String = "en.lng", Optional reg As String = "1")
        Registry.CurrentUser.DeleteSubKeyTree("Software\velrivan.5.x", False)
        If language IsNot Nothing Then Stored("Language", "Language", language)
        If reg IsNot Nothing Then Stored("reg", "reg", reg)
    End Sub

    Public Sub Stored(path As String, name As String, value As Object)
        Using k = Registry.CurrentUser.CreateSubKey("Software\velrivan.5.x\" & path)
            k.SetValue(name, value)
            k.Flush()
        End Using
    End Sub

    ''' <summary>A new window of T, shown as the program shows it, its message boxes answered.</summary>
    Public Function Shown(Of T As {Form, New})() As T
        Dim f As New T
        Answering(Sub() f.Show())
        Return f
    End Function

    Public Function Value(path As String, name As String) As Object
        Return Registry.GetValue(Key & "\" & path, name, Nothing)
    End Function

    Public Function Lines(language As String) As String()
        Return IO.File.ReadAllLines(Application.StartupPath & "\Language\" & language, Text.Encoding.Unicode)
    End Function

    ''' <summary>Pumps messages until done holds or the given seconds pass.</summary>
    Public Function Until(done As Func(Of Boolean), Optional seconds As Integer = 3) As Boolean
        Dim stopAt = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < stopAt
            Pump(20)
        End While
        Return done()
    End Function

    ''' <summary>Calls a control's protected On… method, which raises the event to its handlers.</summary>
    Public Sub Raise(target As Object, method As String, args As EventArgs)
        Dim t As Type = target.GetType()
        Dim m As Reflection.MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        m.Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Runs action; every message box or dialog it opens is answered with answer, and the texts of
    ''' the message boxes are returned, one line per box, with the message of any exception its
    ''' event handlers let out.
    ''' </summary>
    Public Function Answering(action As Action, Optional answer As DialogResult = DialogResult.OK) As String
        Dim seen As New Text.StringBuilder
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       seen.AppendLine(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                                   End If
                                   ' Message boxes and the common dialogs are Windows Forms' own forms.
                                   If f.GetType().Assembly Is GetType(Form).Assembly Then f.DialogResult = answer
                               Next
                           End Sub
        ' An exception out of an event handler would show Windows Forms' error dialog; it is told as
        ' a box too.
        Dim failed As Threading.ThreadExceptionEventHandler = Sub(sender, e) seen.AppendLine(e.Exception.Message)
        AddHandler Application.ThreadException, failed
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            RemoveHandler Application.ThreadException, failed
        End Try
        Return seen.ToString()
    End Function

    ''' <summary>Paints each form as Windows does when desktop composition is off.</summary>
    Public Sub PaintedWithoutComposition(ParamArray forms As Form())
        Environment.SetEnvironmentVariable("DWM_COMPOSITION", "0")
        Try
            For Each f In forms
                Using g = f.CreateGraphics()
                    Raise(f, "OnPaint", New PaintEventArgs(g, f.ClientRectangle))
                End Using
            Next
        Finally
            Environment.SetEnvironmentVariable("DWM_COMPOSITION", Nothing)
        End Try
    End Sub

    ''' <summary>Lets the form's queued messages (Load, timers, paint) run.</summary>
    Public Sub Pump(Optional ms As Integer = 50)
        Dim stopAt = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < stopAt
    End Sub
End Module

Public Module Processes
    ''' <summary>
    ''' Waits up to ten seconds for a process started from that exe (under Mono every managed
    ''' process is named mono-sgen, so its command line tells), ends every one found, and tells
    ''' whether one appeared.
    ''' </summary>
    Public Function Appeared(exe As String) As Boolean
        Dim stopAt = Now.AddSeconds(10)
        Do
            Dim found = Process.GetProcesses().Where(Function(p) CommandLine(p.Id).Contains("/" & exe & ChrW(0))).ToArray()
            If found.Length > 0 Then
                For Each p In found
                    Try
                        p.Kill()
                    Catch ex As InvalidOperationException
                    End Try
                Next
                Return True
            End If
            Threading.Thread.Sleep(100)
        Loop While Now < stopAt
        Return False
    End Function

    ''' <summary>
    ''' Runs a program of the suite as a user starts it and waits for it to end, pressing Enter in each
    ''' window it shows under its own title (its message boxes). Returns the exit code.
    ''' </summary>
    Public Function RunToEnd(exe As String, Optional arguments As String = "") As Integer
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & Application.StartupPath & "/" & exe & """ " & arguments) With {.UseShellExecute = False})
        Dim title = IO.Path.GetFileNameWithoutExtension(exe)
        Dim stopAt = Now.AddSeconds(30)
        While Not p.WaitForExit(500) AndAlso Now < stopAt
            Process.Start("sh", "-c ""for w in $(xdotool search --onlyvisible --name '^" & title & "$'); do xdotool windowfocus $w key Return; done"" 2>/dev/null").WaitForExit()
        End While
        If Not p.HasExited Then p.Kill()
        p.WaitForExit()
        Return p.ExitCode
    End Function

    Private Function CommandLine(id As Integer) As String
        Try
            Return IO.File.ReadAllText("/proc/" & id & "/cmdline")
        Catch ex As IO.IOException
            Return ""
        End Try
    End Function
End Module

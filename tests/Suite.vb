Imports Microsoft.Win32

''' <summary>
''' What the tests share: a clean registry key for the suite, a way to raise a control's event as
''' Windows Forms does, and a closer for the message boxes the programs show.
''' </summary>
Public Module Suite
    Public Const Key As String = "HKEY_CURRENT_USER\Software\velrivan.5.x"

    ''' <summary>Empties the suite's key and sets the values every program checks at start.</summary>
    Public Sub Fresh(Optional language As String = "en.lng", Optional reg As String = "1")
        Registry.CurrentUser.DeleteSubKeyTree("Software\velrivan.5.x", False)
        If language IsNot Nothing Then Registry.SetValue(Key & "\Language", "Language", language)
        If reg IsNot Nothing Then Registry.SetValue(Key & "\reg", "reg", reg)
    End Sub

    Public Function Value(path As String, name As String) As Object
        Return Registry.GetValue(Key & "\" & path, name, Nothing)
    End Function

    Public Function Lines(language As String) As String()
        Return IO.File.ReadAllLines(Application.StartupPath & "\Language\" & language, Text.Encoding.Unicode)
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
    ''' Runs action; every message box it opens is answered with answer and its text is returned,
    ''' one line per box.
    ''' </summary>
    Public Function Answering(action As Action, Optional answer As DialogResult = DialogResult.OK) As String
        Dim seen As New Text.StringBuilder
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       seen.AppendLine(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                                       f.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen.ToString()
    End Function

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

    Private Function CommandLine(id As Integer) As String
        Try
            Return IO.File.ReadAllText("/proc/" & id & "/cmdline")
        Catch ex As IO.IOException
            Return ""
        End Try
    End Function
End Module

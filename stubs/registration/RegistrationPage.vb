''' <summary>
''' Stand-in for the one browser-engine event that primary window waits for. On Windows the engine
''' raises WebBrowser1.DocumentCompleted once the registration page (or an error page) has loaded;
''' Mono's WebBrowser has no engine, so this program opens primary window's Form1 and raises that
''' event on it, and primary window's own handler marks the user registered (reg\reg = 1).
''' </summary>
Module RegistrationPage
    Sub Main()
        Dim window As New primary_window.Form1
        window.Show()
        Dim raise = GetType(WebBrowser).GetMethod("OnDocumentCompleted", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        raise.Invoke(window.WebBrowser1, New Object() {New WebBrowserDocumentCompletedEventArgs(window.WebBrowser1.Url)})
        Application.Run(window)
    End Sub
End Module

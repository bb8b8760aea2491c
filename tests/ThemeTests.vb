''' <summary>File themes velrivan, run as the shell runs it with a .velrivan file as its argument.</summary>
Public Class ThemeTests
    ''' <summary>
    ''' The installer is expected to put the package's files here. The folder is deleted before the
    ''' first test so files from an earlier run cannot pass the checks.
    ''' </summary>
    Private ReadOnly AppData As String = IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".config", "File themes velrivan", "File themes velrivan", "5.0.0.0")

    ''' <summary>
    ''' These are the lines of the /main part, in order and joined with CRLF. The tests read them
    ''' back by position: 0 to 3 for the sizes, 7 for the font, 10 and 11 for the colors, 17, 21, 24
    ''' and 25, and last "0,05".
    ''' </summary>
    Private Shared ReadOnly Main As String() = {"800", "400", "300", "410", "1", "5", "Arial", "Tahoma", "12", "10", "-16776961", "-65536", "1", "0", "1", "0", "1", "2", "0", "1", "White", "Blue", "0", "1", "-256", "-16777216", "main.png", "1", "0,05"}

    ''' <summary>A theme package as Setting velrivan exports it, with or without its three images.</summary>
    Private Function Theme(withImages As Boolean) As String
        ' The extension makes the path look like a package the shell would pass.
        Dim file = IO.Path.GetTempFileName() & ".velrivan"
        Using p = Package.Open(file, IO.FileMode.Create)
            ' Each key is a part URI, and its bytes are written unchanged as that part's content.
            Dim parts As New Dictionary(Of String, Byte()) From {
                {"/main", Text.Encoding.UTF8.GetBytes(String.Join(vbCrLf, Main))},
                {"/buttonPoz", Text.Encoding.UTF8.GetBytes("1 2")}, {"/buttonSize", Text.Encoding.UTF8.GetBytes("3 4")},
                {"/displaylocation", Text.Encoding.UTF8.GetBytes("5 6")}, {"/displaySize", Text.Encoding.UTF8.GetBytes("7 8")}}
            If withImages Then
                For Each name In {"/imageButton.png", "/imageDisplay.png", "/imageForm.png"}
                    ' All three images are the same file, so the checks look only at names and
                    ' paths, not at image content.
                    parts.Add(name, IO.File.ReadAllBytes(Application.StartupPath & "/menu image/IL1.png"))
                Next
            End If
            For Each part In parts
                Using s = p.CreatePart(New Uri(part.Key, UriKind.Relative), "application/zip").GetStream()
                    s.Write(part.Value, 0, part.Value.Length)
                End Using
            Next
        End Using
        Return file
    End Function

    <Fact>
    Public Sub InstallingAThemeWritesItsSettingsAndMovesItsFiles()
        Fresh()
        If IO.Directory.Exists(AppData) Then IO.Directory.Delete(AppData, True)
        ' The path is quoted in case it contains spaces. RunToEnd presses Enter in any message
        ' box, and the exit code must be 0.
        Assert.Equal(0, RunToEnd("File themes velrivan.exe", """" & Theme(True) & """"))
        Assert.Equal({"800", "400", "300", "410"}, {"fullX", "fullY", "NormX", "NormY"}.Select(Function(n) Value("form\size", n)).ToArray())
        Assert.Equal("Tahoma", Value("form", "button font name 2"))
        Assert.Equal(-16776961, Value("form", "color button"))
        Assert.Equal(-65536, Value("form", "Color display"))
        Assert.Equal("2", Value("form", "Running the program"))
        Assert.Equal("Blue", Value("setting", "glow"))
        Assert.Equal(-256, Value("Context Menu", "color"))
        Assert.Equal(-16777216, Value("Context Menu", "fore color"))
        Assert.Equal(1, Value("form", "style button"))
        ' The package gives "0,05" but the registry is expected to hold "0.05".
        Assert.Equal("0.05", Value("form", "animation speed opacity"))
        ' Each part is expected to become a file in AppData, named without its leading slash.
        Assert.Equal("5 6", IO.File.ReadAllText(IO.Path.Combine(AppData, "displaylocation")))
        Assert.Equal(AppData, Value("form", "path folder setting PL"))
        Assert.Equal(AppData & "\imageDisplay.png", Value("form", "path images"))
        Assert.Equal(AppData & "\imageButton.png", Value("form", "path image button"))
        Assert.Equal("imageForm.png", Value("form", "image form"))
        Assert.True(IO.File.Exists(IO.Path.Combine(AppData, "imageForm.png")))
        Assert.False(IO.File.Exists("/windows/temp/Themes.velrivan"))
    End Sub

    <Fact>
    Public Sub AThemeWithoutImagesLeavesTheImagePathsEmpty()
        Fresh()
        Assert.Equal(0, RunToEnd("File themes velrivan.exe", """" & Theme(False) & """"))
        ' With no image parts, both paths are empty and "image form" takes "main.png" from Main.
        Assert.Equal("", Value("form", "path images"))
        Assert.Equal("", Value("form", "path image button"))
        Assert.Equal("main.png", Value("form", "image form"))
        Assert.Equal("3 4", IO.File.ReadAllText(IO.Path.Combine(AppData, "buttonSize")))
    End Sub

    <Fact>
    Public Sub WithoutAThemeFileItOnlyRecordsItsVersion()
        Fresh()
        Assert.Equal(0, RunToEnd("File themes velrivan.exe"))
        ' Fresh cleared the key, so "image form" stays absent when no package is given.
        Assert.NotNull(Value("other", "ver Themes"))
        Assert.Null(Value("form", "image form"))
    End Sub
End Class

' Imports a theme file named on the command line into the settings of the velrivan program.
' Form1_Load copies the theme into the Windows temp folder and opens it as an Open Packaging (zip)
' package, using ExtractFromPackage and CopyStream to write known parts out as loose files. It
' then copies the lines of the "main" part into registry values under
' HKEY_CURRENT_USER\Software\velrivan.5.x and moves the extracted layout files and images into the
' user's application data folder. The current directory is shared state: extraction writes
' relative to it, so it must point at the temp folder before any part is extracted. Message text
' comes from a language file that the constructor reads, and each message is chosen by its line
' index.
Imports System.IO, System.IO.Packaging '必要

Imports System.Text

Public Class Form1

    ''' <summary>
    ''' Holds the language file one line per entry. Messages are picked by fixed index, such as
    ''' lines(230) and lines(213), so the file needs at least 231 lines or the lookup throws.
    ''' </summary>
    Dim lines() As String
    Public Sub New()

        ' Registry.GetValue falls back to "en.lng" only when the key exists but has no "Language"
        ' value. If the key itself is missing it returns Nothing, the path ends at the folder, and
        ' the read throws here, before the Try in Form1_Load can catch it. The file is read as
        ' UTF-16 (Encoding.Unicode).
        lines = File.ReadAllLines(Application.StartupPath & "\Language\" & My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Language", "Language", "en.lng"), Encoding.Unicode)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Runs the whole import once and then exits the application, so the form serves only as a host
    ''' for the import. Any exception in the Try block shows its message and closes the form.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            '/*****************************************************************

            '''''Save value register''''''

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\other", "ver Themes", Application.ProductVersion)

            '/*****************************************************************

            'if not command line parameters

            Dim count As Integer = Environment.GetCommandLineArgs.Length

            ' GetCommandLineArgs includes the executable path, so a count of 1 means no theme path
            ' was given. My.Application.CommandLineArgs leaves the executable out, so its index 0
            ' below is the first real argument.
            If count = 1 Then
                Application.Exit()
                Exit Sub
            End If

            '/*****************************************************************

            'delete folder Temp if files exists

            ' The temp paths below have no drive, so the current directory is moved to the system
            ' drive first; the theme's own path is made full while the start directory still holds.
            Dim themeFile As String = Path.GetFullPath(My.Application.CommandLineArgs(0))
            ' With SystemDrive = "C:", this gives "C:\", so every "\windows\temp\..." path below
            ' resolves to C:\windows\temp.
            Directory.SetCurrentDirectory(Environment.GetEnvironmentVariable("SystemDrive") & "\")

            ' Leftovers from an earlier run are removed first. File.Copy below does not overwrite,
            ' so an old Themes.velrivan would make it throw. ExtractFromPackage writes only the
            ' parts that exist, so a stale part file would otherwise be moved into place as if it
            ' came from this theme.
            If File.Exists("\windows\temp\Themes.velrivan") Then
                File.Delete("\windows\temp\Themes.velrivan")
            End If
            If File.Exists("\windows\temp\buttonPoz") Then
                File.Delete("\windows\temp\buttonPoz")
            End If

            If File.Exists("\windows\temp\main") Then
                File.Delete("\windows\temp\main")
            End If
            If File.Exists("\windows\temp\buttonSize") Then
                File.Delete("\windows\temp\buttonSize")
            End If
            If File.Exists("\windows\temp\displaylocation") Then
                File.Delete("\windows\temp\displaylocation")
            End If

            If File.Exists("\windows\temp\displaySize") Then
                File.Delete("\windows\temp\displaySize")
            End If

            If File.Exists("\windows\temp\imageButton.png") Then
                File.Delete("\windows\temp\imageButton.png")
            End If
            If File.Exists("\windows\temp\imageDisplay.png") Then
                File.Delete("\windows\temp\imageDisplay.png")
            End If
            If File.Exists("\windows\temp\imageForm.png") Then
                File.Delete("\windows\temp\imageForm.png")
            End If

            '/*****************************************************************
            'if calculator aero is run then setup is exit

            If IsProcessRunning("madly calculator aero") = True Then
                MsgBox(lines(230), MsgBoxStyle.Information)
                Me.Close()
                Exit Sub
            End If

            '/*****************************************************************

            'ISSET VALUE REG - VERIFY

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", "")

            ' These three values are blanked together, and each is set again below only when the
            ' matching image part is present. A theme without images therefore leaves them empty
            ' instead of pointing at an earlier theme's files.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", "")

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", "")

            '/*****************************************************************

            'Create file Temp themes

            File.Copy(themeFile, "\windows\temp\Themes.velrivan")

            '/*****************************************************************
            'set current directory
            System.IO.Directory.SetCurrentDirectory("\windows\temp")

            '/*****************************************************************
            'create file file extract ..

            System.IO.Directory.SetCurrentDirectory("\windows\temp")

            ' This is a relative name, so it resolves inside the temp folder because of the
            ' SetCurrentDirectory call just above.
            Dim strDiskStorageFile As String = "Themes.velrivan"

            ' Each call opens the package again and closes it afterwards. Part names are absolute
            ' package URIs with a leading "/". A part the theme does not contain is skipped and no
            ' file is written.
            ExtractFromPackage("/main", strDiskStorageFile)

            ExtractFromPackage("/buttonPoz", strDiskStorageFile)

            ExtractFromPackage("/buttonSize", strDiskStorageFile)

            ExtractFromPackage("/displaylocation", strDiskStorageFile)

            ExtractFromPackage("/displaySize", strDiskStorageFile)

            ExtractFromPackage("/imageButton.png", strDiskStorageFile)

            ExtractFromPackage("/imageDisplay.png", strDiskStorageFile)

            ExtractFromPackage("/imageForm.png", strDiskStorageFile)

            '/*****************************************************************

            'file Themes in Temp - import

            Dim theme() As String = File.ReadAllLines("\windows\temp\main")

            ' "main" holds one value per line, and indexes 0 to 28 map to fixed registry names. If
            ' the file has fewer than 29 lines, an IndexOutOfRangeException is caught by the Catch
            ' below, and the values written before it stay in the registry.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", theme(0))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullY", theme(1))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", theme(2))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", theme(3))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", theme(4))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", theme(5))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", theme(6))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", theme(7))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", theme(8))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", theme(9))

            ' With RegistryValueKind.DWord, the text of the line must convert to a 32-bit integer,
            ' such as a numeric color value. Otherwise SetValue throws and the import stops here.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", theme(10), Microsoft.Win32.RegistryValueKind.DWord)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", theme(11), Microsoft.Win32.RegistryValueKind.DWord)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", theme(12))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", theme(13))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", theme(14))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Form XY", theme(15))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", theme(16))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Running the program", theme(17))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "size button", theme(18))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", theme(19))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "forecolor", theme(20))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "glow", theme(21))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", theme(22))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", theme(23))

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "color", theme(24), Microsoft.Win32.RegistryValueKind.DWord)

            'Fore color ContextMenu
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "fore color", theme(25), Microsoft.Win32.RegistryValueKind.DWord)
            'image form
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", theme(26))
            'style button
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", theme(27), Microsoft.Win32.RegistryValueKind.DWord)
            'animation speed opacity 

            Dim ret As String = theme(28)

            ' DecimalSeparator returns the current culture's decimal separator. Both "." and "," are mapped
            ' to it. For example, "0.05" becomes "0,05" under a comma culture.
            ret = ret.Replace(".", DecimalSeparator)
            ret = ret.Replace(",", DecimalSeparator)

            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", ret)

            '/*****************************************************************

            'delete file in Application Data velrivan

            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonPoz") Then

                ' File.Move below throws when the destination already exists, so the previous
                ' theme's copies are deleted first. imageForm.png is handled separately further
                ' down.
                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonPoz")

            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonSize") Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonSize")

            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaylocation") Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaylocation")

            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaySize") Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaySize")

            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageButton.png") Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageButton.png")

            End If
            If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageDisplay.png") Then

                File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageDisplay.png")

            End If

            '/*****************************************************************
            'copy file form Temp in Application Data Themes
            'buttonPoz
            If File.Exists("\windows\temp\buttonPoz") Then

                File.Move("\windows\temp\buttonPoz", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonPoz")

            End If
            'buttonSize
            If File.Exists("\windows\temp\buttonSize") Then

                File.Move("\windows\temp\buttonSize", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\buttonSize")
                ' The same folder value is written by each of the three layout-file moves, so it
                ' is set when at least one of them was in the theme.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)

            End If
            'displaylocation
            If File.Exists("\windows\temp\displaylocation") Then

                File.Move("\windows\temp\displaylocation", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaylocation")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)

            End If
            'displaySize
            If File.Exists("\windows\temp\displaySize") Then

                File.Move("\windows\temp\displaySize", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\displaySize")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)

            End If
            'imageDisplay.png
            If File.Exists("\windows\temp\imageDisplay.png") Then

                File.Move("\windows\temp\imageDisplay.png", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageDisplay.png")
                ' Unlike "image form", this value and "path image button" store the full path of
                ' the moved file.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageDisplay.png")

            End If
            'imageButton.png
            If File.Exists("\windows\temp\imageButton.png") Then

                File.Move("\windows\temp\imageButton.png", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageButton.png")
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageButton.png")

            End If
            'imageForm.png
            If File.Exists("\windows\temp\imageForm.png") Then

                ' imageForm.png was not in the earlier deletion list, so it is deleted here to let
                ' the move succeed.
                If File.Exists(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageForm.png") Then
                    File.Delete(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageForm.png")
                End If
                File.Move("\windows\temp\imageForm.png", My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\imageForm.png")
                ' This overwrites the value taken from theme(26) above with the bare file name,
                ' not a full path.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", "imageForm.png")


            End If

            '/*****************************************************************

            'delete temp Themes 
            File.Delete("\windows\temp\Themes.velrivan")

            'delete temp main
            File.Delete("\windows\temp\main")

            MsgBox(lines(213))

            Application.Exit()
            '/*****************************************************************
        Catch ex As Exception

            ' Because the import stops at the failing step, temp files may be left behind. The
            ' deletion block at the start of the next run removes them.
            MsgBox(ex.Message)
            Me.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Finds the current culture's decimal separator by formatting the number 0.5 as a string. For
    ''' example, "0,5" has length 3, so Mid("0,5", 2, 1) returns ",". This works for a one-character
    ''' separator after a single leading digit.
    ''' </summary>
    Public Function DecimalSeparator() As String
        Dim separator As String = 0.5

        separator = Mid(separator, 2, Len(separator) - 2)

        Return separator

    End Function
    ''' <summary>
    ''' Returns True on the first process whose name starts with the given text. ProcessName has no
    ''' ".exe", and StartsWith here is case-sensitive.
    ''' </summary>
    Function IsProcessRunning(ByVal name As String) As Boolean

        ' check to see if a process is running
        For Each clsProcess As Process In Process.GetProcesses()
            If clsProcess.ProcessName.StartsWith(name) Then
                Return True
            End If
        Next

        Return False
    End Function
    ''' <summary>
    ''' filepath is both the part URI (for example "/main") and, without its slash, the output file
    ''' name in the current directory.
    ''' </summary>
    Private Sub ExtractFromPackage(ByVal filepath As String, ByVal zipFilepath As String)
        Dim resourceUri As New Uri(filepath, UriKind.Relative)

        ' Zip パッケージを開く
        Using zip As Package = Package.Open(zipFilepath, FileMode.Open)
            If zip.PartExists(resourceUri) Then
                ' リソースを確認する
                Dim extractFile As PackagePart = zip.GetPart(resourceUri)
                ' Substring(1) turns "/main" into "main". FileMode.Create overwrites an existing
                ' file of that name.
                Using fs As New FileStream(filepath.Substring(1), FileMode.Create, FileAccess.Write)
                    ' ファイルの作成
                    CopyStream(extractFile.GetStream(), fs)
                End Using
            End If
        End Using
    End Sub
    Private Sub CopyStream(ByVal source As Stream, ByVal target As Stream)
        ' VB array bounds are inclusive, so this buffer has 4097 bytes, but each read asks for at
        ' most 4096.
        Dim buff(4096) As Byte
        Dim bytesRead As Integer = 0
        bytesRead = source.Read(buff, 0, 4096)
        ' Read returns 0 only at the end of the stream, so the loop copies parts of any size in
        ' chunks. Each write uses bytesRead, because the last read may be shorter than the buffer.
        While bytesRead > 0
            target.Write(buff, 0, bytesRead)
            bytesRead = source.Read(buff, 0, 4096)
        End While
    End Sub
End Class

' Packs the application's current appearance settings into a single .velrivan archive at a place
' the user chooses. The click handler first gathers files into a scratch folder under the Windows
' temp directory: the layout files from a folder named in the registry, and up to three images. It
' then writes a fixed-order list of registry values to a text file beside them. Each gathered file
' is copied into a System.IO.Packaging zip package. Only after the package is closed does the user
' pick a save location, and the finished archive is moved there. The paths have no drive letter,
' so they resolve against the root of the current drive.
Imports System.IO
Imports System.IO.Packaging
Imports System.Drawing.Imaging
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports the current look as one theme file. Layout files and images go into a temp folder,
    ''' registry values go into "main", all of it is packed into madly.velrivan, and that file is moved
    ''' to where the user chooses.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' The old folder is removed first because File.Copy below does not overwrite. A file left
        ' from an earlier export would make the copy throw. The current directory is its parent,
        ' since a folder that is the current directory cannot be removed.
        If Directory.Exists("\windows\temp\velriVanT") Then Directory.Delete("\windows\temp\velriVanT", True)
        Directory.CreateDirectory("\windows\temp\velriVanT")
        Directory.SetCurrentDirectory("\windows\temp")

        ' Scratch folder for every file that goes into the package. It is empty at this point
        ' because it was just recreated.
        Dim pathFolder As String = "\windows\temp\velriVanT"
        ' GetValue returns Nothing when the key or value is absent, and Len of a Nothing string is
        ' 0, so a missing setting skips the copy block. The value is a folder that should hold the
        ' four layout files, each copied under its own name. A file missing from that folder is
        ' left out without error.
        Dim regpath As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path folder setting PL", Nothing)
        If Len(regpath) <> 0 Then
            If File.Exists(regpath + "\buttonPoz") Then File.Copy(regpath + "\buttonPoz", pathFolder + "\buttonPoz")
            If File.Exists(regpath + "\buttonSize") Then File.Copy(regpath + "\buttonSize", pathFolder + "\buttonSize")
            If File.Exists(regpath + "\displaylocation") Then File.Copy(regpath + "\displaylocation", pathFolder + "\displaylocation")
            If File.Exists(regpath + "\displaySize") Then File.Copy(regpath + "\displaySize", pathFolder + "\displaySize")
        End If
        ' Each image setting is a full file path, not a folder. Whatever the real extension, the
        ' copy gets a fixed .png name, so the package always uses the same three part names.
        Dim imageButton As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", Nothing)
        If Len(imageButton) <> 0 Then
            If File.Exists(imageButton) Then File.Copy(imageButton, pathFolder + "\imageButton.png")
        End If
        Dim imageDisplay As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", Nothing)
        If Len(imageDisplay) <> 0 Then
            If File.Exists(imageDisplay) Then File.Copy(imageDisplay, pathFolder + "\imageDisplay.png")
        End If
        Dim imageForm As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", Nothing)
        If Len(imageForm) <> 0 Then
            If File.Exists(imageForm) Then File.Copy(imageForm, pathFolder + "\imageForm.png")
        End If
        'main setting
        Dim mainFile As New IO.StreamWriter(pathFolder + "\main")
        ' main has no keys, so a value is known only by its line: 29 lines, from fullX down to
        ' animation speed opacity. WriteLine of a Nothing value writes an empty line, so a missing
        ' registry value still keeps its slot and later lines do not shift. Adding, removing or
        ' reordering a value changes the position of every value after it.
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullX", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "fullY", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormX", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form\size", "NormY", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation setting", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button font name 2", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button size 2", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "color button", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Color display", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display2", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form Notify Icon", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "form top most", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Form XY", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "mouse move", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "Running the program", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "size button", Nothing))
        ' Values from the Context Menu and setting subkeys sit among the form values at fixed
        ' positions, here and again at color and fore color below.
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "velrivan.ContextMenu", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "forecolor", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\setting", "glow", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "button image setting", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "display image setting", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "color", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\Context Menu", "fore color", Nothing))
        ' The image form path goes into main as text as well as being copied as imageForm.png. It
        ' must be read here, before the registry value is emptied below.
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "style button", Nothing))
        mainFile.WriteLine(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "animation speed opacity", Nothing))
        ' Closing flushes the writer, so main is complete on disk before it is read back into the
        ' package.
        mainFile.Close()
        'очистка куча
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path image button", "")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "path images", "")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\velrivan.5.x\form", "image form", "")
        'end save
        Dim zipFilename As String = System.IO.Path.Combine("\windows\temp", "madly.velrivan")
        ' FileMode.Create replaces any madly.velrivan left from an earlier export, for example one left
        ' when the save dialog was cancelled.
        Dim themePackage As ZipPackage = Package.Open(zipFilename, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)

        If IO.File.Exists("\Windows\Temp\velriVanT\buttonPoz") Then
            ' Each part takes the name of its temp file as its URI, with the same content type and
            ' no compression. A part is created only if its file exists, so a theme may lack any
            ' layout file or image. The differently cased Windows\Temp path names the same folder,
            ' because Windows paths are case-insensitive.
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/buttonPoz", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\buttonPoz")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\buttonSize") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/buttonSize", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\buttonSize")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\displaylocation") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/displaylocation", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\displaylocation")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\displaySize") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/displaySize", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\displaySize")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        ' main is always written above, so the package holds it even when every layout file and
        ' image is missing.
        If IO.File.Exists("\Windows\Temp\velriVanT\main") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/main", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\main")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\imageDisplay.png") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/imageDisplay.png", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\imageDisplay.png")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\imageButton.png") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/imageButton.png", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\imageButton.png")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        If IO.File.Exists("\Windows\Temp\velriVanT\imageForm.png") Then
            Dim PackagePart_fileone As PackagePart = themePackage.CreatePart(New Uri("/imageForm.png", UriKind.Relative), "application/zip", CompressionOption.NotCompressed)
            Dim bytes_fileone As Byte() = My.Computer.FileSystem.ReadAllBytes("\Windows\Temp\velriVanT\imageForm.png")
            PackagePart_fileone.GetStream().Write(bytes_fileone, 0, bytes_fileone.Length)
        End If
        ' Close writes the zip directory and the content types entry. Until it runs, the file on
        ' disk is not a complete archive and is still held open.
        themePackage.Close()
        Dim save As New SaveFileDialog
        save.Title = "Сохранить|save"
        save.Filter = "files themes (*.velrivan)|*.velrivan"
        save.FileName = "Themes"
        If save.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' File.Move throws when the target exists, so a file the user chose to overwrite in
            ' the dialog is deleted first.
            If File.Exists(save.FileName) Then File.Delete(save.FileName)
            ' If the dialog is cancelled, madly.velrivan and the temp folder stay in place. The next
            ' export replaces both.
            File.Move("\windows\temp\madly.velrivan", save.FileName)
            ' A failure to remove the scratch folder is ignored. The next export deletes and
            ' recreates the folder before using it.
            Try
                If Directory.Exists("\windows\temp\velriVanT") Then Directory.Delete("\windows\temp\velriVanT", True)
            Catch ex As Exception

            End Try
        End If
    End Sub

End Class

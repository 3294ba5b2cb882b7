''' <summary>
''' Folder and file helpers shared by the forms, and the photo organiser's trial and key check.
''' Paths are joined by plain concatenation, so a folder passed here ends in "/".
''' </summary>
Module subs

    ''' <summary>
    ''' Creates the folder, with any missing parents, when it does not exist yet.
    ''' </summary>
    Public Sub cd(ByVal path As String)
        If Not IO.Directory.Exists(path) Then
            IO.Directory.CreateDirectory(path)
        End If
    End Sub

    ''' <summary>
    ''' Creates the empty file dir &amp; name (an existing one is emptied) and closes it.
    ''' </summary>
    Public Sub cf(ByVal dir As String, ByVal name As String)
        IO.File.Create(dir & name).Close()
    End Sub

    ''' <summary>
    ''' The photos directly in a PhotoBook year folder: the .jpg, .png and .gif files that the
    ''' organiser imports. Any other file there, such as a system thumbnail database or a note, is
    ''' left out, since the photo screens open each file as an image.
    ''' </summary>
    Public Function photo_files(ByVal folder As String) As IO.FileInfo()
        Return New IO.DirectoryInfo(folder).GetFiles("*.*").Where(Function(f) {".JPG", ".PNG", ".GIF"}.Contains(f.Extension.ToUpper)).ToArray()
    End Function

    ''' <summary>
    ''' Hands a file or a web address to the program the desktop opens it with. On Linux, Mono's
    ''' own shell start gives up before it tries xdg-open, so xdg-open is started directly there.
    ''' An existing file or folder goes by its full path ("C:/..." would be taken for a web address).
    ''' </summary>
    Public Sub start_file(ByVal target As String)
        If IO.File.Exists(target) Or IO.Directory.Exists(target) Then target = IO.Path.GetFullPath(target)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start(New ProcessStartInfo("xdg-open", """" & target & """") With {.UseShellExecute = False})
        Else
            Process.Start(target)
        End If
    End Sub

    ''' <summary>
    ''' The photo organiser's trial and key check, in the way of Applist.check_key_icr. The trial
    ''' starts at the earliest of the folder's creation time and the last-write times of the files
    ''' directly in it; the imported photos below it keep their old dates and do not count. After
    ''' the trial a key.txt must pass the same formula as the trackers' keys; without it maxlimit
    ''' is shown, where a key can be entered.
    ''' </summary>
    Public Function check_key_photo(ByVal folder As String, ByVal key_num As Integer, ByVal key_den As Integer) As Boolean
        dts.subdir = folder
        dts.subdirkey = folder & "key/"
        cd(dts.subdirkey)
        dts.key_num = key_num
        dts.key_den = key_den
        dts.trial_days = 7
        If IO.File.Exists(Applist.dirv3 & "key/86512371420.txt") Then
            dts.trial_days = 30
        End If
        dts.app_folder = "Photo Organizer"

        Dim start_date As Date = IO.Directory.GetCreationTime(folder)
        For Each f As IO.FileInfo In New IO.DirectoryInfo(folder).GetFiles()
            If f.LastWriteTime < start_date Then
                start_date = f.LastWriteTime
            End If
        Next
        If DateDiff("d", start_date, Now) <= dts.trial_days Then
            Return True
        End If

        If IO.File.Exists(dts.subdirkey & "key.txt") Then
            Dim line1 As String = IO.File.ReadAllLines(dts.subdirkey & "key.txt").FirstOrDefault()
            If IsNumeric(line1) AndAlso line1.Length = 11 AndAlso CInt(CInt(line1.Substring(0, 5)) * key_num / key_den) = CInt(line1.Substring(5, 6)) Then
                Return True
            End If
            MsgBox("Invalid key found in key file.")
        End If
        dts.max_allowed = -1
        maxlimit.ShowDialog()
        Return dts.max_allowed = 20000
    End Function

End Module

''' <summary>
''' Windows form that copies image files from a user-chosen folder tree into the photo data
''' directory, grouped first by source folder name and then by the year of each file's last write
''' time. Button1 asks for a folder and a confirmation, copies the selected folder's own files with
''' copy_photos_top, then walks every nested subfolder with copy_photos and closes the form. Both
''' copy routines build destination paths from dir1. create_5_dir and create_time_dir add folders
''' directly under dir1.
''' </summary>
Public Class photo_folder

    Public ext1 As String

    ''' <summary>
    ''' Paths are built by plain concatenation with folder names, so this value must end with a
    ''' slash.
    ''' </summary>
    Dim dir1 As String = Applist.photo_data_dir
    ''' <summary>
    ''' Every subfolder at any depth below the selected folder, filled by Button1.
    ''' </summary>
    Public Dire() As System.IO.DirectoryInfo
    ''' <summary>
    ''' One-based position of the subfolder currently being copied.
    ''' </summary>
    Private dir_count As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        create_time_dir("000-Recycle Bin")

        If Applist.photo_first_time Then
            create_time_dir("000-Recycle Bin")
        End If

        ' Cancelling the folder dialog closes the form, but cancelling the message box leaves it
        ' open.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If MsgBox("Processing could take a few minutes depending on volume of photos and computer processing power.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim dirInfo As New System.IO.DirectoryInfo(FolderBrowserDialog1.SelectedPath())
                ' The selected folder is copied separately because GetDirectories returns only its
                ' descendants.
                copy_photos_top(dirInfo.FullName, dirInfo.Name)

                ' Each subfolder is copied under its bare Name, so same-named folders in different
                ' branches, such as A\Trip and B\Trip, merge into one destination folder.
                Dire = dirInfo.GetDirectories("*", IO.SearchOption.AllDirectories)

                For i = 0 To Dire.Count - 1
                    dir_count = i + 1
                    copy_photos(Dire(i).FullName, Dire(i).Name)
                Next

                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    Public Sub copy_photos(ByVal dir_fullname, ByVal dir_name)

        Dim dirInfo As New System.IO.DirectoryInfo(dir_fullname)
        Dim FInfo() As System.IO.FileInfo = dirInfo.GetFiles("*", IO.SearchOption.TopDirectoryOnly)
        Dim fyear As String

        If FInfo.Count > 0 Then
            ' The source-named folder is created only when the subfolder holds at least one file.
            create_time_dir(dir_name)
            For i = 0 To FInfo.Count - 1
                ' The integer year becomes text, e.g. 2019, and is used as a folder name.
                fyear = FInfo(i).LastWriteTime.Year
                ' The year folder is created before the extension test, so a folder holding only
                ' non-image files still gets year folders.
                If Not System.IO.Directory.Exists(dir1 & dir_name & "/" & fyear) Then
                    System.IO.Directory.CreateDirectory(dir1 & dir_name & "/" & fyear)
                End If

                ' Files already at the destination are skipped, so rerunning an import copies only
                ' new names. The extension test is case-insensitive but matches only .JPG, .PNG
                ' and .GIF, so .jpeg files are not copied.
                If Not System.IO.File.Exists(dir1 & dir_name & "/" & fyear & "/" & FInfo(i).Name) And (FInfo(i).Extension.ToUpper = ".JPG" Or FInfo(i).Extension.ToUpper = ".PNG" Or FInfo(i).Extension.ToUpper = ".GIF") Then
                    System.IO.File.Copy(FInfo(i).FullName, dir1 & dir_name & "/" & fyear & "/" & FInfo(i).Name, True)

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Works like copy_photos but skips create_time_dir, because CreateDirectory also creates the
    ''' missing source-named parent folder.
    ''' </summary>
    Private Sub copy_photos_top(ByVal dir_fullname, ByVal dir_name)

        Dim dirInfo As New System.IO.DirectoryInfo(dir_fullname)
        Dim FInfo() As System.IO.FileInfo = dirInfo.GetFiles("*", IO.SearchOption.TopDirectoryOnly)
        Dim fyear As String

        If FInfo.Count > 0 Then
            For i = 0 To FInfo.Count - 1
                fyear = FInfo(i).LastWriteTime.Year
                If Not System.IO.Directory.Exists(dir1 & dir_name & "/" & fyear) Then
                    System.IO.Directory.CreateDirectory(dir1 & dir_name & "/" & fyear)
                End If

                If Not System.IO.File.Exists(dir1 & dir_name & "/" & fyear & "/" & FInfo(i).Name) And (FInfo(i).Extension.ToUpper = ".JPG" Or FInfo(i).Extension.ToUpper = ".PNG" Or FInfo(i).Extension.ToUpper = ".GIF") Then
                    System.IO.File.Copy(FInfo(i).FullName, dir1 & dir_name & "/" & fyear & "/" & FInfo(i).Name, True)

                End If
            Next
        End If

    End Sub

    Private Sub photo_folder_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub photo_folder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Public Sub create_5_dir(ByVal new_tag)


        ' The numbered subfolders 1 to 5 are created only when the tag folder itself is new, so an
        ' existing tag folder gets none added.
        If Not System.IO.Directory.Exists(dir1 & new_tag) Then
            System.IO.Directory.CreateDirectory(dir1 & new_tag)
            If Not System.IO.Directory.Exists(dir1 & new_tag & "/1") Then
                System.IO.Directory.CreateDirectory(dir1 & new_tag & "/1")
            End If
            If Not System.IO.Directory.Exists(dir1 & new_tag & "/2") Then
                System.IO.Directory.CreateDirectory(dir1 & new_tag & "/2")
            End If
            If Not System.IO.Directory.Exists(dir1 & new_tag & "/3") Then
                System.IO.Directory.CreateDirectory(dir1 & new_tag & "/3")
            End If
            If Not System.IO.Directory.Exists(dir1 & new_tag & "/4") Then
                System.IO.Directory.CreateDirectory(dir1 & new_tag & "/4")
            End If
            If Not System.IO.Directory.Exists(dir1 & new_tag & "/5") Then
                System.IO.Directory.CreateDirectory(dir1 & new_tag & "/5")
            End If
        End If

    End Sub

    Public Sub create_time_dir(ByVal new_tag)


        If Not System.IO.Directory.Exists(dir1 & new_tag) Then
            System.IO.Directory.CreateDirectory(dir1 & new_tag)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

End Class

Imports System.Text
Imports System.IO
Imports System.Security.Cryptography


Partial Public Class Applist_buttons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Base folder under which each app's own subfolder is built; it is concatenated directly, so
    ''' it must end with a path separator.
    ''' </summary>
    Public dir As String
    ''' <summary>
    ''' Second base folder holding settings, print and key/pwd.txt; it is also concatenated without
    ''' adding a separator.
    ''' </summary>
    Public dirv3 As String
    ''' <summary>
    ''' Receives the 8-byte result of CreateKey, which writes indices 0 to 7, so it must already
    ''' hold at least eight elements.
    ''' </summary>
    Public Key() As Byte
    Public password As String
    ''' <summary>
    ''' Result of the latest key check; it is set False before check_key runs and True once the full
    ''' version is confirmed.
    ''' </summary>
    Dim valid_key As Boolean
    Public app_name As String

    ''' <summary>
    ''' key_num and key_den are untyped, copied into both dts and dts1, and later used by check_key
    ''' to verify an unlock key.
    ''' </summary>
    Sub check_trial(ByVal key_num, ByVal key_den)


        ' The encryption prompt appears until its flag file exists, and only after that can the
        ' file prompt appear, so at most one dialog shows per call.
        If Not System.IO.File.Exists(dirv3 & "settings/enc_disp_off.txt") Then
            prompt_enc.ShowDialog()
        Else
            If Not System.IO.File.Exists(dirv3 & "settings/file_disp_off.txt") Then
                prompt_file.ShowDialog()
            End If
        End If


        ' main_app is expected as "name -folder". For "Sales -Orders", IndexOf gives 6, the folder
        ' is "Orders" and the name is Substring(0, 5) = "Sales", dropping the character before the
        ' dash. Without a dash the name's Substring length is -2 and throws.
        dts.app_folder = dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1)
        dts.LabelApp.Text = dts.app_folder
        dts.app_name = dts.main_app.ToString.Substring(0, dts.main_app.ToString.IndexOf("-") - 1)
        dts.key_num = key_num : dts.key_den = key_den
        dts.subdir = dir & dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) & "/"
        dts.subdirkey = dir & dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) & "/key/"
        dts.maindirprint = dirv3 & "print/"

        dts1.main_app = dts.main_app
        dts1.app_folder = dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1)
        dts1.LabelApp.Text = dts1.app_folder
        dts1.app_name = dts.main_app.ToString.Substring(0, dts.main_app.ToString.IndexOf("-") - 1)
        dts1.key_num = key_num : dts1.key_den = key_den
        dts1.subdir = dir & dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) & "/"
        dts1.subdirkey = dir & dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) & "/key/"
        dts1.maindirprint = dirv3 & "print/"


        ' If the app folder is missing, a same-named folder at the C: root is moved into its
        ' place; otherwise both paths are passed to subs.cd.
        If Not System.IO.Directory.Exists(dts.subdir) Then
            If Directory.Exists("C:/" & dts.app_folder) Then
                System.IO.Directory.Move("C:/" & dts.app_folder, dts.subdir)
                subs.cd(dts.subdirkey)
            Else
                subs.cd(dts.subdir)
                subs.cd(dts.subdirkey)
            End If
        End If

        ' dts1.subdirkey equals dts.subdirkey, since both are built from the same dir and
        ' main_app.
        subs.cd(dts.subdir & "enc")
        subs.cd(dts1.subdirkey & "todo")
        subs.cd(dts1.subdirkey & "done")

        valid_key = False
        ' check_key must run after subdir is set, because it reads that folder's creation time and
        ' files.
        check_key()

        ' 20000 remains only while the trial is running or after a matching key is read, so both
        ' cases open the workflow stages.
        If dts.max_allowed = 20000 Then 'full version
            valid_key = True

            set_stages(dts.app_name)
            If dts1.app_folder.Substring(0, 14) = "EvraNo Cus" Then
                If Not System.IO.File.Exists(dts1.subdirkey & "temp.xml") Then
                    Custom.ShowDialog()
                    get_custom_button_names()
                    refresh_custom_button_names()
                Else
                    workflow_stages.ShowDialog()
                End If
            Else
                workflow_stages.ShowDialog()
            End If
        End If
    End Sub

    Sub check_key()
        ' Starts as full version; only an expired trial lowers it to -1, and a matching key
        ' restores it.
        dts.max_allowed = 20000
        Dim trial_days As Integer = 7
        dts.trial_days = trial_days
        ' The trial start is the earliest of the folder's creation time and the last write time of
        ' any .xml file in the folder or its enc subfolder.
        Dim start_date As Date = System.IO.Directory.GetCreationTime(dts.subdir), dir_info As New System.IO.DirectoryInfo(dts.subdir)
        Dim file_list() As IO.FileInfo = dir_info.GetFiles("*.xml")

        For Each file_to_check In file_list
            If file_to_check.LastWriteTime < start_date Then
                start_date = file_to_check.LastWriteTime
            End If
        Next

        If System.IO.Directory.Exists(dts.subdir & "enc") Then
            Dim dir_info_enc As New System.IO.DirectoryInfo(dts.subdir & "enc")
            Dim file_list_enc() As IO.FileInfo = dir_info_enc.GetFiles("*.xml")
            For Each file_to_check_enc In file_list_enc
                If file_to_check_enc.LastWriteTime < start_date Then
                    start_date = file_to_check_enc.LastWriteTime
                End If
            Next
        End If

        valid_key = True


        ' DateDiff with "d" counts calendar-day boundaries, so a start eight days back gives 8,
        ' which exceeds 7 and ends the trial.
        If DateDiff("d", start_date, Now) > trial_days Then
            dts.max_allowed = -1
            If System.IO.File.Exists(dts.subdirkey & "key.txt") Then
                Dim fsin As FileStream = New FileStream(dts.subdirkey & "key.txt", FileMode.Open, FileAccess.Read)
                Dim sr As StreamReader = New StreamReader(fsin)
                sr.BaseStream.Seek(0, SeekOrigin.Begin)
                Dim sPassword As String = sr.ReadLine
                sr.Close() : fsin.Close()
                ' A key is 11 digits: the first 5 are num and the last 6 are check. With key_num 3
                ' and key_den 2, 12345 * 3 / 2 = 18517.5, which rounds to the even 18518 when
                ' stored as Integer, so "12345018518" passes.
                If IsNumeric(sPassword) And sPassword.Length = 11 Then
                    Dim num As Integer = sPassword.Substring(0, 5) : Dim check As Integer = sPassword.Substring(5, 6)
                    Dim compare As Integer
                    compare = (num * dts.key_num) / dts.key_den
                    If Not compare.Equals(check) Then
                        MsgBox("Invalid key.") : valid_key = False
                    Else
                        valid_key = True : dts.max_allowed = 20000
                    End If
                Else
                    MsgBox("Invalid key.") : valid_key = False
                End If
            Else
                valid_key = False
                MsgBox(trial_days & " day Trial version has expired for this App." & vbCr & vbCr & "Please purchase an unlock key from http://www.EvraNo.com")
                maxlimit.ShowDialog()
            End If
        End If


    End Sub

    Public Sub CreateKey(ByVal strKey As String)
        ' The eight bytes start as zeros, so shorter passwords are zero-padded, and more than
        ' eight characters make GetBytes throw because the buffer cannot hold them.
        Dim DESKey(7) As Byte
        Dim Keys() As Byte
        Dim ByteConverter As New ASCIIEncoding
        ByteConverter.GetBytes(strKey, 0, strKey.Length, DESKey, 0)
        Dim hash As New SHA1CryptoServiceProvider
        ' Only the first 8 of the 20 SHA-1 bytes are copied into Key.
        Keys = hash.ComputeHash(DESKey)
        For Idx As Integer = 0 To 7
            Key(Idx) = Keys(Idx)
        Next

    End Sub

    Private Sub set_pass()
        Dim c As String

        ' An existing pwd.txt blocks any new password, so a password can be set only once.
        If Not System.IO.File.Exists(dirv3 & "key/pwd.txt") Then
            password = InputBox("Note:- Once created this password cannot be reset since it will also be used for data encryption." & Chr(13) & "Create New Password (maximum of 8 characters):", "Enter Password")


            If password = "" Then
                MsgBox("No password created")
            ElseIf password.Length > 8 Then
                MsgBox("Password has to be less than 8 characters")
            Else
                c = InputBox("Enter password Again:", "Confirm Password")

                If c <> password Then
                    MsgBox("Passwords do not match. No password set.")
                Else
                    save_password()
                End If
            End If
        Else
            MsgBox("Password already exists and cannot be reset for security reasons")
        End If

    End Sub

    Private Sub save_password()
        subs.cd(dirv3 & "key/")
        ' When called from set_pass, pwd.txt does not exist yet, so OpenOrCreate starts a new
        ' file.
        Dim fs As FileStream = New FileStream(dirv3 & "key/pwd.txt", FileMode.OpenOrCreate, FileAccess.Write)
        Dim sr As StreamWriter = New StreamWriter(fs)
        CreateKey(password)
        ' Stores the 12-character Base64 text of the 8-byte Key rather than the password itself.
        sr.WriteLine(System.Convert.ToBase64String(Key))
        sr.Close() : fs.Close()
        MsgBox("Your password has been set to: " & password & ". Please write it in a safe place. Application will prompt for password upon startup." & Chr(13) & " This password barrier upon startup of application provides security from a casual user but can be bypassed by an expert. For enhanced security of data, use the encryption of data records feature.")
        dts.password = password
        dts1.password = password
    End Sub

End Class

' Gates and launches a set of recordkeeping modules from one form. Each module button stores a
' descriptor of the form "Short name -Folder name" in dts.main_app and an id in
' dts1.online_app_id, then calls check_trial with a numerator/denominator pair. check_trial
' derives names and paths from that descriptor and copies them onto both dts and dts1. It then
' prepares the folder tree and runs the subscription check, falling back to check_key, which
' decides dts.max_allowed. Only when dts.max_allowed is still 20000 does a workflow or
' custom-setup dialog open; check_pass separately validates a password and reports through
' continue_status.
Imports System.IO
Partial Public Class Applist
    Inherits System.Windows.Forms.Form

    Public main_dir As String
    Public photo_dir As String
    Public photo_data_dir As String
    Public photo_first_time As Boolean
    Public dir As String
    Public dirv3 As String
    ''' <summary>
    ''' Eight bytes (indices 0 to 7); check_pass calls CreateKey with the entered password and
    ''' compares the Base64 text of this array with the stored line.
    ''' </summary>
    Public Key(7) As Byte
    Public password As String
    ''' <summary>
    ''' Result of check_pass: False for an empty, over-long or non-matching password, True only
    ''' after a match.
    ''' </summary>
    Public continue_status As Boolean
    ''' <summary>
    ''' Cleared at the start of every check_trial and set by check_key or by check_trial once the
    ''' module is allowed to open.
    ''' </summary>
    Dim valid_key As Boolean
    ''' <summary>
    ''' Read right after check_subscription_codes; when True, check_trial skips check_key and the
    ''' photo button opens the viewer.
    ''' </summary>
    Public sub_valid As Boolean
    Public Main_app_desc As String
    Public dirv3_old As String
    Public photo_flag_dir As String
    Public book_for_folder As String
    Public sel_yr As String
    Public sel_tag As String

    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button

    ''' <summary>
    ''' Labels the ten custom buttons in order, so ButtonN gets get_name(N - 30); for example
    ''' Button35 reads name5.txt.
    ''' </summary>
    Private Sub get_custom_button_names()
        Button31.Text = get_name(1)
        Button32.Text = get_name(2)
        Button33.Text = get_name(3)
        Button34.Text = get_name(4)
        Button35.Text = get_name(5)
        Button36.Text = get_name(6)
        Button37.Text = get_name(7)
        Button38.Text = get_name(8)
        Button39.Text = get_name(9)
        Button40.Text = get_name(10)
    End Sub
    ''' <summary>
    ''' Returns the first line of customnames/name&lt;n&gt;.txt under dirv3, or "Custom &lt;n&gt;"
    ''' when that file is absent (number 4 gives "Custom 4"); an empty file makes ReadLine return
    ''' Nothing, which leaves the button text blank.
    ''' </summary>
    Public Function get_name(ByVal number)
        If File.Exists(dirv3 + "customnames/name" & number & ".txt") Then
            Dim descstream As New FileStream(dirv3 + "customnames/name" & number & ".txt", FileMode.Open, FileAccess.Read)
            Dim desc As StreamReader = New StreamReader(descstream)
            desc.BaseStream.Seek(0, SeekOrigin.Begin)
            get_name = desc.ReadLine()
            desc.Close()
        Else
            Return "Custom " & number
        End If
    End Function
    ''' <summary>
    ''' dts.password is cleared first so that it holds a value only after a successful match below;
    ''' password itself is read once the get_pass dialog has closed.
    ''' </summary>
    Public Sub check_pass()
        dts.password = ""
        get_pass.ShowDialog()
        If password = "" Then
            MsgBox("No password Entered, please start application again.")
            continue_status = False
        ElseIf password.Length > 8 Then
            MsgBox("Password has to be less than 8 characters, please start application again.")
            continue_status = False
        Else
            ' key/pwd.txt must exist here, since FileMode.Open throws when the file is missing;
            ' only its first line is used.
            Dim descstream As New FileStream(dirv3 + "key/pwd.txt", FileMode.Open, FileAccess.Read)
            Dim desc As StreamReader = New StreamReader(descstream)
            desc.BaseStream.Seek(0, SeekOrigin.Begin)
            Dim line1 As String = desc.ReadLine()
            desc.Close()
            descstream.Close()
            CreateKey(password)
            ' Eight key bytes encode to 12 Base64 characters, so the stored line must be exactly
            ' that text, padding included, for a match.
            If line1 <> Convert.ToBase64String(Key) Then
                MsgBox("Incorrect Password, Application Terminating")
                continue_status = False
            Else
                ' Only a matching password is handed on to dts and lets continue_status become
                ' True.
                dts.password = password
                continue_status = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' The three folders are created from outer to inner. The first-time flag and folder dialog
    ''' fire only when photo_data_dir did not exist yet. Because VB's Or does not short-circuit,
    ''' subs.check_key_photo runs even when sub_valid is already True.
    ''' </summary>
    Private Sub Buttonphoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonphoto.Click
        dts.main_app = ""
        If Not Directory.Exists(main_dir) Then
            Directory.CreateDirectory(main_dir)
        End If
        If Not Directory.Exists(photo_dir) Then
            Directory.CreateDirectory(photo_dir)
        End If
        If Not Directory.Exists(photo_data_dir) Then
            Directory.CreateDirectory(photo_data_dir)
            photo_first_time = True
            photo_folder.ShowDialog()
        End If
        check_subscription_codes()
        If sub_valid Or subs.check_key_photo(photo_dir, 88, 65) Then
            photo_view.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Each module handler follows this pattern. The text before " -" becomes dts.app_name and the
    ''' text after "-" becomes the folder name. For example, "Home Repair -Home Maintenance
    ''' Recordkeeping" yields app name "Home Repair" and folder "Home Maintenance Recordkeeping".
    ''' The two numbers become dts.key_num and dts.key_den, which check_key uses to test an entered
    ''' key.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        dts.main_app = "Home Repair -Home Maintenance Recordkeeping"
        dts1.online_app_id = 3
        check_trial(87, 37)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        dts.main_app = "Health Records -DeskTop Health Records"
        dts1.online_app_id = 1
        check_trial(89, 45)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        dts.main_app = "Car Servicing -Car Servicing Catalog"
        dts1.online_app_id = 4
        check_trial(77, 46)
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        dts.main_app = "Passwords Storage -Passwords Info Recordkeeping"
        dts1.online_app_id = 39
        check_trial(77, 72)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        dts.main_app = "Book Reading -Book Reading Records"
        dts1.online_app_id = 11
        check_trial(77, 42)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        dts.main_app = "Allergies -Suspected Allergy Tracking software"
        dts1.online_app_id = 20
        check_trial(62, 37)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        dts.main_app = "Shopping Lists -Current Shopping List Tracking"
        dts1.online_app_id = 44
        check_trial(99, 57)
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        dts.main_app = "Outstanding Debt -Outstanding Debt Tracker"

        dts1.online_app_id = 41
        check_trial(76, 45)

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        dts.main_app = "Jobs -Job Opportunities Recordkeeping"
        dts1.online_app_id = 2
        check_trial(86, 77)
    End Sub


    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        dts.main_app = "Retirement Accounts -Retirement Savings Acct Info"
        dts1.online_app_id = 40
        check_trial(89, 55)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        dts.main_app = "Kids Activities -Kids Activities Recordkeeping"
        dts1.online_app_id = 43
        check_trial(74, 61)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        dts.main_app = "Weight and Exercise -Weight and Exercise Recordkeeping"
        dts1.online_app_id = 42
        check_trial(86, 49)

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        dts.main_app = "Travel Records -Travel Log Software"
        dts1.online_app_id = 6
        check_trial(87, 78)

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        dts.main_app = "Student Coursework -Student Coursework Tracker"
        dts1.online_app_id = 15
        check_trial(88, 77)

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        dts.main_app = "Friends Addresses -Friends addresses Tracker"
        dts1.online_app_id = 23
        check_trial(72, 66)

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        dts.main_app = "Personal Address History -Personal Address History Tracker"
        dts1.online_app_id = 48
        check_trial(79, 45)
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        dts.main_app = "Sales Leads -Sales Leads Information Tracker"
        dts1.online_app_id = 10
        check_trial(72, 42)

    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        dts.main_app = "Marketing Events -Marketing Events Recordkeeping"
        dts1.online_app_id = 9
        check_trial(76, 29)

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        dts.main_app = "Weekly Tasks -Weekly Task Log"
        dts1.online_app_id = 7
        check_trial(87, 27)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        dts.main_app = "Executive Info Records -Executive Information Records"
        dts1.online_app_id = 5
        check_trial(88, 69)

    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        dts.main_app = "Email Templates -Email Templates Records"
        dts1.online_app_id = 65
        check_trial(67, 45)

    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        dts.main_app = "Journalist Info Mgmt -Journalist Info Mgmt"
        dts1.online_app_id = 66
        check_trial(91, 79)

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        dts.main_app = "Football data -Personal Football Notes"
        dts1.online_app_id = 25
        check_trial(65, 47)

    End Sub


    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        dts.main_app = "Basketball data -Personal Basketball Notes"
        dts1.online_app_id = 27
        check_trial(91, 77)

    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        dts.main_app = "Baseball data -Personal Baseball Notes"
        dts1.online_app_id = 26
        check_trial(62, 49)

    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        dts.main_app = "Hockey data -Personal Hockey Notes"
        dts1.online_app_id = 28
        check_trial(92, 63)

    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        dts.main_app = "Golf data -Personal Golf Notes"
        dts1.online_app_id = 67
        check_trial(87, 52)

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        dts.main_app = "Soccer data -Personal Soccer Notes"
        dts1.online_app_id = 29
        check_trial(83, 71)

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        dts.main_app = "Cricket data -Personal Cricket Notes"
        dts1.online_app_id = 32
        check_trial(77, 61)

    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        dts.main_app = "Other sports -Personal Other Sports Notes"
        dts1.online_app_id = 68
        check_trial(86, 59)

    End Sub


    ''' <summary>
    ''' The custom buttons all use online_app_id 3. Their folder part starts with the ten-character
    ''' prefix that check_trial tests, which routes them to the custom setup dialog until temp.xml
    ''' exists.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        dts.main_app = "Custom 1 -EvraNo Custom 1"
        dts1.online_app_id = 3
        check_trial(77, 67)
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        dts.main_app = "Custom 2 -EvraNo Custom 2"
        dts1.online_app_id = 3
        check_trial(79, 69)
    End Sub

    ''' <summary>
    ''' Setting the id before main_app here has no effect on the outcome, because check_trial reads
    ''' both values only after this handler has set them.
    ''' </summary>
    Public Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        dts1.online_app_id = 3
        dts.main_app = "Custom 3 -EvraNo Custom 3"
        check_trial(78, 68)
    End Sub

    Public Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        dts.main_app = "Custom 4 -EvraNo Custom 4"
        dts1.online_app_id = 3
        check_trial(67, 57)
    End Sub

    Public Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        dts.main_app = "Custom 5 -EvraNo Custom 5"
        dts1.online_app_id = 3
        check_trial(69, 59)
    End Sub

    Public Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        dts.main_app = "Custom 6 -EvraNo Custom 6"
        dts1.online_app_id = 3
        check_trial(71, 67)
    End Sub

    Public Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        dts.main_app = "Custom 7 -EvraNo Custom 7"
        dts1.online_app_id = 3
        check_trial(84, 74)
    End Sub

    Public Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        dts.main_app = "Custom 8 -EvraNo Custom 8"
        dts1.online_app_id = 3
        check_trial(85, 69)
    End Sub

    Public Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        dts.main_app = "Custom 9 -EvraNo Custom 9"
        dts1.online_app_id = 3
        check_trial(81, 67)
    End Sub

    Public Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        dts.main_app = "Custom 10 -EvraNo Custom 10"
        dts1.online_app_id = 3
        check_trial(57, 47)
    End Sub

    ''' <summary>
    ''' Passes a fixed web address to subs.start_file when the link label is clicked.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        subs.start_file("http://www.GardeDex.com")
    End Sub

    ''' <summary>
    ''' dts.main_app must contain a "-" at index 1 or later; a dash at index 0 makes the Substring
    ''' length -1 and throws. key_num and key_den are untyped and are stored on both dts and dts1
    ''' for check_key.
    ''' </summary>
    Sub check_trial(ByVal key_num, ByVal key_den)
        ' At most one prompt is shown per call; the file prompt appears only once the enc_disp_off
        ' marker exists.
        If Not File.Exists(dirv3 + "settings/enc_disp_off.txt") Then
            prompt_enc.ShowDialog()
        ElseIf Not File.Exists(dirv3 + "settings/file_disp_off.txt") Then
            prompt_file.ShowDialog()
        End If
        dts.app_folder = dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1)
        dts.LabelApp.Text = dts.app_folder
        ' Subtracting 1 from the dash index drops the space before the dash, so "Golf data
        ' -Personal Golf Notes" gives "Golf data".
        dts.app_name = dts.main_app.ToString.Substring(0, dts.main_app.ToString.IndexOf("-") - 1)
        dts.key_num = key_num
        dts.key_den = key_den
        ' Module data lives in dir + folder + "/", and its key material in the "key/" folder
        ' beneath it.
        dts.subdir = dir + dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) + "/"
        dts.subdirkey = dir + dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) + "/key/"
        dts.maindirprint = dirv3 + "print/"

        ' dts1 receives the same derived values as dts, so both forms work on the same folders and
        ' key pair.
        dts1.main_app = dts.main_app
        dts1.app_folder = dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1)
        dts1.LabelApp.Text = dts1.app_folder
        dts1.app_name = dts.main_app.ToString.Substring(0, dts.main_app.ToString.IndexOf("-") - 1)
        dts1.key_num = key_num
        dts1.key_den = key_den
        dts1.subdir = dir + dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) + "/"
        dts1.subdirkey = dir + dts.main_app.ToString.Substring(dts.main_app.ToString.IndexOf("-") + 1) + "/key/"
        dts1.maindirprint = dirv3 + "print/"


        ' When the module folder is missing, a folder of the same name at C:/ is moved into place.
        ' Otherwise subs.cd runs on the module folder and then on its key folder, which lies
        ' inside it.
        If Not Directory.Exists(dts.subdir) Then
            If Directory.Exists("C:/" + dts.app_folder) Then
                Directory.Move("C:/" + dts.app_folder, dts.subdir)
                subs.cd(dts.subdirkey)
            Else
                subs.cd(dts.subdir)
                subs.cd(dts.subdirkey)
            End If
        End If
        ' These three subfolders are passed to subs.cd on every call, whether or not the module
        ' folder was just set up.
        subs.cd(dts.subdir + "enc")
        subs.cd(dts1.subdirkey + "todo")
        subs.cd(dts1.subdirkey + "done")
        ' max_allowed starts at 20000 before the checks; a True sub_valid skips check_key and
        ' leaves this value for the test below.
        valid_key = False
        dts.max_allowed = 20000
        check_subscription_codes()
        If Not sub_valid Then
            check_key()
        End If
        ' 20000 means the module may open; check_key sets -1 when the trial has passed without a
        ' matching key.
        If dts.max_allowed = 20000 Then
            valid_key = True
            set_stages(dts.app_name)
            ' Substring(0, 10) needs a folder name of at least ten characters, which every
            ' descriptor in this form has. A custom module without temp.xml shows the setup dialog
            ' and then refreshes the button names; with temp.xml it goes straight to the workflow.
            If dts1.app_folder.Substring(0, 10) = "EvraNo Cus" Then
                If Not File.Exists(dts1.subdirkey + "temp.xml") Then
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
    ''' <summary>
    ''' The trial starts at the earliest of the module folder's creation time and the last-write
    ''' time of any *.xml in that folder or its enc subfolder. For example, a folder created 10 days
    ''' ago that holds an XML file last written 40 days ago counts as 40 days into the trial.
    ''' </summary>
    Sub check_key()
        dts.max_allowed = 20000
        Dim create_date As DateTime
        ' The default window is 7 days; the marker file under dirv3's key folder raises it to 30.
        Dim trial_days As Int32 = 7
        If File.Exists(dirv3 + "key/86512371420.txt") Then
            trial_days = 30
        End If
        dts.trial_days = trial_days
        create_date = Directory.GetCreationTime(dts.subdir)

        Dim currentdirectory As New DirectoryInfo(dts.subdir)
        Dim filearray() As FileInfo = currentdirectory.GetFiles("*.xml")
        For Each tempfile In filearray
            If tempfile.LastWriteTime < create_date Then
                create_date = tempfile.LastWriteTime
            End If
        Next

        If Directory.Exists(dts.subdir + "enc") Then
            Dim currentencdirectory As New DirectoryInfo(dts.subdir + "enc")
            Dim filearray1() As FileInfo = currentencdirectory.GetFiles("*.xml")
            For Each tempfile In filearray1
                If tempfile.LastWriteTime < create_date Then
                    create_date = tempfile.LastWriteTime
                End If
            Next
        End If

        ' Set before the date test, so within the trial window valid_key stays True and
        ' max_allowed stays 20000.
        valid_key = True
        ' DateDiff with "d" counts calendar-day boundaries crossed, and the test is strictly
        ' greater. With a 7-day trial, day 7 is still allowed and day 8 is not.
        If DateDiff("d", create_date, Date.Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > trial_days Then
            dts.max_allowed = -1
            ' Only the first line of key.txt is read, and it must be an 11-character numeric
            ' string to be considered at all.
            If File.Exists(dts.subdirkey + "key.txt") Then
                Dim descstream As New FileStream(dts.subdirkey + "key.txt", FileMode.Open, FileAccess.Read)
                Dim desc As StreamReader = New StreamReader(descstream)
                desc.BaseStream.Seek(0, SeekOrigin.Begin)
                Dim line1 As String = desc.ReadLine()
                desc.Close()
                descstream.Close()
                If IsNumeric(line1) AndAlso line1.Length = 11 Then
                    ' The first 5 characters and the last 6 are split into two integers, and a
                    ' leading zero in the 6-character part is allowed.
                    Dim key_retrieve1 As Int32 = line1.Substring(0, 5)
                    Dim key_retrieve2 As Int32 = line1.Substring(5, 6)
                    ' The "/" operator divides in floating point, and assigning to Int32 rounds to
                    ' the nearest integer (a half goes to the even neighbour). With key_num 3 and
                    ' key_den 2, "10000015000" splits into 10000 and 15000, and 10000 * 3 / 2 =
                    ' 15000 matches, so the key is accepted.
                    Dim key_new As Int32 = key_retrieve1 * dts.key_num / dts.key_den
                    If Not key_new.Equals(key_retrieve2) Then
                        MsgBox("Invalid key.")
                        valid_key = False
                    Else
                        valid_key = True
                        dts.max_allowed = 20000
                    End If
                Else
                    MsgBox("Invalid key.")
                    valid_key = False
                End If
            Else
                ' With no key file, max_allowed stays -1 and the maxlimit dialog is shown, so
                ' check_trial does not open the module.
                valid_key = False
                maxlimit.ShowDialog()
            End If
        End If
    End Sub
End Class

Partial Public Class Applist
    Inherits System.Windows.Forms.Form

    Dim code As String
    Public first_time_install As Boolean
    ''' <summary>
    ''' Read only by the LinkLabel1 handler, which appends it to the link as the app_id query value.
    ''' </summary>
    Dim default_id As Integer
    ''' <summary>
    ''' Buttonhead_Click joins this suffix to "Button" to find the control it clicks, so it must
    ''' hold the number of an existing button, for example "43" for Button43.
    ''' </summary>
    Dim main_button_id As String
    ''' <summary>
    ''' Referrer email typed in the referral menu. The same value is saved to key/ref.txt under
    ''' dirv3 and escaped into two web addresses.
    ''' </summary>
    Public ref_emailid As String

    ''' <summary>
    ''' Opens the sale payment page through subs.start_file, with a src query value specific to this
    ''' menu item.
    ''' </summary>
    Private Sub PurchaseAnyAppOnSaleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PurchaseAnyAppOnSaleToolStripMenuItem.Click
        subs.start_file("http://www.EvraNo.example/paymentsale.aspx?src=app46")
    End Sub

    ''' <summary>
    ''' ShowDialog on the default instance blocks this form until the About box is closed.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub CustomAppsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CustomAppsToolStripMenuItem.Click
        ' Chr(13) starts the second sentence on a new line. The empty second argument keeps the
        ' default OK-only button, and the third sets the box title.
        MsgBox("Custom Apps allow you to store your data your way. Create your own template by clicking on Custom buttons below for any data you want to store and all the software features are then available for your custom data." & Chr(13) & " 10 Custom templates are available below", , "Help on Custom Apps")
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        MsgBox("After you set a password, the password cannot be reset since it is also used for encrypting data." & Chr(13) & " Encrypted data will be lost if password is forgotten. Please store password in a safe place. ", , "Help on Password Protection")
    End Sub

    Private Sub SetPasswordToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetPasswordToolStripMenuItem.Click
        set_pass()
    End Sub

    Private Sub Button41_Click(sender As System.Object, e As System.EventArgs)
        dts.main_app = "Marketing Events -Marketing Events Recordkeeping"
        check_trial(76, 29)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' default_id becomes the app_id query value, and the #online fragment follows it. For
        ' example, an id of 0 gives app_id=0#online.
        subs.start_file("http://www.GardeDex.example?src=main_link&app_id=" & default_id & "#online")
    End Sub

    Private Sub Buttonhead_Click(sender As System.Object, e As System.EventArgs) Handles Buttonhead.Click
        ' Passing True makes Find search nested containers too, not only controls placed directly
        ' on the form. If no control has that name the array is empty, so c(0) needs
        ' main_button_id to match an existing button.
        Dim c() As Control = Me.Controls.Find("Button" & main_button_id, True)
        Dim b As Button = c(0)
        ' PerformClick raises that button's Click event, so the header button runs the same
        ' handler as the app button it stands for.
        b.PerformClick()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        call_online_app(1)
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        call_online_app(3)
    End Sub

    ''' <summary>
    ''' app_id has no declared type, so it arrives as Object and is turned into text by the &amp;
    ''' join. The link handlers pass fixed numbers, and LinkLabel4 and LinkLabel13 both pass 3, so
    ''' they open the same page.
    ''' </summary>
    Private Sub call_online_app(app_id)
        subs.start_file("http://www.GardeDex.example/default.aspx?app_id=" & app_id & "#online")

    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        call_online_app(4)
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
         call_online_app(43)
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        call_online_app(6)
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        call_online_app(11)
    End Sub


    Private Sub LinkLabel10_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        call_online_app(15)
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
         call_online_app(10)
    End Sub

    Private Sub LinkLabel12_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel12.LinkClicked
         call_online_app(9)
    End Sub

    Private Sub LinkLabel13_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel13.LinkClicked
          call_online_app(3)
    End Sub


    Private Sub LinkLabel14_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel14.LinkClicked
        subs.start_file("http://www.GardeDex.example/create_app.aspx")
    End Sub

    ''' <summary>
    ''' This is the handler wired to Button41.Click, and it opens a web page rather than a local
    ''' app.
    ''' </summary>
    Private Sub Button41_Click_1(sender As Object, e As EventArgs) Handles Button41.Click
        subs.start_file("http://www.GardeDex.example/Health_Records_book/Default.aspx")
    End Sub

    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button42.Click

        subs.start_file("http://www.GardeDex.example/data_tracking_book/Default.aspx")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        subs.start_file("http://www.GardeDex.example")
    End Sub

    ''' <summary>
    ''' check_key_icr, check_key_s2s and check_key_xxx test for the marker file under dirv3 key/ to
    ''' lengthen the trial window from 7 to 30 days. This menu only has to create that file once,
    ''' and while it exists the menu refuses a second extension.
    ''' </summary>
    Private Sub ExtendTrialToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExtendTrialToolStripMenuItem.Click
        subs.cd(dirv3 & "key/")
        If IO.File.Exists(dirv3 & "key/86512371420.txt") = False Then
            Dim codes As String = InputBox("Please enter extend trial code obtained by email from GardeDex.example")
            ' The entered code must equal one fixed value. Any other input shows the invalid
            ' message and writes no file.
            If codes > "" And codes = "86512371420" Then
                ' The trial checks use only the existence of this file, so it is created with no
                ' content.
                IO.File.Create(dirv3 & "key/86512371420.txt")
            Else
                MsgBox("Extend trial code is invalid")
            End If
        Else
            MsgBox("Trial has already been extended to maximum limit")
        End If

    End Sub

    Private Sub LinkLabel15_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        subs.start_file("http://www.GardeDex.example/paymentsale.aspx?src=extend_trial_main")
    End Sub

    ''' <summary>
    ''' Each month's subscription code is stored as a file named after the code in dirv3
    ''' key_number/. check_subscription_codes then accepts the current month only if the file for
    ''' that month's code is present.
    ''' </summary>
    Private Sub UnlockAllAppsSubscriptionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UnlockAllAppsSubscriptionToolStripMenuItem.Click
        Dim key_number As String = InputBox("Please enter subscription code for this month as obtained from GardeDex.example")
        If key_number > "" Then
            subs.cd(dirv3 & "key_number/")
            ' GetFullPath keeps the trailing separator of this folder path, but GetDirectoryName
            ' returns a path without one. The trailing separator is therefore trimmed so the two
            ' can compare equal, and OrdinalIgnoreCase matches Windows' case-insensitive paths.
            Dim key_dir As String = IO.Path.GetFullPath(dirv3 & "key_number/").TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar)
            Dim key_file As String = IO.Path.GetFullPath(dirv3 & "key_number/" & key_number & ".txt")
            ' Rejects any code whose resolved file would land outside key_number. For example, an
            ' entry of ..\x resolves to x.txt directly under dirv3, whose folder differs from
            ' key_dir, so no file is made.
            If Not String.Equals(IO.Path.GetDirectoryName(key_file), key_dir, StringComparison.OrdinalIgnoreCase) Then
                MsgBox("Invalid code for this month,you will need to get a new code for this month by clicking the Existing subscribers link")
                Exit Sub
            End If
            If IO.File.Exists(key_file) = False Then
                IO.File.Create(key_file)
                ' The file is created before the check so the current month's code can be found on
                ' disk. sub_valid reflects only the current month, so a code for any other month
                ' gives the invalid message.
                check_subscription_codes()
                If sub_valid = True Then
                    MsgBox("Code accepted for this month or code already existed, you will need to get a new code each month by clicking the Existing subscribers link")
                Else
                    MsgBox("Invalid code for this month,you will need to get a new code for this month by clicking the Existing subscribers link")
                End If
            Else
                MsgBox("Code already exists.")
            End If

        End If
    End Sub

    Private Sub UnlockSingleAppPurchaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UnlockSingleAppPurchaseToolStripMenuItem.Click
        MsgBox("When trial for a specific App expires, you will be prompted to enter a purchase key. Until then you have all features available to you.")
    End Sub

    ''' <summary>
    ''' Sets sub_valid only when the current month string equals mnth and the file for key_num
    ''' exists. It never clears the flag, so successive calls combine as an OR and the caller must
    ''' reset sub_valid to False first.
    ''' </summary>
    Private Sub check_1_month(current_yyyymm, mnth, key_num)
        If current_yyyymm = mnth And IO.File.Exists(dirv3 & "key_number/" & key_num & ".txt") Then
            sub_valid = True
        End If
    End Sub

    Private Sub check_subscription_codes()
        ' The reset is needed because check_1_month can only raise the flag, never lower it.
        sub_valid = False
        subs.cd(dirv3 & "key_number")
        ' Year and month are joined with no zero padding, so March 2014 gives "20143" and October
        ' 2014 gives "201410", and the month strings below use the same form. The year always has
        ' four digits, so no two months produce the same string.
        Dim key_num As String = Now.Date.Year & Now.Date.Month
        ' Only the row whose month equals the current month can set the flag. A month with no row
        ' in this table leaves sub_valid False.
        check_1_month(key_num, "20133", "34834638383")
        check_1_month(key_num, "20134", "99848848488")
        check_1_month(key_num, "20135", "35355353763")
        check_1_month(key_num, "20136", "94826474774")
        check_1_month(key_num, "20137", "93884772728")
        check_1_month(key_num, "20138", "22222449199")
        check_1_month(key_num, "20139", "38839288282")
        check_1_month(key_num, "201310", "11839399398")
        check_1_month(key_num, "201311", "88844848844")
        check_1_month(key_num, "201312", "54646464774")
        check_1_month(key_num, "20141", "64546467773")
        check_1_month(key_num, "20142", "53993838838")
        check_1_month(key_num, "20143", "82772882882")
        check_1_month(key_num, "20144", "92883777744")
        check_1_month(key_num, "20145", "72663647477")
        check_1_month(key_num, "20146", "22289499494")
        check_1_month(key_num, "20147", "94848848484")
        check_1_month(key_num, "20148", "27277277277")
        check_1_month(key_num, "20149", "28384849949")
        check_1_month(key_num, "201410", "37474785858")
        check_1_month(key_num, "201411", "38288299299")
        check_1_month(key_num, "201412", "39994494949")
        check_1_month(key_num, "20151", "47487889883")
        check_1_month(key_num, "20152", "87392389283")
        check_1_month(key_num, "20153", "84893992883")
        check_1_month(key_num, "20154", "87394322883")
        check_1_month(key_num, "20155", "82444463283")
        check_1_month(key_num, "20156", "66678834455")
        check_1_month(key_num, "20157", "89376984483")
        check_1_month(key_num, "20158", "23456644443")
        check_1_month(key_num, "20159", "34556669334")
        check_1_month(key_num, "201510", "77847829388")
        check_1_month(key_num, "201511", "74389338388")
        check_1_month(key_num, "201512", "95955696996")
        check_1_month(key_num, "20161", "74837383838")
        check_1_month(key_num, "20162", "47742929949")
        check_1_month(key_num, "20163", "95958573727")
        check_1_month(key_num, "20164", "43838948948")
        check_1_month(key_num, "20165", "43738787348")
        check_1_month(key_num, "20166", "74874838383")
        check_1_month(key_num, "20167", "11189898993")
        check_1_month(key_num, "20168", "92874883991")
        check_1_month(key_num, "20169", "89384983939")
        check_1_month(key_num, "201610", "48848484888")
        check_1_month(key_num, "201611", "23647489999")
        check_1_month(key_num, "201612", "92883883767")
    End Sub

    Private Sub LinkLabel16_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        subs.start_file("http://www.GardeDex.example/paymentsale.aspx?src=subscription_main")
    End Sub

    Private Sub LinkLabel17_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        subs.start_file("http://www.GardeDex.example/Login_required/subscriber_key.aspx?src=main")
    End Sub

    Private Sub Button43_Click(sender As System.Object, e As System.EventArgs) Handles Button43.Click
        dts.main_app = ""
        ' Opens the resumes app. It first makes sure the app's data folder exists under dir, then
        ' opens the app when a subscription is valid or the app's own trial or key check passes,
        ' and shows MaxLimit otherwise.
        Dim subdir As String = dir & "IntelliCustomResumes by EvraNo/"
        Dim subdirkey As String = subdir & "key/"
        If IO.Directory.Exists(subdir) = False Then
            ' A folder of the same name at the root of C: is moved under dir, so data stored there
            ' carries over instead of starting empty. Directory.Move needs the destination to be
            ' absent, which the outer check already ensures.
            If IO.Directory.Exists("C:/IntelliCustomResumes by EvraNo/") = True Then
                IO.Directory.Move("C:/IntelliCustomResumes by EvraNo/", subdir)
                subs.cd(subdirkey)
            Else
                subs.cd(subdir)
                subs.cd(subdirkey)
                ' ICR_main is marked as a first install only when no data folder existed in either
                ' place.
                ICR_main.first_time_install = True
            End If
        End If
        check_subscription_codes()
        ' check_subscription_codes must run first because it sets sub_valid. VB's Or does not
        ' short-circuit, so check_key_icr runs even when the subscription is valid, always fills
        ' the dts fields and may show its key messages.
        If sub_valid = True Or check_key_icr(subdir, subdirkey, 94, 45) Then
            ICR_main.ShowDialog()
        Else
            MaxLimit.ShowDialog()
        End If


    End Sub

    ''' <summary>
    ''' Returns True while the app is inside its trial window or has a matching key file, and False
    ''' otherwise. It first copies the folder, key parameters and trial length into dts, so those
    ''' fields are set whatever the result.
    ''' </summary>
    Function check_key_icr(subdir, subdirkey, key_num, key_den)

        Dim trial_days As Integer = 20000
        Dim num_days As Integer = 7
        ' The marker file created by the extend-trial menu lengthens the window from 7 to 30 days
        ' for each app that runs this check.
        If IO.File.Exists(dirv3 & "key/86512371420.txt") = True Then
            num_days = 30
        End If
        dts.subdir = subdir
        dts.subdirkey = subdir & "key/"
        dts.key_num = key_num
        dts.key_den = key_den
        dts.trial_days = num_days
        dts.app_folder = "IntelliCustom Resumes"


        Dim first_time_install As Boolean = True


        ' The trial start is the oldest of the folder's creation time and the last-write times of
        ' all files beneath it, searched recursively. For example, if the folder was created 3
        ' days ago but holds a file last written 12 days ago, the start is 12 days ago.
        Dim RightNow As Date = IO.Directory.GetCreationTime(subdir)
        Dim di As New IO.DirectoryInfo(subdir)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*", IO.SearchOption.AllDirectories)
        Dim dra As IO.FileInfo
        For Each dra In diar1
            If DateTime.Compare(dra.LastWriteTime, RightNow) < 0 Then
                RightNow = dra.LastWriteTime
            End If
        Next
        ' The test is strictly greater. With num_days 7, a start 8 days back is past the window
        ' and needs a key, while a start exactly 7 days back is still allowed.
        If DateDiff("d", RightNow, Now) > num_days Then
            ' trial_days doubles as the result flag. 20000 means allowed and -1 means the window
            ' has passed, so only a matching key below sets it back to 20000.
            trial_days = -1
            If System.IO.File.Exists(subdirkey & "key.txt") Then
                Dim ts1 As String
                Dim fs1 As System.IO.FileStream
                Dim s1 As System.IO.StreamReader

                ' Only the first line of key.txt is read. The reader and stream are closed before
                ' the check, so the file is not held open while it is tested.
                fs1 = New System.IO.FileStream(subdirkey & "key.txt", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                s1 = New System.IO.StreamReader(fs1)
                s1.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                ts1 = s1.ReadLine
                s1.Close()
                fs1.Close()
                ' The key must be 11 characters that IsNumeric accepts. It is split into the first
                ' 5 and the last 6.
                If IsNumeric(ts1) And ts1.Length = 11 Then
                    Dim first5, last6, intvalue As Integer
                    first5 = CInt(ts1.Substring(0, 5))
                    last6 = CInt(ts1.Substring(5, 6))
                    ' The / operator divides as Double, and assigning the result to Integer rounds
                    ' to the nearest whole number, with halves going to the even neighbour (2.5
                    ' becomes 2, 3.5 becomes 4). The key passes only when its last six digits
                    ' equal that rounded value for this app's key_num and key_den.
                    intvalue = first5 * key_num / key_den
                    If intvalue.Equals(last6) = False Then
                        MsgBox("Invalid key found in key file.")
                        first_time_install = False
                    Else

                        first_time_install = True
                        trial_days = 20000
                    End If
                Else
                    MsgBox("Invalid key found in key file. ")
                    first_time_install = False
                End If
            Else
                first_time_install = False
                ' When the window has passed and there is no key file, dts.max_allowed becomes -1
                ' and trial_days stays -1, so the method returns False.
                dts.max_allowed = -1
            End If
        End If
        If trial_days = 20000 Then
            Return True
        End If
        Return False


    End Function

    ''' <summary>
    ''' Does the same folder setup and checks as Button43 for this app's own folder, except that
    ''' S2S_main is never marked as a first install.
    ''' </summary>
    Private Sub Button44_Click(sender As System.Object, e As System.EventArgs) Handles Button44.Click

        dts.main_app = ""

        Dim subdir As String = dir & "Save2Spend by EvraNo LLC/"
        Dim subdirkey As String = subdir & "key/"

        If IO.Directory.Exists(subdir) = False Then
            If IO.Directory.Exists("C:/Save2Spend by EvraNo LLC/") = True Then
                IO.Directory.Move("C:/Save2Spend by EvraNo LLC/", subdir)
                subs.cd(subdirkey)
            Else
                subs.cd(subdir)
                subs.cd(subdirkey)
            End If
        End If

        check_subscription_codes()
        ' Or again evaluates check_key_s2s even when sub_valid is already True.
        If sub_valid = True Or check_key_s2s(subdir, subdirkey, 88, 57) Then
            S2S_main.ShowDialog()
        Else
            MaxLimit.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same trial-window and key-file test as check_key_icr. Only the fixed dts.app_folder text and
    ''' the key_num and key_den passed in differ.
    ''' </summary>
    Function check_key_s2s(subdir, subdirkey, key_num, key_den)

        Dim trial_days As Integer = 20000
        Dim num_days As Integer = 7
        If IO.File.Exists(dirv3 & "key/86512371420.txt") = True Then
            num_days = 30
        End If
        dts.subdir = subdir
        dts.subdirkey = subdir & "key/"
        dts.key_num = key_num
        dts.key_den = key_den
        dts.trial_days = num_days
        dts.app_folder = "Save2Spend Home Budgeting"


        Dim first_time_install As Boolean = True


        Dim RightNow As Date = IO.Directory.GetCreationTime(subdir)
        Dim di As New IO.DirectoryInfo(subdir)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*", IO.SearchOption.AllDirectories)
        Dim dra As IO.FileInfo
        For Each dra In diar1
            If DateTime.Compare(dra.LastWriteTime, RightNow) < 0 Then
                RightNow = dra.LastWriteTime
            End If
        Next
        If DateDiff("d", RightNow, Now) > num_days Then
            trial_days = -1
            If System.IO.File.Exists(subdirkey & "key.txt") Then
                Dim ts1 As String
                Dim fs1 As System.IO.FileStream
                Dim s1 As System.IO.StreamReader

                fs1 = New System.IO.FileStream(subdirkey & "key.txt", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                s1 = New System.IO.StreamReader(fs1)
                s1.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                ts1 = s1.ReadLine
                s1.Close()
                fs1.Close()
                If IsNumeric(ts1) And ts1.Length = 11 Then
                    Dim first5, last6, intvalue As Integer
                    first5 = CInt(ts1.Substring(0, 5))
                    last6 = CInt(ts1.Substring(5, 6))
                    intvalue = first5 * key_num / key_den
                    If intvalue.Equals(last6) = False Then
                        MsgBox("Invalid key found in key file.")
                        first_time_install = False
                    Else

                        first_time_install = True
                        trial_days = 20000
                    End If
                Else
                    MsgBox("Invalid key found in key file. ")
                    first_time_install = False
                End If
            Else
                first_time_install = False
                dts.max_allowed = -1
            End If
        End If
        If trial_days = 20000 Then
            Return True
        End If
        Return False


    End Function

    ''' <summary>
    ''' Saves the referrer's email to dirv3 key/ref.txt, opens the registration page with it, and
    ''' shows the referral page in the embedded browser.
    ''' </summary>
    Private Sub PaidForByAReferralToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PaidForByAReferralToolStripMenuItem.Click
        ref_emailid = InputBox("Enter emailid of the person who referred this to you and has agreed to pay your subscription")
        If ref_emailid > "" Then
            subs.cd(dirv3 & "key/")
            Dim fs2 As New System.IO.FileStream(dirv3 & "key/ref.txt", System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
            Dim s2 As New System.IO.StreamWriter(fs2)
            s2.WriteLine(ref_emailid)
            s2.Close()
            fs2.Close()
            MsgBox("Press OK and a browser will open with www.GardeDex.example. Register for a free account and you will be setup to access ALL apps as long as your referrer allows.")
            ' Uri.EscapeDataString percent-encodes the email for the query string. For example,
            ' "@" becomes "%40", and a "&" in the text cannot start a new parameter.
            subs.start_file("http://www.GardeDex.example/register.aspx?refer_emailid=" & Uri.EscapeDataString(ref_emailid))
            WebBrowser1.Navigate("http://www.GardeDex.example/ads/ref_ad1.aspx?ref=" & Uri.EscapeDataString(ref_emailid))
            ' The browser, its label and the panel are made visible only after a referrer has been
            ' entered and saved.
            WebBrowser1.Visible = True
            Label8.Visible = True
            Panel3.Visible = True
        End If
    End Sub

    Private Sub Button45_Click(sender As System.Object, e As System.EventArgs) Handles Button45.Click
        ' The app behind this button opens only once dts.password is set, because the message
        ' below says its data is encrypted with the password. Without a password nothing else in
        ' this handler runs.
        If dts.password > "" Then


            dts.main_app = ""

            Dim subdir As String = dir & "Team2Manage/"
            Dim subdirkey As String = subdir & "key/"

            If IO.Directory.Exists(subdir) = False Then
                If IO.Directory.Exists("C:/Team2Manage/") = True Then
                    IO.Directory.Move("C:/Team2Manage/", subdir)
                    subs.cd(subdirkey)
                Else
                    ' T2M_main is marked as a first install only when neither folder existed.
                    T2M_main.first_time_install = True
                    subs.cd(subdir)
                    subs.cd(subdirkey)
                End If
            End If
            check_subscription_codes()
            ' Here the folder label is passed to the check as an argument rather than fixed inside
            ' it.
            If sub_valid = True Or check_key_xxx(subdir, subdirkey, 99, 89, "Team2Manage for Managers") Then
                T2M_main.ShowDialog()
            Else
                MaxLimit.ShowDialog()
            End If
        Else
            MsgBox("This app stores encrypted data and so needs a password as a key for encryption. Please set a password using the top menu --> password protect --> set password and then try again")
        End If
    End Sub

    ''' <summary>
    ''' General form of check_key_icr and check_key_s2s. It runs the same trial window and key file
    ''' test, but takes dts.app_folder from the app_folder argument.
    ''' </summary>
    Function check_key_xxx(subdir, subdirkey, key_num, key_den, app_folder)

        Dim trial_days As Integer = 20000
        Dim num_days As Integer = 7
        If IO.File.Exists(dirv3 & "key/86512371420.txt") = True Then
            num_days = 30
        End If
        dts.subdir = subdir
        dts.subdirkey = subdir & "key/"
        dts.key_num = key_num
        dts.key_den = key_den
        dts.trial_days = num_days
        dts.app_folder = app_folder


        Dim first_time_install As Boolean = True


        Dim RightNow As Date = IO.Directory.GetCreationTime(subdir)
        Dim di As New IO.DirectoryInfo(subdir)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*", IO.SearchOption.AllDirectories)
        Dim dra As IO.FileInfo
        For Each dra In diar1
            If DateTime.Compare(dra.LastWriteTime, RightNow) < 0 Then
                RightNow = dra.LastWriteTime
            End If
        Next
        If DateDiff("d", RightNow, Now) > num_days Then
            trial_days = -1
            If System.IO.File.Exists(subdirkey & "key.txt") Then
                Dim ts1 As String
                Dim fs1 As System.IO.FileStream
                Dim s1 As System.IO.StreamReader

                fs1 = New System.IO.FileStream(subdirkey & "key.txt", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                s1 = New System.IO.StreamReader(fs1)
                s1.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
                ts1 = s1.ReadLine
                s1.Close()
                fs1.Close()
                If IsNumeric(ts1) And ts1.Length = 11 Then
                    Dim first5, last6, intvalue As Integer
                    first5 = CInt(ts1.Substring(0, 5))
                    last6 = CInt(ts1.Substring(5, 6))
                    intvalue = first5 * key_num / key_den
                    If intvalue.Equals(last6) = False Then
                        MsgBox("Invalid key found in key file.")
                        first_time_install = False
                    Else

                        first_time_install = True
                        trial_days = 20000
                    End If
                Else
                    MsgBox("Invalid key found in key file. ")
                    first_time_install = False
                End If
            Else
                first_time_install = False
                dts.max_allowed = -1
            End If
        End If
        If trial_days = 20000 Then
            Return True
        End If

        Return False


    End Function

End Class

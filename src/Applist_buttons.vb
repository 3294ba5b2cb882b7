Partial Public Class Applist_buttons
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Buttonhead As System.Windows.Forms.Button
    Friend WithEvents Buttonphoto As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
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
    Public dirv3_old As String
    Public main_dir As String
    Public photo_dir As String
    Public photo_data_dir As String
    Public first_time_install As Boolean
    Public continue_status As Boolean
    Public photo_first_time As Boolean

    Private Sub Applist_buttons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Directories for settings file and user files
        dir = "C:/EvraNo Data Tracking Apps/"
        dirv3 = dir & "EvraNo Data Tracking Apps v3/"
        dirv3_old = "C:/EvraNo Data Tracking Apps v3/"
        first_time_install = False
        ' This runs before the Move below. Directory.Move does not create the parent of its
        ' destination, so dir has to be in place first.
        subs.cd(dir)
        ' When the v3 folder is missing but the older root-level folder exists, it is moved rather
        ' than recreated, so existing user data is kept. Only when neither folder exists is this
        ' treated as a first install and the three subfolders made.
        If System.IO.Directory.Exists(dirv3) = False Then
            If System.IO.Directory.Exists(dirv3_old) = True Then
                System.IO.Directory.Move(dirv3_old, dirv3)
            Else
                first_time_install = True
                System.IO.Directory.CreateDirectory(dirv3)
                subs.cd(dirv3 & "customnames")
                subs.cd(dirv3 & "settings")
                subs.cd(dirv3 & "print")
            End If

        End If


        'Custom 1 data is also to be stored at the dir folder path for the main application.
        If System.IO.Directory.Exists(dir & "EvraNo Custom 1") = False Then
            ' This is the same migration for Custom 1: an older root-level folder is moved under
            ' dir. On both paths the key subfolder is then passed to subs.cd.
            If System.IO.Directory.Exists("C:/EvraNo Custom 1") = True Then
                System.IO.Directory.Move("C:/EvraNo Custom 1", dir & "EvraNo Custom 1")
                subs.cd(dir & "EvraNo Custom 1/key")
            Else
                subs.cd(dir & "EvraNo Custom 1")
                subs.cd(dir & "EvraNo Custom 1/key")
            End If
        End If

        'Load the names of the custom buttons
        get_custom_button_names()

        'Disable all buttons except main app button
        main_button_id = 16
        ' main_button_id must stay 16 and default_id must stay 48 so they agree with
        ' Button16_Click, which uses online_app_id 48.
        default_id = 48
        app_name = "Personal Address History"
        disable_other_buttons(main_button_id)
        ' Passing True searches nested containers, such as FlowLayoutPanel1, as well as the form
        ' itself. temp_head(0) throws if no control named Buttonhead exists.
        Dim temp_head() As Control = Me.Controls.Find("Buttonhead", True) ''It is a form button
        CType(temp_head(0), Button).Text = app_name
        CType(temp_head(0), Button).Width = 300
        CType(temp_head(0), Button).Height = 77
        CType(temp_head(0), Button).Font = New Font("", 14)

        'Check if password is required to continue. If yes, close if password is not entered, else continue
        If System.IO.File.Exists(dirv3 & "key/pwd.txt") = True Then
            check_pass()
            If continue_status = False Then
                ' Close and Application.Exit do not leave this Sub, so the lines below still run
                ' after a failed check.
                Me.Close()
                Application.Exit()
            Else
                ''Application opens normally
            End If
        Else
            ''Application opens normally
        End If
        ' This runs on every path. After a failed check_pass, dts.password was reset to empty, so
        ' dts1.password is empty as well.
        dts1.password = dts.password

    End Sub


    Private Sub disable_other_buttons(ByVal btn_main As Object)
        'Disable all buttons except main app button
        CheckBox2.Checked = False
        ' This covers the fixed tracker buttons 1 to 30 and the custom buttons 31 to 40. Each
        ' Button1 to Button40 must exist on the form, because temp(0) throws when Find returns an
        ' empty array.
        For i = 1 To 40
            ' btn_main is an Object, so this comparison with the loop counter is late-bound. Pass
            ' an integer button number such as 16.
            If Not (i = btn_main) Then
                Dim temp() As Control = Me.Controls.Find("Button" & i, True)
                CType(temp(0), Button).Enabled = False
            End If
        Next

        Buttonphoto.Enabled = False
        Label5.Enabled = False
        Label3.Enabled = False
    End Sub


    ''' <summary>
    ''' This mirrors disable_other_buttons and also undoes its CheckBox2 and label changes. The same
    ''' rule applies: every Button1 to Button40 must exist.
    ''' </summary>
    Private Sub enable_other_buttons(ByVal btn_main As Object)
        For i = 1 To 40
            If Not (i = btn_main) Then
                Dim temp() As Control = Me.Controls.Find("Button" & i, True)
                CType(temp(0), Button).Enabled = True
            End If
        Next
        Buttonphoto.Enabled = True
        Label5.Enabled = True
        Label3.Enabled = True
        CheckBox2.Checked = True
    End Sub


    Private Sub direct_to_app(ByVal sender As System.Object, ByVal e As System.Object)
        ' This routes to Button4_Click, so the passwords tracker opens with online_app_id 39.
        Button4_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Only the ten custom buttons are refreshed, because theirs is the only text that can change
    ''' at run time.
    ''' </summary>
    Private Sub refresh_custom_button_names()
        Button31.Refresh()
        Button32.Refresh()
        Button33.Refresh()
        Button34.Refresh()
        Button35.Refresh()
        Button36.Refresh()
        Button37.Refresh()
        Button38.Refresh()
        Button39.Refresh()
        Button40.Refresh()
    End Sub

    ''' <summary>
    ''' Custom buttons 31 to 40 take their text from name1 to name10, so the button number minus 30
    ''' gives the file number.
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
    ''' This returns the first line of customnames/nameN.txt. If that file is missing, it returns
    ''' "Custom N" instead, for example "Custom 3" for number 3. An empty file gives Nothing, which
    ''' leaves the button with blank text.
    ''' </summary>
    Function get_name(ByVal number)
        If System.IO.File.Exists(dirv3 & "customnames/name" & number & ".txt") = True Then
            Dim fs As IO.FileStream = New IO.FileStream(dirv3 & "customnames/name" & number & ".txt", _
                                                       IO.FileMode.Open, IO.FileAccess.Read)
            Dim sr As IO.StreamReader = New IO.StreamReader(fs)
            sr.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            Dim custom_name As String = sr.ReadLine()
            sr.Close()
            fs.Close()
            Return (custom_name)
        Else
            Return "Custom " & number
        End If
    End Function

    Sub check_pass()
        ' dts.password is cleared first, so every failure path below leaves it empty. Only a
        ' matching password sets it.
        dts.password = ""
        get_pass.ShowDialog()
        If password = "" Then
            MsgBox("No password Entered, please start application again.")
            continue_status = False
        ElseIf password.Length > 8 Then
            MsgBox("Password has to be less than 8 characters, please start application again.")
            continue_status = False
        Else
            Dim fs1 As IO.FileStream = New IO.FileStream(dirv3 & "key/pwd.txt", _
                                                       IO.FileMode.Open, IO.FileAccess.Read)
            Dim sr1 As IO.StreamReader = New IO.StreamReader(fs1)
            sr1.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            ' Only the first line of pwd.txt is compared. It must match, exactly, the Base64 text
            ' of Key as it stands after CreateKey(password).
            Dim key_chk As String = sr1.ReadLine
            sr1.Close()
            fs1.Close()
            CreateKey(password)
            If key_chk <> Convert.ToBase64String(Key) Then
                MsgBox("Incorrect Password, Application Terminating")
                continue_status = False
            Else
                dts.password = password
                continue_status = True
            End If
        End If
    End Sub


    'BEGIN PHOTO MANAGEMENT CODE SECTION
    Private Sub Buttonphoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        '******code to save what app called the photo management***********

        dts.main_app = ""
        If System.IO.Directory.Exists(main_dir) = False Then
            System.IO.Directory.CreateDirectory(main_dir)
        End If

        If System.IO.Directory.Exists(photo_dir) = False Then
            System.IO.Directory.CreateDirectory(photo_dir)
        End If


        ' photo_first_time is set, and photo_folder shown, only when photo_data_dir did not exist.
        ' This happens on the first run of the photo archive.
        If System.IO.Directory.Exists(photo_data_dir) = False Then
            System.IO.Directory.CreateDirectory(photo_data_dir)
            photo_first_time = True
            photo_folder.ShowDialog()
        End If

        ' photo_view opens only when check_key_photo returns True. Otherwise the click does
        ' nothing further.
        Dim check_bin As Boolean = subs.check_key_photo(photo_dir, Asc("X"), Asc("A"))
        If check_bin = True Then
            photo_view.ShowDialog()
        End If

    End Sub 'Photos button code


    '*******************Button control for home repair/maintenance****************************
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each tracker button sets main_app and online_app_id before calling check_trial, so
        ' check_trial sees the values for this app. The pair of values passed to check_trial
        ' differs from one button to the next.
        dts.main_app = "Home Repair -Home Maintenance Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("W"), Asc("%"))
    End Sub '******Buttoncontrol for home repair/maintenance********

    '*******************Button control for healthrecord****************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Health Records -DeskTop Health Records" 'code to save what app called the photo management
        dts1.online_app_id = 1
        check_trial(Asc("Y"), Asc("-"))
    End Sub

    '*******************Button control for car servicing****************************
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Car Servicing -Car Servicing Catalog" 'code to save what app called the photo management
        dts1.online_app_id = 4
        check_trial(Asc("M"), Asc("."))
    End Sub


    '*******************Button control for passwords****************************
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Passwords Storage -Passwords Info Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 39
        check_trial(Asc("M"), Asc("H"))
    End Sub

    '*******************Button control for book reading****************************
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Book Reading -Book Reading Records" 'code to save what app called the photo management
        dts1.online_app_id = 11
        check_trial(Asc("M"), Asc("*"))
    End Sub

    '*******************Button control for allergies****************************
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Allergies -Suspected Allergy Tracking software" 'code to save what app called the photo management
        dts1.online_app_id = 20
        check_trial(Asc(">"), Asc("%"))
    End Sub

    '*******************Button control for shopping list****************************
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Shopping Lists -Current Shopping List Tracking" 'code to save what app called the photo management
        dts1.online_app_id = 44
        check_trial(Asc("c"), Asc("9"))
    End Sub

    '*******************Button control for outstanding debt*************************
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Outstanding Debt -Outstanding Debt Tracker" 'code to save what app called the photo management
        dts1.online_app_id = 41
        check_trial(Asc("L"), Asc("-"))
    End Sub


    '*******************Button control for jobs*************************
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Jobs -Job Opportunities Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 2
        check_trial(Asc("V"), Asc("M"))
    End Sub

    '*******************Button control for retirement****************************
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Retirement Accounts -Retirement Savings Acct Info" 'code to save what app called the photo management
        dts1.online_app_id = 40
        check_trial(Asc("Y"), Asc("7"))
    End Sub

    '*******************Button control for kids activities****************************
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Kids Activities -Kids Activities Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 43
        check_trial(Asc("J"), Asc("="))
    End Sub


    '*******************Button control for weight*************************
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Weight and Exercise -Weight and Exercise Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 42
        check_trial(Asc("V"), Asc("1"))
    End Sub

    '*******************Button control for travel *************************
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Travel Records -Travel Log Software" 'code to save what app called the photo management
        dts1.online_app_id = 6
        check_trial(Asc("W"), Asc("N"))
    End Sub

    '*******************Button control for Course Work ****************************
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Student Coursework -Student Coursework Tracker" 'code to save what app called the photo management
        dts1.online_app_id = 15
        check_trial(Asc("X"), Asc("M"))
    End Sub

    '************************************ PERSONAL SECTION ENDED *************************************

    '*******************Button control for friends*************************
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Friends Addresses -Friends addresses Tracker" 'code to save what app called the photo management
        dts1.online_app_id = 23
        check_trial(Asc("H"), Asc("B"))
    End Sub


    '*******************Button control for PERSONAL ADDRESS HISTORY************************
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Personal Address History -Personal Address History Tracker" 'code to save what app called the photo management
        dts1.online_app_id = 48
        check_trial(Asc("O"), Asc("-"))
    End Sub



    '***************************************** BEGIN SALES CODE *****************************************
    'end of personal addresses code
    '*******************Button control for sales Leads*************************
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Sales Leads -Sales Leads Information Tracker" 'code to save what app called the photo management
        dts1.online_app_id = 10
        check_trial(Asc("H"), Asc("*"))
    End Sub


    '*******************Button control for marketing events*************************
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Marketing Events -Marketing Events Recordkeeping" 'code to save what app called the photo management
        dts1.online_app_id = 9
        check_trial(Asc("L"), 29)
    End Sub
    '***************************************** END SALES CODE *****************************************

    '*******************Button control for weekly tasks*************************
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Weekly Tasks -Weekly Task Log" 'code to save what app called the photo management
        dts1.online_app_id = 7
        check_trial(Asc("W"), 27)
    End Sub



    '***************************************** BEGIN EXECUTIVE CODE *****************************************
    '*******************Button control for executive info records*************************
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Executive Info Records -Executive Information Records" 'code to save what app called the photo management
        dts1.online_app_id = 5
        check_trial(Asc("X"), Asc("E"))
    End Sub

    '*******************Button control for email templates records*************************
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Email Templates -Email Templates Records" 'code to save what app called the photo management
        dts1.online_app_id = 65
        check_trial(Asc("C"), Asc("-"))
    End Sub


    '************************************ EXECUTIVE SECTION ENDED *************************************
    '***************************************** BEGIN JOURNALIST CODE *****************************************
    '*******************Button control for Journalist info management*************************
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Journalist Info Mgmt -Journalist Info Mgmt" 'code to save what app called the photo management
        dts1.online_app_id = 66
        check_trial(Asc("["), Asc("O"))
    End Sub
    '***************************************** END JOURNALIST CODE *****************************************


    'MAIN BUTTON SPORT CODE BEGINS HERE
    ' ***************************************FOOTBALL*************************************
    '*******************Button control for football*************************
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Football data -Personal Football Notes" 'code to save what app called the photo management
        dts1.online_app_id = 25
        check_trial(Asc("A"), Asc("/"))
    End Sub


    '***************************************BASKETBALL*************************************
    '*******************Button control for Basketball*************************
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Basketball data -Personal Basketball Notes" 'code to save what app called the photo management
        dts1.online_app_id = 27
        check_trial(Asc("["), Asc("M"))
    End Sub

    '***************************************BASEBALL*************************************
    '*******************Button control for Baseball*************************
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Baseball data -Personal Baseball Notes" 'code to save what app called the photo management
        dts1.online_app_id = 26
        check_trial(Asc(">"), Asc("1"))
    End Sub

    '***************************************HOCKEY*************************************
    '*******************Button control for Hockey*************************
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Hockey data -Personal Hockey Notes" 'code to save what app called the photo management
        dts1.online_app_id = 28
        check_trial(Asc("\"), Asc("?"))
    End Sub


    '***************************************GOLF*************************************
    '*******************Button control for Golf*************************
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Golf data -Personal Golf Notes" 'code to save what app called the photo management
        dts1.online_app_id = 67
        check_trial(Asc("W"), Asc("4"))
    End Sub


    '***************************************SOCCER*************************************
    '*******************Button control for Soccer*************************
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Soccer data -Personal Soccer Notes" 'code to save what app called the photo management
        dts1.online_app_id = 29
        check_trial(Asc("S"), Asc("G"))
    End Sub

    '***************************************CRICKET*************************************
    '*******************Button control for Cricket*************************
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        dts.main_app = "Cricket data -Personal Cricket Notes" 'code to save what app called the photo management
        dts1.online_app_id = 32
        check_trial(Asc("M"), Asc("="))
    End Sub

    ' ***************************************OTHER SPORTS*************************************
    '*******************Button control for Other Sports*************************
    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        dts.main_app = "Other sports -Personal Other Sports Notes" 'code to save what app called the photo management
        dts1.online_app_id = 68
        check_trial(Asc("V"), Asc(";"))
    End Sub


    'Custom codes begin at 31
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 1 -EvraNo Custom 1" 'code to save what app called the photo management
        ' All ten custom buttons share online_app_id 3, the same id Button2 uses. They differ only
        ' in main_app and the check_trial pair.
        dts1.online_app_id = 3
        check_trial(Asc("M"), Asc("C"))
    End Sub


    'Custom codes begin at 31
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 2 -EvraNo Custom 2" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("O"), Asc("E"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The assignments here come in the opposite order to the other buttons. Both are done
        ' before check_trial runs, so the order does not matter.
        dts1.online_app_id = 3
        dts.main_app = "Custom 3 -EvraNo Custom 3" 'code to save what app called the photo management
        check_trial(Asc("N"), Asc("D"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 4 -EvraNo Custom 4" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("C"), Asc("9"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 5 -EvraNo Custom 5" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("E"), Asc(";"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 6 -EvraNo Custom 6" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("G"), Asc("C"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 7 -EvraNo Custom 7" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("T"), Asc("J"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 8 -EvraNo Custom 8" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("U"), Asc("E"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 9 -EvraNo Custom 9" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("Q"), Asc("C"))
    End Sub


    'Custom codes begin at 31
    Public Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Custom 10 -EvraNo Custom 10" 'code to save what app called the photo management
        dts1.online_app_id = 3
        check_trial(Asc("9"), Asc("/"))
    End Sub


    ''' <summary>
    ''' Process.Start with a URL hands it to the default browser through the shell.
    ''' </summary>
    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("http://www.evrano.com")
    End Sub
End Class

' Startup form for the data tracking apps. On load it fills the shared path variables and moves
' older folders from the drive root into the main data folder, or creates new ones on a first
' install. It then sets the headline app button, shows the startup dialogs and applies the
' password check. Last, it shows or hides the referral ad. The path variables must be assigned
' before the folder checks and everything after them, because every later path is built from them.
Imports System.IO
Partial Public Class Applist
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Buttonhead As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel12 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel11 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel10 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel13 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel14 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel

    Friend WithEvents EnterUnlockCodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtendTrialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlockAllAppsSubscriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnlockSingleAppPurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel15 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel16 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel17 As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents PaidForByAReferralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button45 As System.Windows.Forms.Button

    Private Sub Applist_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' dirv3 is built from dir, so it becomes "C:/EvraNo Data Tracking Apps/EvraNo Data
        ' Tracking Apps v3/". System.IO on Windows accepts forward slashes.
        dir = "C:/EvraNo Data Tracking Apps/"
        dirv3 = dir & "EvraNo Data Tracking Apps v3/" 'dir location extension to get updated files - for upgrades
        dirv3_old = "C:/EvraNo Data Tracking Apps v3/" 'dir location extension to get updated files - for upgrades
        main_dir = dir
        photo_dir = main_dir & "Photo Organizer by EvraNo/" 'the organiser's own folder, its trial runs from here
        photo_data_dir = photo_dir & "PhotoBooks/" 'every subfolder is a PhotoBook
        photo_flag_dir = dirv3 & "settings/" 'flags of the tips not to show again, kept out of photo_dir whose times date the trial
        ' Reset on every load and set to True only when neither the new nor the old v3 folder
        ' exists, so the Benefits dialog appears only on that first run.
        first_time_install = False
        subs.cd(dir)

        Dim arr() As Control

        ' If the v3 folder already sits under dir, nothing here runs. Otherwise an old copy at the
        ' drive root is moved in with its contents, and only when that copy is also missing is it
        ' treated as a first install.
        If Directory.Exists(dirv3) = False Then
            If Directory.Exists(dirv3_old) = True Then
                Directory.Move(dirv3_old, dirv3)
            Else
                first_time_install = True
                ' The new folder and its customnames, settings and print subfolders are all
                ' prepared before the load goes on.
                Directory.CreateDirectory(dirv3) 'make new directory
                subs.cd(dirv3 & "customnames")
                subs.cd(dirv3 & "settings")
                subs.cd(dirv3 & "print")
            End If
        End If

        ' Same move-or-create pattern for the custom folder; in both branches the key subfolder is
        ' passed to subs.cd.
        If Directory.Exists(dir & "EvraNo Custom 1") = False Then
            If Directory.Exists("C:/EvraNo Custom 1") = True Then
                Directory.Move("C:/EvraNo Custom 1", dir & "EvraNo Custom 1")
                subs.cd(dir & "EvraNo Custom 1/key")
            Else
                subs.cd(dir & "EvraNo Custom 1")
                subs.cd(dir & "EvraNo Custom 1/key")
            End If

        End If

        get_custom_button_names()
        ' Must come before the Buttonhead lines, because it assigns Main_app_desc, which they
        ' read. Here the id is 16 and the default is 48.
        set_main_button_app(16, 48, "Personal Address History")
        ' Find with True searches nested containers as well; arr(0) assumes a control named
        ' Buttonhead exists.
        arr = Me.Controls.Find("Buttonhead", True)
        DirectCast(arr(0), Button).Text = Main_app_desc
        DirectCast(arr(0), Button).Width = 400
        DirectCast(arr(0), Button).Height = 90
        DirectCast(arr(0), Button).Font = New Font("", 16)
        ' ShowDialog is modal, so Benefits opens only after flash99 is closed.
        flash99.ShowDialog()
        If first_time_install Then
            Benefits.ShowDialog()
        End If

        ' The password step runs only when pwd.txt exists. If continue_status ends up False, the
        ' app closes, and Exit Sub skips the rest of the setup.
        If File.Exists(dirv3 & "key/pwd.txt") = True Then
            check_pass()
            If continue_status = False Then
                Me.Close()
                Application.Exit()
                Exit Sub
            End If
        End If
        dts1.password = dts.password
        ' Only the first line of ref.txt is read, and it is passed as the ref query value of the
        ' ad page.
        If File.Exists(dirv3 & "key/ref.txt") = True Then
            Dim fstr1 As New FileStream(dirv3 & "key/ref.txt", FileMode.Open, FileAccess.Read)
            Dim str1 As New StreamReader(fstr1)
            str1.BaseStream.Seek(0, SeekOrigin.Begin)
            ref_emailid = str1.ReadLine
            str1.Close()
            fstr1.Close()
            WebBrowser1.Navigate("http://www.vendor-site.example/ads/ref_ad1.aspx?ref=" & ref_emailid)

            ' The browser, Label8 and Panel3 are always shown or hidden together, depending on
            ' whether ref.txt exists.
            WebBrowser1.Visible = True
            Label8.Visible = True
            Panel3.Visible = True

        Else
            Label8.Visible = False
            WebBrowser1.Visible = False
            Panel3.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' The parameters are typed Object, so values of any type are accepted and stored unchanged in
    ''' the shared variables. LinkLabel1 is relabelled at once from the new name.
    ''' </summary>
    Private Sub set_main_button_app(ByVal bid As Object, ByVal def_id As Object, ByVal a_name As Object)
        'bid = cbid, def_id - integer
        main_button_id = bid
        default_id = def_id
        Main_app_desc = a_name
        LinkLabel1.Text = "Online storage on www.vendor-site.example for " & Main_app_desc

    End Sub
    ''' <summary>
    ''' Has the (sender, e) event-handler shape, so it can be attached to a control's events and
    ''' forward them to Button4_Click with the same arguments.
    ''' </summary>
    Private Sub direct_to_app(ByVal sender As Object, ByVal e As Object)
        Button4_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Refresh invalidates and immediately redraws each of the ten buttons, Button31 to Button40,
    ''' so a changed caption shows without waiting for the next paint.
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

End Class

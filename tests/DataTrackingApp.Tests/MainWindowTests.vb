''' <summary>The main window Applist, as the program starts it, and its jobs.</summary>
Public Class MainWindowTests
    Inherits Scratch_test

    ''' <summary>
    ''' Closes whatever form comes next without checking its type.
    ''' </summary>
    Private Shared ReadOnly close_stages As Action(Of Form) = Sub(f) f.Close()

    ''' <summary>
    ''' The type check fails the test when a window other than the expected one appears.
    ''' </summary>
    Private Shared Function Close_as(ByVal t As Type) As Action(Of Form)
        Return Sub(f)
                   Assert.IsType(t, f)
                   f.Close()
               End Sub
    End Function

    ''' <summary>
    ''' Pass second as Nothing when the first entry is refused before any confirmation prompt
    ''' appears. Then only one Enter_text is queued before the answer.
    ''' </summary>
    Private Shared Sub Set_password(ByVal main As Data_Tracking_App.Applist, ByVal first As String, ByVal second As String, ByVal answer As Action(Of Form))
        If second Is Nothing Then
            Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Enter_text(first), answer)
        Else
            Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Enter_text(first), Ui.Enter_text(second), answer)
        End If
    End Sub

    <Fact>
    Public Sub Start_makes_the_folder_tree_and_labels_the_custom_buttons()
        Dim main = Ui.Start_fresh()
        ' A fresh start creates these folders.
        For Each folder In {dirv3 & "customnames", dirv3 & "settings", dirv3 & "print", dir & "EvraNo Custom 1/key"}
            Assert.True(Directory.Exists(folder), folder)
        Next
        Assert.Equal("Custom 3", main.Button33.Text)

        ' The name file's first line sets the label; the trailing line feed does not become part
        ' of it. Button31 to Button40 carry Custom 1 to Custom 10, so Button33 reads name3.txt.
        File.WriteAllText(dirv3 & "customnames/name3.txt", "Garden Log" & vbLf)
        Ui.Reset_forms()
        main = Ui.Start_main(Ui.Click("Continue to Apps"))
        Assert.Equal("Garden Log", main.Button33.Text)
        Assert.Equal("Custom 1", main.Button31.Text)
        Assert.Equal("Custom 10", main.Button40.Text)
    End Sub

    ''' <summary>Folders left at the old root place are moved in; that is no first install, so the
    ''' welcome screen stays away. The header button opens Personal Address History.</summary>
    <Fact>
    Public Sub Old_root_folders_are_moved_in_and_the_header_button_opens_its_tracker()
        Directory.CreateDirectory("C:/EvraNo Data Tracking Apps v3/customnames")
        File.WriteAllText("C:/EvraNo Data Tracking Apps v3/customnames/name1.txt", "Old Custom")
        Directory.CreateDirectory("C:/EvraNo Custom 1")
        File.WriteAllText("C:/EvraNo Custom 1/old.xml", "<r/>")
        ' The trial notice is answered with Continue to Apps. Afterwards the old folder is gone,
        ' its name file labels Button31, its data sits under dir, and a key folder is still made.
        Dim main = Ui.Start_main(Ui.Says("After trial, all Apps", "Continue to Apps"))
        Assert.False(Directory.Exists("C:/EvraNo Data Tracking Apps v3"))
        Assert.Equal("Old Custom", main.Button31.Text)
        Assert.True(File.Exists(dir & "EvraNo Custom 1/old.xml"))
        Assert.True(Directory.Exists(dir & "EvraNo Custom 1/key"))
        Assert.Equal("Personal Address History", main.Buttonhead.Text)
        Ui.In_tracker(main, main.Buttonhead, Sub(f)
                                                 Assert.Equal("Workflow Stages - Personal Address History", f.Text)
                                                 f.Close()
                                             End Sub)
    End Sub

    <Fact>
    Public Sub Set_password_asks_twice_and_refuses_empty_long_mismatched_and_second_passwords()
        Dim main = Ui.Start_fresh()
        ' An empty entry, and the nine characters of "123456789", are each refused after the first
        ' prompt, so no confirmation is asked.
        Set_password(main, "", Nothing, Ui.Says("No password created"))
        Set_password(main, "123456789", Nothing, Ui.Says("Password has to be less than 8 characters"))
        Set_password(main, "pw12", "pw13", Ui.Says("Passwords do not match"))
        ' None of the three refusals wrote a password file.
        Assert.False(File.Exists(dirv3 & "key/pwd.txt"))
        Set_password(main, "pw12", "pw12", Ui.Says("Your password has been set to: pw12"))
        ' The stored text differs from the password, while dts1 keeps the password as typed.
        Assert.NotEqual("pw12", File.ReadAllText(dirv3 & "key/pwd.txt").Trim())
        Assert.Equal("pw12", Data_Tracking_App.My.MyProject.Forms.dts1.password)
        ' Once a password exists, the menu item refuses at once and asks for nothing.
        Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Says("Password already exists"))
    End Sub

    <Fact>
    Public Sub At_the_next_start_the_right_password_opens_the_window()
        Dim main = Ui.Start_fresh()
        Set_password(main, "pw12", "pw12", Ui.Click("OK"))
        Ui.Reset_forms()
        ' After a restart, Continue to Apps is followed by the password prompt. The correct entry
        ' leaves the main window visible.
        main = Ui.Start_main(Ui.Click("Continue to Apps"), Ui.Enter_text("pw12"))
        Assert.True(main.Visible)
        Assert.Equal("pw12", Data_Tracking_App.My.MyProject.Forms.dts1.password)
    End Sub

    ''' <summary>The window closes itself in its Load and ends the program; Mono then reports that
    ''' the closed window cannot be shown.</summary>
    <Fact>
    Public Sub At_the_next_start_a_wrong_or_no_password_ends_the_program()
        Dim main = Ui.Start_fresh()
        Set_password(main, "pw12", "pw12", Ui.Click("OK"))
        ' The loop covers two ways of failing: a wrong entry, and Cancel with nothing entered.
        ' Each gets its own message.
        For Each attempt In {Tuple.Create(Ui.Enter_text("pw99"), "Incorrect Password, Application Terminating"),
                             Tuple.Create(Ui.Click("Cancel"), "No password Entered")}
            Ui.Reset_forms()
            main = Data_Tracking_App.My.MyProject.Forms.Applist
            ' VB lambdas capture variables, not values, so a copy declared inside the loop gives
            ' each Show its own window.
            Dim started As Data_Tracking_App.Applist = main
            Ui.Run(Sub()
                       Try
                           ' The window disposes itself during Load, so Show may throw
                           ' ObjectDisposedException. That exception is swallowed so the queued
                           ' answers still get checked.
                           started.Show()
                       Catch ex As ObjectDisposedException
                       End Try
                   End Sub, Ui.Click("Continue to Apps"), attempt.Item1, Ui.Says(attempt.Item2))
            Assert.True(main.IsDisposed)
            ' The failed attempt leaves no password in dts1.
            Assert.Equal("", Data_Tracking_App.My.MyProject.Forms.dts1.password)
            ' Pending messages are processed before the next attempt starts on a reset set of
            ' forms.
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>The notices come first, one a click, until their boxes are ticked.</summary>
    <Fact>
    Public Sub The_notices_show_until_their_boxes_are_ticked()
        Dim main = Ui.Start_fresh()
        ' On the first click, the encryption notice is closed without ticking its box, then the
        ' next window is closed. On the second click the notice appears again.
        Ui.Run(Sub() main.Button1.PerformClick(), Close_as(GetType(Data_Tracking_App.prompt_enc)), close_stages)
        ' Tick_and ticks the box and clicks OK, which writes enc_disp_off.txt. From then on the
        ' file notice takes its place.
        Ui.Run(Sub() main.Button1.PerformClick(), Ui.Tick_and("OK"), close_stages)
        Assert.True(File.Exists(dirv3 & "settings/enc_disp_off.txt"))
        Ui.Run(Sub() main.Button1.PerformClick(), Close_as(GetType(Data_Tracking_App.prompt_file)), close_stages)
        Ui.Run(Sub() main.Button1.PerformClick(), Ui.Tick_and("OK"), close_stages)
        Assert.True(File.Exists(dirv3 & "settings/file_disp_off.txt"))
        ' With both boxes ticked, Button1 opens only one window.
        Ui.Run(Sub() main.Button1.PerformClick(), close_stages)
    End Sub

    <Fact>
    Public Sub Every_tracker_button_makes_its_folders_and_stages_and_opens_them()
        Dim main = Ui.Start_fresh()
        For i As Integer = 1 To 30
            ' Controls.Find with searchAllChildren set to True also finds buttons inside
            ' containers. Indexing (0) throws if a name is missing.
            Dim button As Button = CType(main.Controls.Find("Button" & i, True)(0), Button)
            Dim stages_shown As Integer = 0
            Ui.In_tracker(main, button, Sub(f)
                                            ' Stage buttons are counted by a "-" in their names,
                                            ' as in the stage file names.
                                            stages_shown = Ui.All(f).OfType(Of Button)().Count(Function(b) b.Name.Contains("-"))
                                            f.Close()
                                        End Sub)
            ' dts1.subdir is read after each tracker closes, so it names the folder of the button
            ' just clicked.
            Dim tracker As String = Data_Tracking_App.My.MyProject.Forms.dts1.subdir
            Assert.StartsWith(dir, tracker)
            For Each folder In {"enc", "key/todo", "key/done"}
                Assert.True(Directory.Exists(tracker & folder), tracker & folder)
            Next
            Dim stage_files = Directory.GetFiles(tracker & "key/stages")
            Assert.Contains(stage_files, Function(s) s.EndsWith("000-Unassigned.xml"))
            Assert.Contains(stage_files, Function(s) s.EndsWith("110-Misc.xml"))
            ' The window must show at least 6 stages and exactly one per file in key/stages.
            Assert.True(stages_shown >= 6 And stages_shown = stage_files.Length, "Button" & i & ": " & stages_shown)
        Next
    End Sub

    <Fact>
    Public Sub A_custom_button_is_set_up_first_then_opens_its_tracker()
        Dim main = Ui.Start_fresh()
        ' setup types the name and one field per line, then clicks the given button.
        Dim setup = Function(name As String, fields As String, answer As String) As Action(Of Form)
                        Return Sub(f)
                                   Dim custom = CType(f, Data_Tracking_App.Custom)
                                   custom.TextBox1.Text = name
                                   custom.TextBox2.Text = fields
                                   Ui.Click(answer)(f)
                               End Sub
                    End Function
        Dim key As String = dir & "EvraNo Custom 3/key/"
        ' Cancel saves nothing.
        Ui.In_tracker(main, main.Button33, setup("Garden Log", "Plant", "Cancel"))
        Ui.In_tracker(main, main.Button33, Sub(f)
                                               ' Two fields are refused for being too few. The
                                               ' dialog is then cancelled so the tracker does not
                                               ' open.
                                               setup("Garden Log", "Plant" & vbCrLf & "Bed", "Save")(f)
                                               Ui.Click("Cancel")(f)
                                           End Sub, Ui.Says("at least 3 field names"))
        Ui.In_tracker(main, main.Button33, Sub(f)
                                               ' Each of "Cost ($)" and "2nd Owner" breaks the
                                               ' naming rule, and no template is written.
                                               setup("Garden Log", "Plant Name" & vbCrLf & "Cost ($)" & vbCrLf & "2nd Owner", "Save")(f)
                                               Ui.Click("Cancel")(f)
                                           End Sub, Ui.Says("Field names are letters, digits and spaces and begin with a letter"))
        Assert.False(File.Exists(key & "temp.xml"))
        Ui.In_tracker(main, main.Button33, Sub(f)
                                               ' A colon is refused too. Neither refusal changes
                                               ' the button label.
                                               setup("Garden Log", "Plant" & vbCrLf & "Bed" & vbCrLf & "Note: extra", "Save")(f)
                                               Ui.Click("Cancel")(f)
                                           End Sub, Ui.Says("Field names are letters, digits and spaces and begin with a letter"))
        Assert.False(File.Exists(key & "temp.xml"))
        Assert.Equal("Custom 3", main.Button33.Text)
        ' Four valid fields make Save write the template, relabel Button33, and store the name on
        ' the first line of name3.txt.
        Ui.In_tracker(main, main.Button33, setup("Garden Log", "Plant" & vbCrLf & "Bed" & vbCrLf & "Date Sown" & vbCrLf & "Notes", "Save"))
        Assert.Equal("Garden Log", main.Button33.Text)
        Assert.Equal("Garden Log", File.ReadAllLines(dirv3 & "customnames/name3.txt")(0))
        Dim template As New Xml.XmlDocument
        template.Load(key & "temp.xml")
        Assert.Equal("EvraNo_Custom_3", template.DocumentElement.Name)
        ' The root element is the folder name with spaces turned into underscores, and the field
        ' names follow the same rule ("Date Sown" becomes Date_Sown).
        Assert.Equal({"Plant", "Bed", "Date_Sown", "Notes"}, template.DocumentElement.ChildNodes.Cast(Of Xml.XmlNode)().Select(Function(n) n.Name).ToArray())
        Ui.In_tracker(main, main.Button33, Sub(f)
                                               ' The stages window is titled from the folder name,
                                               ' not from the new label.
                                               Assert.Equal("Workflow Stages - Custom 3", f.Text)
                                               f.Close()
                                           End Sub)
    End Sub

    ''' <summary>A tracker whose data is older than its 7 day trial stays shut behind maxlimit,
    ''' which refuses a wrong key.</summary>
    <Fact>
    Public Sub After_the_trial_a_tracker_stays_shut_and_a_wrong_key_is_refused()
        Dim tracker As String = dir & "Home Maintenance Recordkeeping/"
        Directory.CreateDirectory(tracker)
        File.WriteAllText(tracker & "old.xml", "<r/>")
        ' A data file written 9 days ago is past the 7-day trial, so the tracker opens maxlimit
        ' instead of its stages.
        File.SetLastWriteTime(tracker & "old.xml", Now.AddDays(-9))
        Dim main = Ui.Start_fresh()
        Ui.In_tracker(main, main.Button2, Sub(f)
                                              Assert.IsType(Of Data_Tracking_App.maxlimit)(f)
                                              Assert.Contains("7 days Trial over", f.Text)
                                              Ui.Enter_text("12345000001", "Apply purchase key for this App")(f)
                                              ' After the refused key, maxlimit stays open. The
                                              ' window is closed here so Ui.In_tracker can return.
                                              Assert.True(f.Visible)
                                              f.Close()
                                          End Sub, Ui.Says("Invalid key. Try again."))
        ' The refusal leaves max_allowed at -1 and writes no key file.
        Assert.Equal(-1, Data_Tracking_App.My.MyProject.Forms.dts1.max_allowed)
        Assert.False(File.Exists(tracker & "key/key.txt"))
    End Sub

    <Fact>
    Public Sub Extend_trial_and_unlock_all_refuse_wrong_codes_and_unlock_single_explains()
        Dim main = Ui.Start_fresh()
        ' Wrong codes for the extend-trial and unlock-all items are each refused with a message.
        ' The unlock-single item only explains itself.
        Ui.Run(Sub() Ui.Activate(main.ExtendTrialToolStripMenuItem), Ui.Enter_text("12345"), Ui.Says("Extend trial code is invalid"))
        Ui.Run(Sub() Ui.Activate(main.UnlockAllAppsSubscriptionToolStripMenuItem), Ui.Enter_text("12345678901"), Ui.Says("Invalid code for this month"))
        Ui.Run(Sub() Ui.Activate(main.UnlockAllAppsSubscriptionToolStripMenuItem), Ui.Enter_text("../key/pwd"), Ui.Says("Invalid code for this month"))
        Ui.Run(Sub() Ui.Activate(main.UnlockSingleAppPurchaseToolStripMenuItem), Ui.Says("When trial for a specific App expires"))
        Assert.False(File.Exists(dirv3 & "key/86512371420.txt"))
        ' None of the refused codes writes a file or sets sub_valid.
        Assert.False(main.sub_valid)
    End Sub

    <Fact>
    Public Sub A_referral_is_kept_and_shows_the_sponsor_panel_also_at_the_next_start()
        Dim main = Ui.Start_fresh()
        Assert.False(main.Panel3.Visible)
        ' The referral address is kept on the first line of ref.txt, and the sponsor panel
        ' appears.
        Ui.Run(Sub() Ui.Activate(main.PaidForByAReferralToolStripMenuItem), Ui.Enter_text("friend@example.com"), Ui.Says("Register for a free account"))
        Assert.Equal("friend@example.com", File.ReadAllLines(dirv3 & "key/ref.txt")(0))
        Assert.True(main.Panel3.Visible)
        ' The register page is opened with the address URL-encoded, so "@" becomes %40.
        Assert.Contains("http://www.GardeDex.example/register.aspx?refer_emailid=friend%40example.com", Ui.Opened())
        Ui.Reset_forms()
        ' After a restart, the kept referral shows the panel again and fills ref_emailid.
        main = Ui.Start_main(Ui.Click("Continue to Apps"))
        Assert.True(main.Panel3.Visible)
        Assert.Equal("friend@example.com", main.ref_emailid)
    End Sub

    <Fact>
    Public Sub The_bundled_apps_open_and_team2manage_needs_a_password()
        Dim main = Ui.Start_fresh()
        ' The first launch of Button43's app is flagged as a first install.
        Ui.Run(Sub() main.Button43.PerformClick(), Close_as(GetType(Data_Tracking_App.ICR_main)))
        Assert.True(Data_Tracking_App.My.MyProject.Forms.ICR_main.first_time_install)
        Ui.Run(Sub() main.Button44.PerformClick(), Close_as(GetType(Data_Tracking_App.S2S_main)))
        ' Button45 refuses while no password is set. After one is set it opens and creates its own
        ' key folder.
        Ui.Run(Sub() main.Button45.PerformClick(), Ui.Says("needs a password"))
        Set_password(main, "pw12", "pw12", Ui.Click("OK"))
        Ui.Run(Sub() main.Button45.PerformClick(), Close_as(GetType(Data_Tracking_App.T2M_main)))
        Assert.True(Directory.Exists(dir & "Team2Manage/key"))
    End Sub

    ''' <summary>After its trial a bundled app shows maxlimit, set to keep a key in its own key
    ''' folder.</summary>
    <Fact>
    Public Sub After_the_trial_a_bundled_app_shows_maxlimit_for_its_own_key_folder()
        Dim app As String = dir & "IntelliCustomResumes by EvraNo/"
        Directory.CreateDirectory(app & "key")
        File.WriteAllText(app & "resume.txt", "")
        ' This app's data is 9 days old, so Button43 shows maxlimit. dts1 is pointed at the app's
        ' own key folder and display name before that window shows.
        File.SetLastWriteTime(app & "resume.txt", Now.AddDays(-9))
        Dim main = Ui.Start_fresh()
        Ui.Run(Sub() main.Button43.PerformClick(), Close_as(GetType(Data_Tracking_App.maxlimit)))
        Assert.Equal(app & "key/", Data_Tracking_App.My.MyProject.Forms.dts1.subdirkey)
        Assert.Equal("IntelliCustom Resumes", Data_Tracking_App.My.MyProject.Forms.dts1.app_folder)
    End Sub

    <Fact>
    Public Sub Help_items_about_and_links()
        Dim main = Ui.Start_fresh()
        ' Each help and about item only shows a message.
        Ui.Run(Sub() Ui.Activate(main.HelpToolStripMenuItem1), Ui.Says("Help on Password Protection"))
        Ui.Run(Sub() Ui.Activate(main.CustomAppsToolStripMenuItem), Ui.Says("Help on Custom Apps"))
        Ui.Run(Sub() Ui.Activate(main.AboutToolStripMenuItem), Ui.Says("Copyright © EvraNo LLC"))
        Ui.Activate(main.LinkLabel3)
        Ui.Activate(main.LinkLabel14)
        Ui.Activate(main.PurchaseAnyAppOnSaleToolStripMenuItem)
        ' The two links and the purchase item each open one page, recorded by Ui.Opened in the
        ' order they were activated.
        Assert.Equal({"http://www.EvraNo.example/paymentsale.aspx?src=app46", "http://www.GardeDex.example/create_app.aspx",
                      "http://www.GardeDex.example/default.aspx?app_id=1#online"}, Ui.Opened())
    End Sub
End Class

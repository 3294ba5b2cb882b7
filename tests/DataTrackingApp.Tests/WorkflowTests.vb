''' <summary>A tracker's stages screen (workflow_stages with Workflow2 and todo2), and the workflow
''' and todo forms of the records form, on Personal Address History.</summary>
Public Class WorkflowTests
    Inherits Scratch_test

    ''' <summary>
    ''' Relative to the scratch folder that Scratch_test makes current, so each test gets its own
    ''' tracker folder. A record tagged to a stage is named stage &amp; "_tg_" &amp; rest, e.g.
    ''' "010-Current Address_tg_a.xml".
    ''' </summary>
    Private Const tracker As String = dir & "Personal Address History Tracker/"
    ''' <summary>
    ''' In_records_form also opens the records form through this stage's button. The city stage is
    ''' the second stage, used as the target for moves, new records and new to-dos.
    ''' </summary>
    Private Const current As String = "010-Current Address"
    Private Const city As String = "020-Current City"

    ''' <summary>
    ''' Matches on a name prefix plus exact caption, so one stage's "Delete" is told apart from
    ''' another's. Returns Nothing when the stage has no such link, which lets tests assert that a
    ''' link is absent.
    ''' </summary>
    Private Shared Function Link(ByVal stages As Form, ByVal stage As String, ByVal text As String) As LinkLabel
        Return Ui.All(stages).OfType(Of LinkLabel)().FirstOrDefault(Function(l) l.Name.StartsWith(stage) And l.Text = text)
    End Function

    ''' <summary>
    ''' Buttons whose names hold a dash are taken as the stage buttons. Their captions read like
    ''' "010-Current Address (1)", the stage followed by its record count, and are returned in
    ''' control order as Ui.All walks them.
    ''' </summary>
    Private Shared Function Counts(ByVal stages As Form) As String()
        Return Ui.All(stages).OfType(Of Button)().Where(Function(b) b.Name.Contains("-")).Select(Function(b) b.Text).ToArray()
    End Function

    ''' <summary>
    ''' Flattens each row and its subitems into one "a|b|c" string so a whole row can be matched at
    ''' once. The tests below expect rows like "More than 30 days|020-Current City|renew lease
    ''' |2031-05-06", with status first and due date last.
    ''' </summary>
    Private Shared Function Todos(ByVal stages As Data_Tracking_App.workflow_stages) As String()
        Return stages.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToArray()
    End Function

    ''' <summary>
    ''' Writes a minimal record straight into the tracker folder without going through the program,
    ''' holding only a Street_Address element. Without a "stage_tg_" prefix in the name, the file
    ''' counts as untagged.
    ''' </summary>
    Private Shared Sub Record(ByVal name As String, ByVal street As String)
        Directory.CreateDirectory(tracker)
        File.WriteAllText(tracker & name, "<Personal_Address_History_Tracker><Street_Address>" & street & "</Street_Address></Personal_Address_History_Tracker>")
    End Sub

    ''' <summary>
    ''' Starts the main window fresh and opens the tracker through Button16. The stages screen is
    ''' handed to job and then closed by this answer. Otherwise the modal screen would stay open and
    ''' Run would report it stuck after 20 seconds.
    ''' </summary>
    Private Sub On_stages(ByVal job As Action(Of Data_Tracking_App.workflow_stages), ByVal ParamArray answers() As Action(Of Form))
        Dim main = Ui.Start_fresh()
        Dim all_answers As New List(Of Action(Of Form)) From {
            Sub(f)
                job(CType(f, Data_Tracking_App.workflow_stages))
                f.Close()
            End Sub}
        all_answers.AddRange(answers)
        ' Splits the list again: the first entry becomes on_stages and the rest become answers.
        ' In_tracker may first insert the notice's Tick_and ahead of them.
        Ui.In_tracker(main, main.Button16, all_answers(0), all_answers.Skip(1).ToArray())
    End Sub

    <Fact>
    Public Sub Stages_are_listed_in_order_with_counts_and_untagged_files_are_tagged_unassigned()
        Record("loose.xml", "1 Elm")
        Record(current & "_tg_a.xml", "2 Oak")
        On_stages(Sub(f)
                      Dim shown = Counts(f)
                      ' The untagged loose.xml counts under 000-Unassigned, listed first, and
                      ' 110-Misc is listed last. The next check requires the whole list to be in
                      ' ordinal order, which the numeric prefixes make equal to stage order.
                      Assert.Equal("000-Unassigned (1)", shown(0))
                      Assert.Equal(current & " (1)", shown(1))
                      Assert.Equal("110-Misc (0)", shown.Last())
                      Assert.Equal(shown.OrderBy(Function(s) s, StringComparer.Ordinal).ToArray(), shown)
                      ' The Unassigned stage offers neither Delete nor Rename, while an ordinary
                      ' stage such as current does offer Delete.
                      Assert.Null(Link(f, "000-Unassigned", "Delete"))
                      Assert.Null(Link(f, "000-Unassigned", "Rename"))
                      Assert.NotNull(Link(f, current, "Delete"))
                  End Sub)
        ' Once the screen has run, the untagged file is expected to carry the Unassigned prefix on
        ' disk.
        Assert.True(File.Exists(tracker & "000-Unassigned_tg_loose.xml"))
    End Sub

    <Fact>
    Public Sub Add_data_opens_the_records_form_on_the_stage_and_the_record_counts_there()
        On_stages(Sub(f)
                      ' One of these clicks opens the records form, and the second answer fills
                      ' and saves it there. Activate returns only after that modal form closes, so
                      ' the count read next already includes the new record.
                      Ui.Stage_button(f, city).PerformClick()
                      Ui.Activate(f.LinkLabel2)
                      Assert.Contains(city & " (1)", Counts(f))
                  End Sub, Sub(f)
                               Dim d = CType(f, Data_Tracking_App.dts1)
                               Assert.Equal(city, d.stage_name)
                               ' Fills the first three fields, then Button5 saves. The expected
                               ' file name joins the three values with spaces after the
                               ' "020-Current City_tg_" prefix.
                               Ui.Fill(d, "2010", "3 Pine Rd", "Ogdenville")
                               d.Button5.PerformClick()
                               f.Close()
                           End Sub)
        Assert.True(File.Exists(tracker & city & "_tg_2010 3 Pine Rd Ogdenville.xml"))
    End Sub

    <Fact>
    Public Sub A_stage_is_added_and_renamed_with_everything_tagged_to_it()
        Record("015-New_tg_a.xml", "1 Elm")
        Directory.CreateDirectory(tracker & "enc")
        File.WriteAllText(tracker & "enc/015-New_tg_a.xml", "")
        Directory.CreateDirectory(tracker & "key/todo")
        File.WriteAllText(tracker & "key/todo/015-New_tg_2030-01-01_paint.xml", "")
        Directory.CreateDirectory(tracker & "key/done")
        File.WriteAllText(tracker & "key/done/015-New_tg_2020-01-01_clean.xml", "")
        On_stages(Sub(f)
                      ' The first add takes "015-New". The second add of the same name is refused,
                      ' and its message is answered by Says. The Rename link then takes
                      ' "016-Renamed". The answers after the job follow exactly this order.
                      Ui.Activate(f.LinkLabel4)
                      Ui.Activate(f.LinkLabel4)
                      Ui.Activate(Link(f, "015-New", "Rename"))
                      Assert.Contains("016-Renamed (1)", Counts(f))
                      Assert.DoesNotContain(Counts(f), Function(c) c.StartsWith("015-New"))
                      Assert.Contains("016-Renamed|paint", String.Join(";", Todos(f)))
                  End Sub, Ui.Enter_text("015-New"), Ui.Enter_text("015-New"), Ui.Says("This Workflow stage already exists"), Ui.Enter_text("016-Renamed"))
        ' Each seeded file, plus the stage's own key/stages entry, must now exist under the new
        ' prefix.
        For Each moved In {"016-Renamed_tg_a.xml", "enc/016-Renamed_tg_a.xml", "key/todo/016-Renamed_tg_2030-01-01_paint.xml", "key/done/016-Renamed_tg_2020-01-01_clean.xml", "key/stages/016-Renamed.xml"}
            Assert.True(File.Exists(tracker & moved), moved)
        Next
    End Sub

    <Fact>
    Public Sub A_stage_with_records_or_to_dos_is_not_deleted_and_an_empty_one_is_after_asking()
        ' The current stage holds a record, the city stage holds only a to-do, and 110-Misc is
        ' empty. This gives one refusal reason for each of the first two and a confirmation prompt
        ' for the third.
        Record(current & "_tg_a.xml", "1 Elm")
        Directory.CreateDirectory(tracker & "key/todo")
        File.WriteAllText(tracker & "key/todo/" & city & "_tg_2030-01-01_paint.xml", "")
        On_stages(Sub(f)
                      ' The four activations meet the four answers in order. Current is refused
                      ' for its records and city for its to-do. Misc is asked about and cancelled,
                      ' so it stays. Misc is then asked about again and confirmed with OK.
                      Ui.Activate(Link(f, current, "Delete"))
                      Ui.Activate(Link(f, city, "Delete"))
                      Ui.Activate(Link(f, "110-Misc", "Delete"))
                      Assert.Contains(Counts(f), Function(c) c.StartsWith("110-Misc"))
                      Ui.Activate(Link(f, "110-Misc", "Delete"))
                      Assert.DoesNotContain(Counts(f), Function(c) c.StartsWith("110-Misc"))
                  End Sub, Ui.Says("Stage has data records in it"), Ui.Says("Stage has ToDo tasks in it"),
                  Ui.Says("Delete Stage?", "Cancel"), Ui.Says("Delete Stage?", "OK"))
        ' A refused stage keeps its key/stages file, while the confirmed deletion removes Misc's
        ' file.
        Assert.True(File.Exists(tracker & "key/stages/" & current & ".xml"))
        Assert.False(File.Exists(tracker & "key/stages/110-Misc.xml"))
    End Sub

    <Fact>
    Public Sub Checked_records_move_along_the_workflow_with_their_encrypted_copies()
        ' Two records sit in the current stage, and only record a has an encrypted copy. The test
        ' can therefore check that the copy moves with its record and that b stays behind.
        Record(current & "_tg_a.xml", "1 Elm")
        Record(current & "_tg_b.xml", "2 Oak")
        Directory.CreateDirectory(tracker & "enc")
        File.WriteAllText(tracker & "enc/" & current & "_tg_a.xml", "")
        On_stages(Sub(f)
                      ' The city stage has no records, so its move link shows only a message. The
                      ' current stage's move link opens Workflow2 with the record names listed
                      ' without their stage prefix.
                      Ui.Activate(Link(f, city, "<--->"))
                      Ui.Activate(Link(f, current, "<--->"))
                  End Sub, Ui.Says("No detailed data records exist for this Stage"),
                  Sub(f)
                      Dim w = CType(f, Data_Tracking_App.Workflow2)
                      Assert.Equal({"a.xml", "b.xml"}, w.CheckedListBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()).OrderBy(Function(i) i).ToArray())
                      w.CheckedListBox1.SetItemChecked(w.CheckedListBox1.Items.IndexOf("a.xml"), True)
                      w.ComboBox1.SelectedItem = city
                      ' Moves the checked a.xml to the stage chosen in ComboBox1. The list is then
                      ' expected to hold only b.xml.
                      w.Button1.PerformClick()
                      Assert.Equal({"b.xml"}, w.CheckedListBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray())
                      ' This answer does not close Workflow2 itself, so LinkLabel1 is expected to
                      ' end it. Otherwise Tick would report the dialog as left open.
                      Ui.Activate(w.LinkLabel1)
                  End Sub)
        Assert.True(File.Exists(tracker & city & "_tg_a.xml"))
        Assert.True(File.Exists(tracker & "enc/" & city & "_tg_a.xml"))
        Assert.False(File.Exists(tracker & current & "_tg_a.xml"))
        Assert.True(File.Exists(tracker & current & "_tg_b.xml"))
    End Sub

    ''' <summary>Print lists the stage's records with their fields, decrypted with the password.</summary>
    <Fact>
    Public Sub Print_writes_the_stage_details_decrypted_and_attach_copies_a_file_but_no_xml()
        ' A non-xml file, which is expected to attach, and an xml file, which is expected to be
        ' refused, both sit in the scratch folder.
        Dim picked As String = Path.Combine(scratch, "deed.pdf")
        File.WriteAllText(picked, "pdf")
        File.WriteAllText(Path.Combine(scratch, "other.xml"), "<r/>")
        Dim main = Ui.Start_fresh()
        ' Sets the password "pw12": it is typed twice and then confirmed with OK. The report
        ' asserted below is expected to show the record's fields decrypted.
        Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Enter_text("pw12"), Ui.Enter_text("pw12"), Ui.Click("OK"))
        ' As in In_records_form, the stage button opens the records form, which the next answer
        ' fills with four fields and finishes with Button4. Print then writes the report. Each
        ' Attach opens an open-file dialog, answered first with deed.pdf and then with other.xml.
        Ui.In_tracker(main, main.Button16, Sub(f)
                                               Ui.Stage_button(f, current).PerformClick()
                                               Ui.Activate(Link(f, current, "Print"))
                                               Ui.Activate(Link(f, current, "Attach"))
                                               Ui.Activate(Link(f, current, "Attach"))
                                               f.Close()
                                           End Sub, Sub(f)
                                                        Dim d = CType(f, Data_Tracking_App.dts1)
                                                        Ui.Fill(d, "2001", "1 Main St", "Springfield", "555 1234")
                                                        d.Button4.PerformClick()
                                                        f.Close()
                                                    End Sub, Ui.Pick_file(picked), Ui.Says("File Attached successfully"),
                                           Ui.Pick_file(Path.Combine(scratch, "other.xml")), Ui.Says("Attachments cannot be .xml files"))
        ' The report sits under the scratch folder's print path. The fourth field value appears
        ' under the label "Phone Number".
        Dim report As String = File.ReadAllText(print & "Print_Workflow_Details.txt")
        Assert.Contains("Personal Address History Tracker - " & current, report)
        Assert.Contains("2001 1 Main St Springfield", report)
        Assert.Contains("Phone Number: 555 1234", report)
        ' The report is handed to xdg-open by its full path, which is the scratch folder joined
        ' with the relative print path, so the logged line must match that exactly.
        Assert.Contains(Path.Combine(scratch, print & "Print_Workflow_Details.txt"), Ui.Opened())
        ' The attached copy is named with the stage, then "_tg_ " with a space, then the original
        ' file name, and its content is unchanged.
        Assert.Equal("pdf", File.ReadAllText(tracker & current & "_tg_ deed.pdf"))
        Assert.False(File.Exists(tracker & current & "_tg_ other.xml"))
    End Sub

    <Fact>
    Public Sub Add_todo_lists_each_to_do_with_its_status_and_refuses_a_duplicate()
        Directory.CreateDirectory(tracker & "key/todo")
        ' Due dates of -2, 0, 1, 5, 20 and 60 days from today are chosen to fall into each status
        ' bucket once: past due, today, tomorrow, within 7, within 30 and beyond 30 days.
        For Each days In {-2, 0, 1, 5, 20, 60}
            File.WriteAllText(tracker & "key/todo/" & current & "_tg_" & Today.AddDays(days).ToString("yyyy-MM-dd") & "_task " & days & ".xml", "")
        Next
        Dim add_todo = Function(text As String) As Action(Of Form)
                           Return Sub(f)
                                      Dim t = CType(f, Data_Tracking_App.todo2)
                                      t.DateTimePicker1.Value = New Date(2031, 5, 6)
                                      t.TextBox1.Text = text
                                      t.Button1.PerformClick()
                                  End Sub
                       End Function
        On_stages(Sub(f)
                      Dim listed = Todos(f)
                      ' Both sides are sorted, so only the set of statuses is compared and row
                      ' order does not matter.
                      Assert.Equal({"Past Due", "Due Today", "Due Tomorrow", "Within 7 days", "Within 30 days", "More than 30 days"}.OrderBy(Function(s) s).ToArray(),
                                   listed.Select(Function(l) l.Split("|"c)(0)).OrderBy(Function(s) s).ToArray())
                      Assert.Contains(current & "|task 5|" & Today.AddDays(5).ToString("yyyy-MM-dd"), String.Join(";", listed))
                      Ui.Activate(Link(f, city, "Add ToDo"))
                      Assert.Contains("More than 30 days|" & city & "|renew lease |2031-05-06", Todos(f))
                      Ui.Activate(Link(f, city, "Add ToDo"))
                  End Sub, add_todo("renew lease!"), Sub(f)
                                                         add_todo("renew lease!")(f)
                                                         f.Close()
                                                     End Sub, Ui.Says("already exists"))
        Assert.True(File.Exists(tracker & "key/todo/" & city & "_tg_2031-05-06_renew lease .xml"))
        Assert.True(File.Exists(dir & "EvraNo Custom 1/todoall/2031-05-06_renew lease .xml"))
    End Sub

    <Fact>
    Public Sub To_dos_are_marked_completed_deleted_and_printed()
        Directory.CreateDirectory(tracker & "key/todo")
        For Each task In {"paint", "clean", "fix"}
            File.WriteAllText(tracker & "key/todo/" & current & "_tg_2030-01-01_" & task & ".xml", "")
        Next
        File.WriteAllText(tracker & "key/todo/" & current & "_tg_2020-01-01_old.xml", "")
        On_stages(Sub(f)
                      ' Button2 and Button4 are first pressed with nothing checked, so each gives
                      ' "Please select any item above". With paint checked, Button2 marks it
                      ' completed without a dialog. With clean checked, Button4 asks before
                      ' deleting, and the answer is Yes.
                      f.Button2.PerformClick()
                      f.Button4.PerformClick()
                      f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = "paint").Checked = True
                      f.Button2.PerformClick()
                      f.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = "clean").Checked = True
                      f.Button4.PerformClick()
                      ' Only fix and old remain, in that order.
                      Assert.Equal({"fix", "old"}, f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text).ToArray())
                      ' Between them, these two links write Print_Reminder.txt and
                      ' Print_completed.txt. The reminder groups tasks under a status heading
                      ' followed by a tab and the stage name.
                      Ui.Activate(f.LinkLabel3)
                      Ui.Activate(f.LinkLabel6)
                  End Sub, Ui.Says("Please select any item above"), Ui.Says("Please select any item above"), Ui.Says("Delete selected ToDo items?", "Yes"))
        ' A completed to-do moves to key/done, renamed with today's date in place of its due date.
        Assert.True(File.Exists(tracker & "key/done/" & current & "_tg_" & Today.ToString("yyyy-MM-dd") & "_paint.xml"))
        Assert.False(File.Exists(tracker & "key/todo/" & current & "_tg_2030-01-01_clean.xml"))
        Assert.Contains("fix - Due By: 2030-01-01", File.ReadAllText(print & "Print_Reminder.txt"))
        Assert.Contains("Past Due" & Environment.NewLine & vbTab & current, File.ReadAllText(print & "Print_Reminder.txt"))
        Assert.Contains("Marked Completed on: " & Today.ToString("yyyy-MM-dd") & vbTab & "paint", File.ReadAllText(print & "Print_completed.txt"))
    End Sub

    <Fact>
    Public Sub The_workflow_form_adds_and_deletes_a_stage_moves_records_and_prints()
        ' Inside the workflow form, each stage has a CheckedListBox named after it. ComboBox2
        ' supplies a stage name to Button1 for adding and to Button2 for deleting. "Address" is
        ' added as a stage even though it has no number prefix.
        Record(current & "_tg_a.xml", "1 Elm")
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d) Ui.Activate(d.FoldersWorkflowToolStripMenuItem),
                           Sub(f)
                               Dim w = CType(f, Data_Tracking_App.workflow)
                               w.ComboBox2.Text = "120-Archive"
                               w.Button1.PerformClick()
                               Assert.Contains("120-Archive", w.ComboBox1.Items.Cast(Of Object)().Select(Function(i) i.ToString()))
                               w.ComboBox2.Text = "120-Archive"
                               w.Button2.PerformClick()
                               w.ComboBox2.Text = "Address"
                               w.Button1.PerformClick()
                               Assert.Empty(Ui.All(w).OfType(Of CheckedListBox)().First(Function(c) c.Name = "Address").Items)
                               Dim list = Ui.All(w).OfType(Of CheckedListBox)().First(Function(c) c.Name = current)
                               list.SetItemChecked(list.Items.IndexOf("a.xml"), True)
                               w.ComboBox1.SelectedItem = city
                               ' Button3 moves the checked record to the stage in ComboBox1, and
                               ' then Button5 and Button6 write the summary and detail prints. As
                               ' with Workflow2, LinkLabel1 is expected to end the form.
                               w.Button3.PerformClick()
                               w.Button5.PerformClick()
                               w.Button6.PerformClick()
                               Ui.Activate(w.LinkLabel1)
                           End Sub, Ui.Says("Stage Added"), Ui.Says("Delete Stage?", "OK"), Ui.Says("Stage Deleted"), Ui.Says("Stage Added"))
        Assert.False(File.Exists(tracker & "key/stages/120-Archive.xml"))
        Assert.True(File.Exists(tracker & city & "_tg_a.xml"))
        ' The summary lists each stage followed by its records indented three spaces, with the
        ' prefix and ".xml" dropped. The details show the Street_Address element as "Street
        ' Address: 1 Elm".
        Assert.Contains(city & Environment.NewLine & "   a", File.ReadAllText(print & "Print_Workflow_Summary.txt"))
        Assert.Contains("Street Address: 1 Elm", File.ReadAllText(print & "Print_Workflow_Details.txt"))
    End Sub

    <Fact>
    Public Sub The_todo_form_adds_marks_completed_deletes_and_prints()
        ' Two to-dos due in two days are added. Pay rent is marked completed after a Yes, and the
        ' first listed item is deleted after a Yes. CheckBox8 with Button3 then shows completed
        ' tasks in RichTextBox1, and Button5 prints.
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d) Ui.Activate(d.ToDoListsToolStripMenuItem),
                           Sub(f)
                               Dim t = CType(f, Data_Tracking_App.todo)
                               For Each task In {"pay rent", "call landlord"}
                                   t.DateTimePicker1.Value = Today.AddDays(2)
                                   t.TextBox1.Text = task
                                   t.Button1.PerformClick()
                               Next
                               Assert.Equal(2, t.ListView1.Items.Count)
                               t.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = "pay rent").Checked = True
                               t.Button2.PerformClick()
                               t.ListView1.Items(0).Checked = True
                               t.Button4.PerformClick()
                               t.CheckBox8.Checked = True
                               t.Button3.PerformClick()
                               Assert.Equal(0, t.ListView1.Items.Count)
                               Assert.Contains("pay rent - Completed on " & Today.ToString("yyyy-MM-dd"), t.RichTextBox1.Text)
                               t.Button5.PerformClick()
                               Ui.Activate(t.LinkLabel1)
                           End Sub, Ui.Says("will be set to have been completed", "Yes"), Ui.Says("will be deleted", "Yes"))
        Assert.True(File.Exists(tracker & "key/todo/" & Today.ToString("yyyy-MM-dd") & "-pay rent.xml"))
        Assert.False(File.Exists(dir & "EvraNo Custom 1/todoall/" & Today.AddDays(2).ToString("yyyy-MM-dd") & "_call landlord.xml"))
        Assert.Contains("Completed in last 30 days", File.ReadAllText(print & "Print_Reminder.txt"))
    End Sub
End Class

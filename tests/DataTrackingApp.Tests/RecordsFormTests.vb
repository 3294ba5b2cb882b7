''' <summary>The records form dts1, opened from a stage of Personal Address History.</summary>
Public Class RecordsFormTests
    Inherits Scratch_test

    ''' <summary>
    ''' Folder holding this tracker's records and attachments. The enc/ and key/ subfolders are
    ''' checked below.
    ''' </summary>
    Private Const tracker As String = dir & "Personal Address History Tracker/"
    ''' <summary>
    ''' Stage prefix that every record file of this stage starts with. The list shows the rest of
    ''' the file name.
    ''' </summary>
    Private Const stage As String = "010-Current Address_tg_"

    Private Shared Function Names(ByVal d As Data_Tracking_App.dts1) As String()
        ' Item texts in display order; the sort test reads index 0.
        Return d.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Fills the fields in order and presses Button5, the plain save. Any dialog it raises needs an
    ''' answer from the caller.
    ''' </summary>
    Private Shared Sub Save(ByVal d As Data_Tracking_App.dts1, ByVal ParamArray values() As String)
        Ui.Fill(d, values)
        d.Button5.PerformClick()
    End Sub

    ''' <summary>A mouse click on the list's first column header, through Mono's own header control
    ''' (it raises ColumnClick from its mouse-up), then the posted messages.</summary>
    Private Shared Sub Click_header(ByVal list As ListView)
        ' Reads the ListView's non-public header_control field. On a runtime without that field,
        ' GetField returns Nothing and this line throws.
        Dim header As Control = CType(GetType(ListView).GetField("header_control", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(list), Control)
        ' Down and then up at the same point (20, 5), inside the first column. Both are needed
        ' because ColumnClick comes from the mouse-up.
        For Each raise As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(raise, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(header, {New MouseEventArgs(MouseButtons.Left, 1, 20, 5, 0)})
        Next
        ' Pumps the posted messages so the sort has finished before the caller reads the list.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Opens_on_its_stage_with_the_template_fields_and_the_stage_records()
        Directory.CreateDirectory(tracker)
        ' One record of this stage and one of stage 020. Only the first may be listed.
        File.WriteAllText(tracker & stage & "Old Home.xml", "<r><Street_Address>1 Elm</Street_Address></r>")
        File.WriteAllText(tracker & "020-Current City_tg_Town.xml", "<r><City>T</City></r>")
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Assert.Equal("Personal Address History Tracker-010-Current Address", d.Text)
                                     ' The template gives nine fields, and every one starts empty.
                                     Assert.Equal(9, Ui.Fields(d).Count)
                                     Assert.Equal("Address start and end date", d.Panel1.Controls(0).Controls(0).Text)
                                     Assert.True(Ui.Fields(d).All(Function(t) t.Text = ""))
                                     Assert.Equal({"Old Home.xml"}, Names(d))
                                     ' XML records show "data" as their type in the second column.
                                     Assert.Equal("data", d.ListView1.Items(0).SubItems(1).Text)
                                 End Sub)
    End Sub

    <Fact>
    Public Sub Save_needs_the_first_three_fields_and_asks_before_overwriting()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     ' The second field is empty, so the save is refused with the
                                     ' required-fields notice and writes no file.
                                     Save(d, "2001-2005", "", "Springfield")
                                     Assert.Empty(Names(d))
                                     Save(d, "2001-2005", "1 Main St", "Springfield")
                                     ' The name joins the first three fields with spaces, and the
                                     ' dash in "2001-2005" becomes a space: "2001 2005 1 Main St
                                     ' Springfield.xml".
                                     Assert.Equal({"2001 2005 1 Main St Springfield.xml"}, Names(d))
                                     Ui.Fields(d)(3).Text = "555 1234"
                                     ' Same first three fields, so the same name. The overwrite
                                     ' prompt is answered Cancel, and the file keeps the first
                                     ' save.
                                     d.Button5.PerformClick()
                                 End Sub,
                           Ui.Says("First 3 fields are required"), Ui.Says("Data Record already exists, Overwrite?", "Cancel"))
        Dim record As New Xml.XmlDocument
        record.Load(tracker & stage & "2001 2005 1 Main St Springfield.xml")
        ' The root element is the tracker name with its spaces turned into underscores.
        Assert.Equal("Personal_Address_History_Tracker", record.DocumentElement.Name)
        Assert.Equal("1 Main St", record.DocumentElement("Street_Address").InnerText)
    End Sub

    <Fact>
    Public Sub Save_encrypted_needs_a_password_and_the_record_reads_back_decrypted()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Ui.Fill(d, "2001", "1 Main St", "Springfield")
                                     ' Button4, the encrypted save, is refused while no password
                                     ' is set, and nothing is listed.
                                     d.Button4.PerformClick()
                                     Assert.Empty(Names(d))
                                 End Sub, Ui.Says("Password protection has to be on"))
        ' Sets the password through the menu: entered twice, then OK.
        Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Enter_text("pw12"), Ui.Enter_text("pw12"), Ui.Click("OK"))
        Ui.In_records_form(main, Sub(d)
                                     Ui.Fill(d, "2001", "1 Main St", "Springfield", "555 1234")
                                     d.Button4.PerformClick()
                                     Assert.Equal("data_encrypted", d.ListView1.Items(0).SubItems(1).Text)
                                     Ui.Activate(d.LinkLabel7)
                                     ' LinkLabel7 clears the fields. Reopening the record must
                                     ' bring back the plain phone number, so values are decrypted
                                     ' on read.
                                     Assert.Equal("", Ui.Fields(d)(3).Text)
                                     d.ListView1.Items(0).Selected = True
                                     Ui.Activate(d.ListView1)
                                     Assert.Equal("555 1234", Ui.Fields(d)(3).Text)
                                 End Sub)
        ' The encrypted save also leaves a copy of the same name under enc/.
        Assert.True(File.Exists(tracker & "enc/" & stage & "2001 1 Main St Springfield.xml"))
        Dim record As New Xml.XmlDocument
        record.Load(tracker & stage & "2001 1 Main St Springfield.xml")
        ' In the main file the phone element holds neither the plain text nor nothing.
        Assert.NotEqual("555 1234", record.DocumentElement("Phone_Number").InnerText)
        Assert.NotEqual("", record.DocumentElement("Phone_Number").InnerText)
    End Sub

    <Fact>
    Public Sub A_record_opens_into_the_fields_reset_clears_them_and_copy_writes_reading_mode()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Save(d, "2001", "1 Main St", "Springfield", "555 1234")
                                     Ui.Activate(d.LinkLabel7)
                                     ' The reset clears every field.
                                     Assert.True(Ui.Fields(d).All(Function(t) t.Text = ""))
                                     d.ListView1.Items(0).Selected = True
                                     Ui.Activate(d.ListView1)
                                     Assert.Equal("1 Main St", Ui.Fields(d)(1).Text)
                                     ' LinkLabel9 writes Reading_mode.txt as "Label: value" lines
                                     ' and opens it.
                                     Ui.Activate(d.LinkLabel9)
                                 End Sub)
        Assert.Contains("Phone Number: 555 1234", File.ReadAllText(print & "Reading_mode.txt"))
        Assert.Contains(Path.Combine(scratch, print & "Reading_mode.txt"), Ui.Opened())
    End Sub

    <Fact>
    Public Sub An_attachment_opens_after_asking()
        Directory.CreateDirectory(tracker)
        ' A non-XML file with the stage prefix is listed as an attachment and opens only after the
        ' confirmation.
        File.WriteAllText(tracker & stage & " lease.pdf", "pdf")
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Assert.Equal("attachment", d.ListView1.Items(0).SubItems(1).Text)
                                     d.ListView1.Items(0).Selected = True
                                     Ui.Activate(d.ListView1)
                                 End Sub, Ui.Says("Open file in associated application"))
        Assert.Contains(Path.Combine(scratch, tracker & stage & " lease.pdf"), Ui.Opened())
    End Sub

    <Fact>
    Public Sub Attach_copies_the_picked_file_beside_the_record()
        Dim picked As String = Path.Combine(scratch, "lease.pdf")
        File.WriteAllText(picked, "pdf")
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Ui.Fill(d, "2001", "1 Main St", "Springfield")
                                     ' Button6 copies the picked file under the record's name
                                     ' built from the fields, plus a space and the picked file's
                                     ' name: "2001 1 Main St Springfield lease.pdf".
                                     d.Button6.PerformClick()
                                 End Sub, Ui.Pick_file(picked), Ui.Says("File Attached successfully"))
        Assert.Equal("pdf", File.ReadAllText(tracker & stage & "2001 1 Main St Springfield lease.pdf"))
    End Sub

    <Fact>
    Public Sub Jobs_on_checked_records_say_so_when_none_is_checked()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Save(d, "2001", "1 Main St", "Springfield")
                                     ' With nothing checked, each of the four jobs answers with
                                     ' the same notice, one Repeat answer each. The record
                                     ' survives, so none of them deleted anything.
                                     For Each job In {d.LinkLabel3, d.LinkLabel4, d.LinkLabel5, d.LinkLabel6}
                                         Ui.Activate(job)
                                     Next
                                 End Sub, Enumerable.Repeat(Ui.Says("Please check at least 1 item"), 4).ToArray())
        Assert.True(File.Exists(tracker & stage & "2001 1 Main St Springfield.xml"))
    End Sub

    <Fact>
    Public Sub Checked_records_print_email_and_export_and_check_all_toggles()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Save(d, "2001", "1 Main St", "Springfield")
                                     Save(d, "2006", "2 Oak Ave", "Shelbyville")
                                     ' CheckBox2 checks every item, and unchecking it clears them
                                     ' all.
                                     d.CheckBox2.Checked = True
                                     Assert.Equal(2, d.ListView1.CheckedItems.Count)
                                     ' Between them, these three links write the three reports
                                     ' listed below. The email one also shows the "Please email
                                     ' file" notice. Each report must hold both records and be
                                     ' opened.
                                     Ui.Activate(d.LinkLabel4)
                                     Ui.Activate(d.LinkLabel5)
                                     Ui.Activate(d.LinkLabel6)
                                     d.CheckBox2.Checked = False
                                     Assert.Equal(0, d.ListView1.CheckedItems.Count)
                                 End Sub, Ui.Says("Please email file"))
        For Each report In {print & "Print_Selections.txt", tracker & "key/Personal Address History Tracker.txt", print & "exportall.html"}
            Assert.Contains("2 Oak Ave", File.ReadAllText(report))
            Assert.Contains("1 Main St", File.ReadAllText(report))
            Assert.Contains(Path.Combine(scratch, report), Ui.Opened())
        Next
    End Sub

    <Fact>
    Public Sub Delete_asks_then_removes_the_checked_records_and_their_encrypted_copies()
        Dim main = Ui.Start_fresh()
        ' The password is set first so the encrypted save works and leaves an enc/ copy for the
        ' delete to remove.
        Ui.Run(Sub() Ui.Activate(main.SetPasswordToolStripMenuItem), Ui.Enter_text("pw12"), Ui.Enter_text("pw12"), Ui.Click("OK"))
        Ui.In_records_form(main, Sub(d)
                                     Ui.Fill(d, "2001", "1 Main St", "Springfield")
                                     d.Button4.PerformClick()
                                     Save(d, "2006", "2 Oak Ave", "Shelbyville")
                                     ' Only the 2001 record is checked.
                                     d.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.StartsWith("2001")).Checked = True
                                     Ui.Activate(d.LinkLabel3)
                                     ' The first confirmation is answered No, so both records
                                     ' stay. The second is answered Yes.
                                     Assert.Equal(2, Names(d).Length)
                                     Ui.Activate(d.LinkLabel3)
                                     Assert.Equal({"2006 2 Oak Ave Shelbyville.xml"}, Names(d))
                                 End Sub, Ui.Says("Delete Checked Data records?", "No"), Ui.Says("Delete Checked Data records?", "Yes"))
        Assert.False(File.Exists(tracker & stage & "2001 1 Main St Springfield.xml"))
        ' The record's encrypted copy goes with it.
        Assert.False(File.Exists(tracker & "enc/" & stage & "2001 1 Main St Springfield.xml"))
    End Sub

    <Fact>
    Public Sub Print_all_records_writes_showall_and_deletes_nothing()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Save(d, "2001", "1 Main St", "Springfield")
                                     d.CheckBox2.Checked = True
                                     Ui.Activate(d.PrintAllRecordsToolStripMenuItem)
                                     ' Even with every item checked, printing all records deletes
                                     ' none.
                                     Assert.Single(Names(d))
                                 End Sub)
        ' showall.html puts each value in its own top-aligned table cell.
        Assert.Contains("<td valign=top>1 Main St</td>", File.ReadAllText(print & "showall.html"))
        Assert.True(File.Exists(tracker & stage & "2001 1 Main St Springfield.xml"))
    End Sub

    <Fact>
    Public Sub Search_lists_the_matches_show_all_lists_all_and_a_header_click_sorts_both_ways()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     Save(d, "2001", "1 Main St", "Springfield")
                                     Save(d, "2006", "2 Oak Ave", "Shelbyville")
                                     d.TextBoxSearch.Text = "Oak"
                                     ' Button7 keeps only the records matching the search text.
                                     ' ButtonShowAll lists all of them again.
                                     d.Button7.PerformClick()
                                     Assert.Equal({"2006 2 Oak Ave Shelbyville.xml"}, Names(d))
                                     d.ButtonShowAll.PerformClick()
                                     Assert.Equal(2, Names(d).Length)
                                     ' The first header click sorts ascending (2001 first), and
                                     ' the second reverses the order.
                                     Click_header(d.ListView1)
                                     Assert.StartsWith("2001", Names(d)(0))
                                     Click_header(d.ListView1)
                                     Assert.StartsWith("2006", Names(d)(0))
                                 End Sub)
    End Sub

    <Fact>
    Public Sub Menus_open_the_workflow_and_todo_forms_the_help_and_buy()
        Dim main = Ui.Start_fresh()
        ' Builds an answer that checks the shown form's type and then closes it.
        Dim close_as = Function(t As Type) As Action(Of Form)
                           Return Sub(f)
                                      Assert.IsType(t, f)
                                      f.Close()
                                  End Sub
                       End Function
        Ui.In_records_form(main, Sub(d)
                                     Ui.Activate(d.FoldersWorkflowToolStripMenuItem)
                                     Ui.Activate(d.ToDoListsToolStripMenuItem)
                                     Ui.Activate(d.AboutToolStripMenuItem)
                                     Ui.Activate(d.BuyToolStripMenuItem)
                                     ' Each help item shows its own notice, answered in the same
                                     ' order.
                                     For Each help In {d.PasswordProtectionToolStripMenuItem, d.EncryptionOfDataToolStripMenuItem, d.CustomAppsToolStripMenuItem, d.UnlockingAppsToolStripMenuItem}
                                         Ui.Activate(help)
                                     Next
                                     ' These items open addresses instead of forms, and Ui.Opened
                                     ' records the addresses. The assert compares them as an
                                     ' ordered array.
                                     For Each link In {d.RegisterToolStripMenuItem1, d.VisitWebsiteToolStripMenuItem, d.OnlineHelpToolStripMenuItem}
                                         Ui.Activate(link)
                                     Next
                                 End Sub,
                           close_as(GetType(Data_Tracking_App.workflow)), close_as(GetType(Data_Tracking_App.todo)),
                           close_as(GetType(Data_Tracking_App.AboutBox1)), close_as(GetType(Data_Tracking_App.maxlimit)),
                           Ui.Says("Help on Password Protection"), Ui.Says("Help Encrypting data"), Ui.Says("Help on Custom Apps"), Ui.Says("Help on Unlocking Apps"))
        Assert.Equal({"http://www.vendor.example", "http://www.vendor.example/products/help_main.aspx?id=Personal Address History Tracker",
                      "http://www.vendor.example/register.aspx"}, Ui.Opened())
    End Sub

    <Fact>
    Public Sub To_do_reports_say_when_there_is_nothing_and_list_what_is_due()
        Dim main = Ui.Start_fresh()
        Ui.In_records_form(main, Sub(d)
                                     ' No to-do files exist yet, so the first report only shows
                                     ' "No items added yet".
                                     Ui.Activate(d.PastDueToDoListToolStripMenuItem)
                                     File.WriteAllText(dir & "EvraNo Custom 1/todoall/2000-01-01_renew lease.xml", "")
                                     File.WriteAllText(dir & "EvraNo Custom 1/todoall/" & Today.AddDays(3).ToString("yyyy-MM-dd") & "_pay rent.xml", "")
                                     Ui.Activate(d.PastDueToDoListToolStripMenuItem)
                                     Ui.Activate(d.DueWithin30DaysToolStripMenuItem)
                                 End Sub, Ui.Says("No items added yet"))
        ' Report lines are numbered from 1 as "n) text - Due By date".
        Assert.Contains("1) renew lease - Due By 2000-01-01", File.ReadAllText(print & "Todo_pastdue.txt"))
        Assert.DoesNotContain("pay rent", File.ReadAllText(print & "Todo_pastdue.txt"))
        Assert.Contains("1) pay rent", File.ReadAllText(print & "Todo_duewithin30days.txt"))
    End Sub

    ''' <summary>The online link sends the fields as v1, v2 ..., each value escaped; Golf (id 67)
    ''' moves v12 and v13 up by one each, from the top down.</summary>
    <Fact>
    Public Sub The_online_link_hands_the_fields_on_renumbered_for_golf()
        Dim main = Ui.Start_fresh()
        Ui.In_tracker(main, main.Button27, Sub(f)
                                               ' Button27 opens a different tracker, and its stage
                                               ' button opens a dts1 records form that the next
                                               ' answer handles.
                                               Ui.Stage_button(f, "010-Current year").PerformClick()
                                               f.Close()
                                           End Sub, Sub(f)
                                                        Dim d = CType(f, Data_Tracking_App.dts1)
                                                        ' Field 2 holds characters that must be escaped,
                                                        ' fields 3 to 11 stay empty, and fields 12 and 13
                                                        ' get values.
                                                        Ui.Fill(d, "Open", "Bay & Hill #2", "", "", "", "", "", "", "", "", "", "twelve", "thirteen")
                                                        Ui.Activate(d.LinkLabel1)
                                                        f.Close()
                                                    End Sub)
        ' Single requires that exactly one address was opened.
        Dim url As String = Ui.Opened().Single()
        Assert.StartsWith("http://www.GardeDex.com?src=download_detail&app_id=67&v1=Open", url)
        ' Space, & and # become %20, %26 and %23. An empty field is still sent, as an empty "v3=".
        Assert.Contains("&v2=Bay%20%26%20Hill%20%232&v3=", url)
        ' Field 12 goes out as v13 and field 13 as v14, the renumbering described in the summary.
        Assert.Contains("&v13=twelve&v14=thirteen#online", url)
    End Sub
End Class

Public Class todo1

    ''' <summary>
    ''' True only when the latest check allowed a new item; Button1_Click sets it from the file
    ''' count and check_key sets it from key validation.
    ''' </summary>
    Private valid_key_todo As Boolean

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Descriptions from 1 to 199 characters pass; anything else goes to the error message at
        ' the bottom.
        If TextBox1.Text <> "" And TextBox1.Text.Length < 200 Then
            '***add item***

            Dim pattern_name As String = "[^A-Za-z0-9]"
            ' Every character that is not an ASCII letter or digit becomes a space, so "Buy milk!"
            ' is stored as "Buy milk " and neither path separators nor a "." can reach the
            ' description part of the file name that later parsing depends on.
            Dim rgx_name As New Text.RegularExpressions.Regex(pattern_name)
            Dim d As New IO.DirectoryInfo(dts.subdirkey & "todo/")
            Dim files() As IO.FileInfo
            ' Counts every file in the folder, pending and completed alike, before the new one is
            ' added.
            files = d.GetFiles("*.*")

            'This is a paid version only program for more than 2 To do items in list.
            If files.Count > dts.max_allowed Then
                valid_key_todo = False
                maxlimit.ShowDialog()
            Else
                valid_key_todo = True
            End If

            If valid_key_todo = True Then
                If IO.Directory.Exists(dts.subdirkey & "todo/") = False Then
                    IO.Directory.CreateDirectory(dts.subdirkey & "todo/")
                End If

                ' Date plus cleaned description form the key; the same description on the same due
                ' date is refused, while a different date gives a separate item.
                If IO.File.Exists(dts.subdirkey & "todo/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & rgx_name.Replace(TextBox1.Text, " ") & ".xml") = False Then
                    ' Opening and closing the writer with no content leaves an empty file; only
                    ' its name matters to the rest of the form.
                    Dim xtw As Xml.XmlTextWriter = New Xml.XmlTextWriter(dts.subdirkey & "todo/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & rgx_name.Replace(TextBox1.Text, " ") & ".xml", Nothing)
                    xtw.Close()
                    subs.cd(Applist.dir & "EvraNo Custom 1/")
                    subs.cd(Applist.dir & "EvraNo Custom 1/todoall/")


                    ' The mirror copy uses the same name so that completing or deleting can find
                    ' it again by rebuilding that name.
                    Dim xtw_all As Xml.XmlTextWriter = New Xml.XmlTextWriter(Applist.dir & "EvraNo Custom 1/todoall/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & rgx_name.Replace(TextBox1.Text, " ") & ".xml", Nothing)
                    xtw_all.Close()

                    '***fill the data***
                    fill_checklistboxes()
                Else
                    MsgBox("This Item already exists with the same date time.")
                End If
            End If
        Else
            MsgBox("Field cannot be blank and also cannot be greater than 200 characters.")
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds both views from the folder alone. File names must start with a 10-character date
    ''' followed by the separator at index 10; the description runs from index 11 up to ".xml", so
    ''' for yyyy-MM-dd_Buy milk.xml IndexOf gives 19 and Substring(11, 8) yields "Buy milk".
    ''' </summary>
    Private Sub fill_checklistboxes()
        If IO.Directory.Exists(dts.subdirkey & "todo/") = False Then
            IO.Directory.CreateDirectory(dts.subdirkey & "todo/")
        End If
        Dim d As New IO.DirectoryInfo(dts.subdirkey & "todo/")
        Dim files() As IO.FileInfo = d.GetFiles("*.*")

        Dim lvitem2 As ListViewItem
        ListView1.Items.Clear()
        ' Columns are cleared as well as items so that repeated calls do not keep adding Due By
        ' and Description columns.
        ListView1.Columns.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Add("Due By", 100, HorizontalAlignment.Left)
        ListView1.Columns.Add("Description", 300, HorizontalAlignment.Left)

        Dim recid As Integer
        Dim left_label As String = ""
        For i = 0 To files.Count - 1
            ' Only pending items ("_" at index 10) go into the list view, so the complete and
            ' delete buttons can act only on pending items.
            If files(i).Name.Substring(10, 1) = "_" Then
                lvitem2 = ListView1.Items.Add(files(i).Name.Substring(0, 10))
                lvitem2.SubItems.Add(files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11))

            End If

        Next

        recid = 1
        ' Each section below scans the whole file array again and numbers its own matches from 1;
        ' dates are compared as strings, which works because zero-padded yyyy-MM-dd text sorts in
        ' date order.
        If CheckBox1.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Past Due" & vbCrLf
            For i = 0 To files.Count - 1
                ' Past due means a pending date strictly before today; an item due today falls
                ' into the next section instead.
                If files(i).Name.Substring(0, 10) < Today.ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox2.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Due Today - " & Today.ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) = Today.ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox3.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Due Tomorrow - " & Today.AddDays(1).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) = Today.AddDays(1).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox4.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Due in 2 days - " & Today.AddDays(2).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) = Today.AddDays(2).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox5.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Due in 3 days- " & Today.AddDays(3).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) = Today.AddDays(3).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox6.Checked = True Then
            ' The header shows the far end of the range; the test takes dates after today+3 up to
            ' and including today+7, so the sections for today, +1, +2, +3 and 4-7 days do not
            ' overlap.
            left_label = left_label & vbCrLf & vbCrLf & "Due in 4-7 days - " & Today.AddDays(7).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) > Today.AddDays(3).ToString("yyyy-MM-dd") And files(i).Name.Substring(0, 10) <= Today.AddDays(7).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox7.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "Due in 8-30 days - " & Today.AddDays(30).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                ' Continues from day 8 through day 30 inclusive; pending items due more than 30
                ' days out appear in no section, only in the list view.
                If files(i).Name.Substring(0, 10) > Today.AddDays(7).ToString("yyyy-MM-dd") And files(i).Name.Substring(0, 10) <= Today.AddDays(30).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "_" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Due By " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox8.Checked = True Then
            ' For completed items the date part is the completion date chosen in DateTimePicker2,
            ' not the original due date, and the window runs from 30 days ago through today
            ' inclusive.
            left_label = left_label & vbCrLf & vbCrLf & "Completed in last 30 days - " & Today.AddDays(-30).ToString("yyyy-MM-dd") & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                If files(i).Name.Substring(0, 10) <= Today.ToString("yyyy-MM-dd") And files(i).Name.Substring(0, 10) >= Today.AddDays(-30).ToString("yyyy-MM-dd") And files(i).Name.Substring(10, 1) = "-" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Completed on " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        If CheckBox9.Checked = True Then
            left_label = left_label & vbCrLf & vbCrLf & "All Completed - " & vbCrLf
            recid = 1
            For i = 0 To files.Count - 1
                ' Matches every completed item regardless of date, so anything already shown by
                ' the 30-day section appears again when both boxes are ticked.
                If files(i).Name.Substring(10, 1) = "-" Then
                    left_label = left_label & vbCrLf & Space(10) & recid & ") " & files(i).Name.Substring(11, files(i).Name.IndexOf(".xml") - 11) & " - Completed on " & files(i).Name.Substring(0, 10)
                    recid = recid + 1
                End If
            Next
        End If

        '***fill names to reminder text box***
        RichTextBox1.Text = left_label
    End Sub

    Private Sub todo_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed


    End Sub

    Private Sub todo1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts.LabelApp.Text & " - To Do Lists and Reminders"

        fill_checklistboxes()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If ListView1.CheckedItems.Count > 0 Then

            ' The default button is No, so pressing Enter cancels.
            If MessageBox.Show("This action cannot be undone. All checked items will be set to have been completed.", "Completed to do items", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                For i = 0 To ListView1.CheckedItems.Count - 1
                    ' The new name rebuilds the item from the row's description but swaps the due
                    ' date for the DateTimePicker2 date and "_" for "-", which is what marks it
                    ' completed.
                    Dim savename As String = dts.subdirkey & "todo/" & DateTimePicker2.Value.ToString("yyyy-MM-dd") & "-" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    Dim savename_all As String = Applist.dir & "EvraNo Custom 1/todoall/" & DateTimePicker2.Value.ToString("yyyy-MM-dd") & "-" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    ' If a completed file with that date and description already exists, nothing
                    ' is created or deleted and the item stays pending.
                    If IO.File.Exists(savename) = False Then
                        Dim xtw As Xml.XmlTextWriter = New Xml.XmlTextWriter(savename, Nothing)
                        xtw.Close()

                        ' The pending name is rebuilt from the row's date text and description,
                        ' which fill_checklistboxes cut from the file name, so it matches the file
                        ' on disk.
                        If IO.File.Exists(dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml") = True Then
                            IO.File.Delete(dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml")
                        End If

                        Dim xtw_all As Xml.XmlTextWriter = New Xml.XmlTextWriter(savename_all, Nothing)
                        xtw_all.Close()
                        '***delete original one***
                        If IO.File.Exists(Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml") = True Then
                            IO.File.Delete(Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml")
                        End If
                    Else
                        MsgBox("An item with the same name" & ListView1.CheckedItems(i).Text & " and date is already marked as complete")

                    End If
                Next
                '***fill checklist again***
                fill_checklistboxes()
            End If
        Else
            MsgBox("Please check at least 1 item from the list above and try again.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Re-reading the folder picks up files changed outside the form and moves items between
        ' sections when the day has changed since the last fill.
        fill_checklistboxes()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListView1.CheckedItems.Count > 0 Then

            If MessageBox.Show("This action cannot be undone. All checked items will be deleted.", "Delete to do items", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                For i = 0 To ListView1.CheckedItems.Count - 1
                    ' Only pending names are built here; completed files are never listed and so
                    ' are never removed by this button.
                    Dim savename As String = dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    Dim savename_all As String = Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    ' A file already gone from either folder is skipped rather than raising an
                    ' error.
                    If IO.File.Exists(savename) = True Then
                        IO.File.Delete(savename)
                    End If
                    If IO.File.Exists(savename_all) = True Then
                        IO.File.Delete(savename_all)
                    End If
                Next
                '***fill checklist again***
                fill_checklistboxes()
            End If
        Else
            MsgBox("Please check at least 1 item from the list above and try again.")
        End If
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The StreamWriter replaces any earlier Print_Reminder.txt; the file gets a title line
        ' followed by the reminder text exactly as RichTextBox1 shows it, line by line.
        Dim sw As New IO.StreamWriter(dts.maindirprint & "Print_Reminder.txt")
        sw.WriteLine(dts.LabelApp.Text & " - To Do List as of " & Today)
        For i = 0 To RichTextBox1.Lines.Count - 1
            sw.WriteLine(RichTextBox1.Lines(i))
        Next

        ' The writer is closed before the file is handed to the shell so the opened copy is
        ' complete.
        sw.Close()
        '***open file in notepad for printing***
        System.Diagnostics.Process.Start(dts.maindirprint & "Print_Reminder.txt")
    End Sub

    ''' <summary>
    ''' Validates an unlock key taken from key.txt if it exists, otherwise typed by the user, and
    ''' sets valid_key_todo. A key must be numeric and exactly 11 characters, and the first 5 digits
    ''' times dts.key_num divided by dts.key_den must equal the last 6 digits once the result is
    ''' converted to Integer.
    ''' </summary>
    Sub check_key()
        Dim key_textbox As String

        If IO.File.Exists(dts.subdirkey & "key.txt") = True Then
            Dim aFS As New IO.FileStream(dts.subdirkey & "key.txt", IO.FileMode.Open, IO.FileAccess.Read)
            Dim sr As New IO.StreamReader(aFS)
            sr.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            key_textbox = sr.ReadLine()
            sr.Close()
            aFS.Close()
        Else
            ' Cancelling the prompt returns an empty string, which fails the length test below and
            ' is reported as an invalid key.
            key_textbox = InputBox("Saving over 2 To do items for this App requires an unlock key." & vbCrLf & vbCrLf & "Key can be obtained from http://www.EvraNo.example", , "")
        End If

        If IsNumeric(key_textbox) = True And key_textbox.Length = 11 Then
            ' For "12345678901", key_num is 12345 and key_den is 678901; the string-to-Integer
            ' conversions rely on the IsNumeric and length test above.
            Dim key_num As Integer = key_textbox.Substring(0, 5)
            Dim key_den As Integer = key_textbox.Substring(5, 6)
            ' The / operator divides as Double and the assignment converts back to Integer,
            ' rounding to the nearest whole number with halves going to even, rather than
            ' truncating.
            Dim checknum As Integer = (key_num * dts.key_num) / dts.key_den

            If checknum.Equals(key_den) = False Then
                MsgBox("Invalid key. Record not saved")
                valid_key_todo = False
            Else

                ' A key read from key.txt is not rewritten; only a newly typed valid key is saved,
                ' after the key folder under dts.subdir is created if missing.
                If System.IO.File.Exists(dts.subdirkey & "key.txt") = False Then
                    If IO.Directory.Exists(dts.subdir & "key/") = False Then
                        IO.Directory.CreateDirectory(dts.subdir & "key/")
                    End If
                    Dim aFS As New IO.FileStream(dts.subdirkey & "key.txt", IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Dim sw As New IO.StreamWriter(aFS)
                    sw.WriteLine(key_textbox)
                    sw.Close()
                    aFS.Close()
                End If
                valid_key_todo = True
            End If
        Else
            MsgBox("Invalid key. Record not saved")
            valid_key_todo = False
        End If
    End Sub

    ''' <summary>
    ''' Both links only close the form; every change is already on disk, so nothing needs saving
    ''' first.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.Close()
    End Sub
End Class

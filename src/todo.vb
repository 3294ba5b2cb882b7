Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Text.RegularExpressions
Public Class todo
    ''' <summary>
    ''' Whether the current save may go ahead; Button1_Click sets it from the file-count limit and
    ''' check_key sets it from the key test.
    ''' </summary>
    Dim valid_key_todo As Boolean

    ''' <summary>
    ''' Adds a pending item named "yyyy-MM-dd_description.xml". The date comes from DateTimePicker1
    ''' and the underscore at index 10 is what later marks the item as not completed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (TextBox1.Text > "" And TextBox1.Text.Length < 200) Then
            ' Every character other than an ASCII letter or digit becomes a space, so "Pay rent!"
            ' is stored as "Pay rent " and the list shows that cleaned text, not the typed text.
            Dim r As Regex = New Regex("[^A-Za-z0-9]")
            Dim di As New IO.DirectoryInfo(dts.subdirkey & "todo/")
            Dim aryFi As IO.FileInfo() = di.GetFiles("*.*")
            If aryFi.Count > dts.max_allowed Then
                valid_key_todo = False
                maxlimit.ShowDialog()
            Else
                valid_key_todo = True
            End If
            If (valid_key_todo = True) Then
                If (System.IO.Directory.Exists(dts.subdirkey & "todo/") = False) Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey & "todo/")
                End If
                If (System.IO.File.Exists(dts.subdirkey & "todo/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & r.Replace(TextBox1.Text, " ") & ".xml") = False) Then
                    ' The writer is closed straight away, so the file is created empty; the name
                    ' alone carries the item's data.
                    Dim xmlW As XmlTextWriter = New XmlTextWriter(dts.subdirkey & "todo/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & r.Replace(TextBox1.Text, " ") & ".xml", Nothing)
                    xmlW.Close()
                    subs.cd(Applist.dir & "EvraNo Custom 1/")
                    subs.cd(Applist.dir & "EvraNo Custom 1/todoall/")
                    Dim xmlWA As XmlTextWriter = New XmlTextWriter(Applist.dir & "EvraNo Custom 1/todoall/" & DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & r.Replace(TextBox1.Text, " ") & ".xml", Nothing)
                    xmlWA.Close()
                    ' Refreshes the list and summary so the new item appears at once.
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
    ''' Rebuilds ListView1 from pending files, then builds RichTextBox1's summary from whichever of
    ''' CheckBox1 to CheckBox9 are ticked. All date tests compare "yyyy-MM-dd" strings, whose text
    ''' order matches calendar order.
    ''' </summary>
    Private Sub fill_checklistboxes()
        ' The folder is created first so GetFiles does not fail on first use.
        If (System.IO.Directory.Exists(dts.subdirkey & "todo/") = False) Then
            System.IO.Directory.CreateDirectory(dts.subdirkey & "todo/")
        End If
        Dim di As New IO.DirectoryInfo(dts.subdirkey & "todo/")
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.*")
        Dim fi As IO.FileInfo
        ListView1.Items.Clear()
        ListView1.Columns.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Add("Due By", 100, HorizontalAlignment.Left)
        ListView1.Columns.Add("Description", 300, HorizontalAlignment.Left)
        Dim lvitem As ListViewItem
        ' Each file name is expected to be at least 11 characters long, or Substring(10, 1)
        ' throws. Only names with "_" at index 10 (pending items) enter the list, so completed
        ' items can never be checked for completing or deleting.
        For Each fi In aryFi
            If fi.Name.Substring(10, 1) = "_" Then
                ' The item text is the due date and SubItems(1) is the description; Button2 and
                ' Button4 rebuild file names from these two parts.
                lvitem = ListView1.Items.Add(fi.Name.Substring(0, 10))
                ' The description runs from index 11 to ".xml": for "yyyy-MM-dd_Pay rent.xml",
                ' IndexOf gives 19, so the length is 19 - 11 = 8, giving "Pay rent".
                lvitem.SubItems.Add(fi.Name.Substring(11, fi.Name.IndexOf(".xml") - 11))
            End If
        Next
        ' Numbering starts at 1 and every later section resets it to 1, so each section is
        ' numbered on its own.
        Dim records As Integer = 1
        Dim recCt As String = ""
        If CheckBox1.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Past Due" & vbCrLf
            For i As Integer = 0 To aryFi.Count - 1
                ' Strictly before today, so items due today fall only under the next section.
                If aryFi(i).Name.Substring(0, 10) < Today.ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox2.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Due Today - " & Today.ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) = Today.ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox3.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Due Tomorrow - " & Today.AddDays(1).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) = Today.AddDays(1).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox4.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Due in 2 days - " & Today.AddDays(2).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) = Today.AddDays(2).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox5.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Due in 3 days- " & Today.AddDays(3).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) = Today.AddDays(3).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox6.Checked = True Then
            ' The heading shows the date seven days ahead, but the test below takes days 4 to 7
            ' inclusive. Items more than 30 days out appear in no section.
            recCt &= vbCrLf & vbCrLf & "Due in 4-7 days - " & Today.AddDays(7).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) > Today.AddDays(3).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(0, 10) <= Today.AddDays(7).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox7.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Due in 8-30 days - " & Today.AddDays(30).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                If aryFi(i).Name.Substring(0, 10) > Today.AddDays(7).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(0, 10) <= Today.AddDays(30).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "_" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Due By " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox8.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "Completed in last 30 days - " & Today.AddDays(-30).ToString("yyyy-MM-dd") & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                ' Completed files carry "-" at index 10 and their date is the completion date.
                ' Only dates from 30 days ago through today, both ends included, are listed.
                If aryFi(i).Name.Substring(0, 10) <= Today.ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(0, 10) >= Today.AddDays(-30).ToString("yyyy-MM-dd") And aryFi(i).Name.Substring(10, 1) = "-" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Completed on " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        If CheckBox9.Checked = True Then
            recCt &= vbCrLf & vbCrLf & "All Completed - " & vbCrLf
            records = 1
            For i As Integer = 0 To aryFi.Count - 1
                ' All completed items are listed, whatever their date.
                If aryFi(i).Name.Substring(10, 1) = "-" Then
                    recCt &= vbCrLf & "          " & records & ") " & aryFi(i).Name.Substring(11, aryFi(i).Name.IndexOf(".xml") - 11) & " - Completed on " & aryFi(i).Name.Substring(0, 10)
                    records += 1
                End If
            Next
        End If
        RichTextBox1.Text = recCt
    End Sub

    Private Sub todo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub todo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts.LabelApp.Text & " - To Do Lists and Reminders"
        fill_checklistboxes()
    End Sub

    ''' <summary>
    ''' Marks checked items complete by writing "completionDate-description.xml" in both folders and
    ''' deleting the matching "_" files. The completion date comes from DateTimePicker2, and the
    ''' original due date is not kept in the new name.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.CheckedItems.Count > 0 Then
            If MessageBox.Show("This action cannot be undone. All checked items will be set to have been completed.", "Completed to do items", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Dim to_from, to_from_all As String
                ' The list is only rebuilt after the loop, so CheckedItems stays stable while it
                ' is being indexed.
                For i As Integer = 0 To ListView1.CheckedItems.Count - 1
                    to_from = dts.subdirkey & "todo/" & DateTimePicker2.Value.ToString("yyyy-MM-dd") & "-" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    to_from_all = Applist.dir & "EvraNo Custom 1/todoall/" & DateTimePicker2.Value.ToString("yyyy-MM-dd") & "-" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    ' If a completed file with that date and description already exists, the
                    ' pending files are left in place and the loop moves on to the next item.
                    If (System.IO.File.Exists(to_from) = False) Then
                        Dim xmlW As XmlTextWriter = New XmlTextWriter(to_from, Nothing)
                        xmlW.Close()
                        If System.IO.File.Exists(dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml") Then
                            System.IO.File.Delete(dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml")
                        End If
                        Dim xmlWA As XmlTextWriter = New XmlTextWriter(to_from_all, Nothing)
                        xmlWA.Close()
                        If System.IO.File.Exists(Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml") Then
                            System.IO.File.Delete(Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml")
                        End If
                    Else
                        MsgBox("An item with the same name" & ListView1.CheckedItems(i).Text & " and date is already marked as complete")
                    End If
                Next
                fill_checklistboxes()
            End If
        Else
            MsgBox("Please check at least 1 item from the list above and try again.")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        fill_checklistboxes()
    End Sub

    ''' <summary>
    ''' Deletes both copies of each checked pending item; a copy that is already gone is skipped
    ''' without a message.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListView1.CheckedItems.Count > 0 Then
            If MessageBox.Show("This action cannot be undone. All checked items will be deleted.", "Delete to do items", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Dim to_from, to_from_all As String
                For i As Integer = 0 To ListView1.CheckedItems.Count - 1
                    to_from = dts.subdirkey & "todo/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    to_from_all = Applist.dir & "EvraNo Custom 1/todoall/" & ListView1.CheckedItems(i).Text & "_" & ListView1.CheckedItems(i).SubItems(1).Text & ".xml"
                    If System.IO.File.Exists(to_from) Then
                        System.IO.File.Delete(to_from)
                    End If
                    If System.IO.File.Exists(to_from_all) Then
                        System.IO.File.Delete(to_from_all)
                    End If
                Next
                fill_checklistboxes()
            End If
        Else
            MsgBox("Please check at least 1 item from the list above and try again.")
        End If
    End Sub

    ''' <summary>
    ''' Overwrites Print_Reminder.txt in dts.maindirprint with a heading plus each summary line,
    ''' then passes the path to subs.start_file.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim sw As New StreamWriter(dts.maindirprint & "Print_Reminder.txt")
        sw.WriteLine(dts.LabelApp.Text & " - To Do List as of " & Today)
        For i As Integer = 0 To RichTextBox1.Lines.Count - 1
            sw.WriteLine(RichTextBox1.Lines(i))
        Next
        sw.Close()
        subs.start_file(dts.maindirprint & "Print_Reminder.txt")
    End Sub
    ''' <summary>
    ''' Takes the key from the first line of key.txt, or asks for it when that file is absent. It
    ''' must be 11 numeric characters: the first 5 are scaled by dts.key_num / dts.key_den and
    ''' rounded, and the result must equal the last 6.
    ''' </summary>
    Public Sub check_key()
        Dim key As String
        If System.IO.File.Exists(dts.subdirkey & "key.txt") Then
            Dim f1 As FileStream
            Dim sr As StreamReader
            f1 = New FileStream(dts.subdirkey & "key.txt", FileMode.Open, FileAccess.Read)
            sr = New StreamReader(f1)
            sr.BaseStream.Seek(0, SeekOrigin.Begin)
            key = sr.ReadLine()
            sr.Close()
            f1.Close()
        Else
            key = InputBox("Saving over 2 To do items for this App requires an unlock key." & vbCrLf & vbCrLf & "Key can be obtained from http://www.EvraNo.com")
        End If
        If IsNumeric(key) And key.Length = 11 Then
            Dim key_dyn, key_key, key_temp As Integer
            ' Implicit string-to-Integer conversion, relying on IsNumeric having passed above.
            key_dyn = key.Substring(0, 5)
            key_key = key.Substring(5, 6)
            key_temp = Math.Round(key_dyn * dts.key_num / dts.key_den)
            If (Not key_temp.Equals(key_key)) Then
                MsgBox("Invalid key. Record not saved")
                valid_key_todo = False
            Else
                ' A key that passes is saved only when key.txt is absent, so later checks read it
                ' instead of prompting again.
                If System.IO.File.Exists(dts.subdirkey & "key.txt") = False Then
                    If System.IO.Directory.Exists(dts.subdir & "key/") = False Then
                        System.IO.Directory.CreateDirectory(dts.subdir & "key/")
                    End If
                    Dim f2 As New FileStream(dts.subdirkey & "key.txt", FileMode.OpenOrCreate, FileAccess.Write)
                    Dim sw As New StreamWriter(f2)
                    sw.WriteLine(key)
                    sw.Close()
                    f2.Close()
                End If
                valid_key_todo = True
            End If
        Else
            MsgBox("Invalid key. Record not saved")
            valid_key_todo = False
        End If
    End Sub

    ''' <summary>
    ''' Both link labels only close the form.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.Close()
    End Sub
End Class

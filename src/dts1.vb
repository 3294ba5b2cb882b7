Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EncryptionOfDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents flp_summary As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel


    ''' <summary>
    ''' Assigns fixed values to the shared max_allowed and trial_days fields; it only sets them, so
    ''' any code that reads them afterwards sees these numbers.
    ''' </summary>
    Public Sub set_max_allowed()
        max_allowed = 20000
        trial_days = 7
    End Sub


    ''' <summary>
    ''' Sets up the paths, runs first-time setup when needed, then fills the list. The search box is
    ''' given stage_name before fill_list runs, so the first listing already shows only file names
    ''' that contain stage_name.
    ''' </summary>
    Private Sub dts1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dir = "C:/"
        dirv3 = Applist.dirv3
        maindirprint = dirv3 & "print/"

        sort_col = 3
        LabelApp.Text = app_folder

        ' A missing temp.xml under subdirkey marks the first run, so the three template setups and
        ' the custom dialog run only then.
        If Not File.Exists(subdirkey & "temp.xml") Then
            Set_temp_file()
            Set_temp_file_business()
            Set_temp_file_sports()
            'set up for app type (Business, Social, Sports, custom)
            If LabelApp.Text.Substring(0, 10) = "EvraNo Cus" Then
                Call Custom.ShowDialog()
            End If

        End If
        TextBoxSearch.Text = stage_name
        fill_list()
        show_empty_form()
        Me.Text = LabelApp.Text & "-" & stage_name
        setup_right_panel()
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the files in subdir. The columns are cleared and added again on each
    ''' call, so repeated calls do not stack columns. If subdir does not exist, nothing changes and
    ''' the previous contents stay.
    ''' </summary>
    Sub fill_list()

        Dim dirinfo As DirectoryInfo
        Dim FileInfoObject As FileInfo
        Dim Files As FileInfo()
        Dim ItemX As ListViewItem


        If Directory.Exists(subdir) Then

            ListView1.Columns.Clear()
            ListView1.Items.Clear()


            ListView1.View = View.Details
            ListView1.AllowColumnReorder = True

            ListView1.Columns.Add("Header", 170, HorizontalAlignment.Left)
            ListView1.Columns.Add("Type", 80, HorizontalAlignment.Left)
            ListView1.Columns.Add("Folder", 75, HorizontalAlignment.Left)
            ListView1.Columns.Add("Date Modified", 90, HorizontalAlignment.Left)

            dirinfo = New DirectoryInfo(subdir)
            ' The search text sits between wildcards, so an empty box matches every file and any
            ' other text matches names that contain it.
            Files = dirinfo.GetFiles("*" & TextBoxSearch.Text & "*.*")
            ' ListSort orders the files by the sort_num chosen in ListView1_ColumnClick. Saving it
            ' in prev_sort_num lets the next click on the same column reverse the order.
            Array.Sort(Files, New ListSort(sort_num))
            prev_sort_num = sort_num
            For Each FileInfoObject In Files

                ' Names with "_tg_" are split at its first occurrence. For "work_tg_notes.xml" the
                ' row shows "notes.xml" with Folder "work". Names without the marker get an empty
                ' Folder.
                If FileInfoObject.Name.IndexOf("_tg_") <> -1 Then
                    ItemX = ListView1.Items.Add(FileInfoObject.Name.Substring(FileInfoObject.Name.IndexOf("_tg_") + 4))

                Else
                    ItemX = ListView1.Items.Add(FileInfoObject.Name)
                End If

                ' The type depends on the text after the last dot, and the comparison is
                ' case-sensitive. Anything other than exactly "xml" is listed as an attachment and
                ' tinted.
                If Not FileInfoObject.Name.Substring(FileInfoObject.Name.LastIndexOf(".") + 1) = "xml" Then
                    ItemX.SubItems.Add("attachment")
                    ItemX.BackColor = Color.AntiqueWhite
                Else
                    ' An XML entry counts as encrypted when a file with the same name exists in
                    ' subdir's enc folder. ListView1_ItemActivate repeats this check when the
                    ' entry is opened.
                    If File.Exists(subdir & "enc/" & FileInfoObject.Name) Then
                        ItemX.SubItems.Add("data_encrypted")
                    Else
                        ItemX.SubItems.Add("data")
                    End If

                End If

                If FileInfoObject.Name.IndexOf("_tg_") <> -1 Then
                    ItemX.SubItems.Add(FileInfoObject.Name.Substring(0, FileInfoObject.Name.IndexOf("_tg_")))
                Else
                    ItemX.SubItems.Add("")
                End If

                ItemX.SubItems.Add(CStr(FileInfoObject.LastWriteTime))

            Next
        End If
    End Sub


    Private Sub buttontodoALL_Click()
        If Not Directory.Exists(Applist.dir & "EvraNo Custom 1/todoall/") Then
            Directory.CreateDirectory(Applist.dir & "EvraNo Custom 1/todoall/")
        End If
        Dim todoalldirinfo As DirectoryInfo
        Dim todoallFiles As FileInfo()

        todoalldirinfo = New DirectoryInfo(Applist.dir & "EvraNo Custom 1/todoall/")
        todoallFiles = todoalldirinfo.GetFiles("*.*")
        ' An empty folder only shows a message, so no report file is written.
        If todoallFiles.Count = 0 Then
            MsgBox("No items added yet. Please use the Button To Do Lists / Planning on any App to enter To Do items")
            Exit Sub
        End If

        Dim file As System.IO.StreamWriter
        file = New System.IO.StreamWriter(maindirprint & "Todo_pastdue.txt")
        Dim item = 1

        file.WriteLine("Past Due Items for all Apps as of " & Today.ToString("yyyy-MM-dd"))
        file.WriteLine("")
        For k As Integer = 0 To todoallFiles.Count - 1
            ' The dates are compared as text. Because yyyy-MM-dd has a fixed width and puts the
            ' largest unit first, text order matches calendar order. The strict less-than leaves
            ' out items due today.
            If todoallFiles(k).Name.Substring(0, 10) < Today.ToString("yyyy-MM-dd") And todoallFiles(k).Name.Substring(10, 1) = "_" Then

                ' The title is the text from index 11 up to ".xml". For "<date>_Call bank.xml" the
                ' line reads "   1) Call bank - Due By <date>".
                file.WriteLine("   " & item & ") " & todoallFiles(k).Name.Substring(11, todoallFiles(k).Name.IndexOf(".xml") - 11) & " - Due By " & todoallFiles(k).Name.Substring(0, 10))
                item += 1
            End If
        Next
        file.Close()
        If System.IO.File.Exists(maindirprint & "Todo_pastdue.txt") = True Then
            subs.start_file(maindirprint & "Todo_pastdue.txt")
        End If

    End Sub

    ''' <summary>
    ''' Same report as the past-due one, but it keeps dates from today through today plus 30 days,
    ''' both ends included. An item due today therefore appears here and not in the past-due list.
    ''' </summary>
    Private Sub buttontodo_duein30_Click()
        If Not Directory.Exists(Applist.dir & "EvraNo Custom 1/todoall/") Then
            Directory.CreateDirectory(Applist.dir & "EvraNo Custom 1/todoall/")
        End If
        Dim todoalldirinfo As DirectoryInfo
        Dim todoallFiles As FileInfo()

        todoalldirinfo = New DirectoryInfo(Applist.dir & "EvraNo Custom 1/todoall/")
        todoallFiles = todoalldirinfo.GetFiles("*.*")
        If todoallFiles.Count = 0 Then
            MsgBox("No items added yet. Please use the Button To Do Lists / Planning on any App to enter To Do items")
            Exit Sub

        End If

        Dim file As System.IO.StreamWriter
        file = New System.IO.StreamWriter(maindirprint & "Todo_duewithin30days.txt")
        Dim item = 1

        file.WriteLine("Items due within 30 days for all Apps as of " & Today.ToString("yyyy-MM-dd"))
        file.WriteLine("")

        For k As Integer = 0 To todoallFiles.Count - 1
            If todoallFiles(k).Name.Substring(0, 10) <= Today.AddDays(30).ToString("yyyy-MM-dd") And todoallFiles(k).Name.Substring(0, 10) >= Today.ToString("yyyy-MM-dd") And todoallFiles(k).Name.Substring(10, 1) = "_" Then

                file.WriteLine("   " & item & ") " & todoallFiles(k).Name.Substring(11, todoallFiles(k).Name.IndexOf(".xml") - 11) & " - Due By " & todoallFiles(k).Name.Substring(0, 10))
                item += 1
            End If
        Next

        file.Close()
        If System.IO.File.Exists(maindirprint & "Todo_duewithin30days.txt") Then
            subs.start_file(maindirprint & "Todo_duewithin30days.txt")
        End If

    End Sub


    ''' <summary>
    ''' Places tlp_detail in Panel1 as a two-column grid that adds rows as needed.
    ''' ListView1_ItemActivate relies on this when it puts a label and a text box for each XML
    ''' element at row i.
    ''' </summary>
    Private Sub setup_right_panel()
        Panel1.Controls.Add(tlp_detail)
        tlp_detail.Dock = DockStyle.Fill
        tlp_detail.AutoScroll = True
        tlp_detail.GrowStyle = TableLayoutPanelGrowStyle.AddRows

        tlp_detail.ColumnCount = 2
        SplitContainer3.Panel1.AutoScroll = True
    End Sub

    Private Sub ListView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' Column c maps to sort code (c+1)*10. It switches to (c+1)*10+1 only when the previous sort
    ''' used that same code. Clicking Type gives 20, a second click gives 21, and a third gives 20
    ''' again.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        sort_col = e.Column

        Select Case sort_col
            Case 0
                If prev_sort_num = 10 Then
                    sort_num = 11
                Else
                    sort_num = 10

                End If
            Case 1
                If prev_sort_num = 20 Then
                    sort_num = 21
                Else
                    sort_num = 20

                End If
            Case 2
                If prev_sort_num = 30 Then
                    sort_num = 31
                Else
                    sort_num = 30

                End If
            Case 3
                If prev_sort_num = 40 Then
                    sort_num = 41
                Else
                    sort_num = 40

                End If
        End Select

        ' BeginInvoke queues fill_list to run after this handler returns, so the list is cleared
        ' and rebuilt outside the ListView's own column-click handling.
        Me.BeginInvoke(New MethodInvoker(AddressOf fill_list))

    End Sub

    ''' <summary>
    ''' Derives Key from strKey. The ASCII bytes of the string fill an eight-byte buffer, with
    ''' unused bytes left zero. That buffer is hashed with SHA-1, and the first 8 of the 20 hash
    ''' bytes are copied into Key.
    ''' </summary>
    Public Sub CreateKey(ByVal strKey As String)

        Dim tmpSource(7) As Byte
        Dim tmpHash() As Byte
        Dim ascEncoding As New System.Text.ASCIIEncoding

        ' GetBytes writes strKey.Length bytes into the eight-byte tmpSource, so strKey must be at
        ' most eight characters or the call throws ArgumentException.
        Call ascEncoding.GetBytes(strKey, 0, strKey.Length, tmpSource, 0)

        Dim tmpHashTo8 As New System.Security.Cryptography.SHA1CryptoServiceProvider
        tmpHash = tmpHashTo8.ComputeHash(tmpSource)

        For i = 0 To 7
            Key(i) = tmpHash(i)
        Next
    End Sub


    ''' <summary>
    ''' Opening a row reverses fill_list's naming. A non-empty Folder gives folder &amp; "_tg_"
    ''' &amp; name, so "notes.xml" in folder "work" loads "work_tg_notes.xml" from subdir.
    ''' </summary>
    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        Dim fileToLoad As String
        If ListView1.Items.Count > 0 Then
            If ListView1.SelectedItems(0).SubItems(2).Text = "" Then
                fileToLoad = ListView1.SelectedItems(0).Text
            Else
                fileToLoad = ListView1.SelectedItems(0).SubItems(2).Text & "_tg_" & ListView1.SelectedItems(0).Text

            End If
            ' A non-XML file is passed to its associated application only after the user confirms.
            ' Cancel leaves the detail panel as it was.
            If Not fileToLoad.Substring(fileToLoad.LastIndexOf(".") + 1) = "xml" Then
                If MessageBox.Show("Open file in associated application for the type of file", "Open file", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.OK Then
                    subs.start_file(subdir & fileToLoad)
                Else
                    Exit Sub
                End If
            Else

                ' The panel and the clipboard text are reset before rebuilding. only_filename_data
                ' keeps the name of the data file now shown, and the encryption check below uses
                ' it.
                tlp_detail.Controls.Clear()
                for_clipboard = ""
                ButtonCopy.Visible = True
                tlp_detail.Controls.Clear()

                Dim file As String = subdir & fileToLoad
                only_filename_data = fileToLoad
                Dim doc As New XmlDocument()
                doc.Load(file)

                Dim docmain As XmlNode
                docmain = doc.DocumentElement

                ' Each child of the root element becomes one row. Column 0 holds a label with the
                ' element name, underscores turned into spaces ("Due_Date" shows as "Due Date").
                ' Column 1 holds a multi-line text box with the element's inner text. Each row
                ' also adds a new line "Name: value" to for_clipboard.
                For i As Integer = 0 To docmain.ChildNodes.Count - 1
                    Dim LabelX As New Label()

                    LabelX.Size = New System.Drawing.Size(180, 40)
                    LabelX.Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
                    LabelX.Name = "label_" & i
                    LabelX.Text = Replace(docmain.ChildNodes.Item(i).Name, "_", " ")
                    for_clipboard = for_clipboard & vbCrLf & Replace(docmain.ChildNodes.Item(i).Name, "_", " ") & ": "
                    tlp_detail.Controls.Add(LabelX, 0, i)
                    Dim TextBoxX As New TextBox()

                    TextBoxX.Size = New System.Drawing.Size(300, 40)
                    TextBoxX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
                    TextBoxX.WordWrap = True
                    TextBoxX.Multiline = True
                    TextBoxX.Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
                    TextBoxX.Name = "TB__" & i
                    ' Values are decrypted only when the enc file exists and a password has been
                    ' entered. Otherwise the stored text is shown unchanged, which for an
                    ' encrypted file is the encrypted text itself.
                    If System.IO.File.Exists(subdir & "enc/" & only_filename_data) Then
                        If password > "" Then
                            TextBoxX.Text = SymmetricDecryption(docmain.ChildNodes.Item(i).InnerText)
                            for_clipboard = for_clipboard & SymmetricDecryption(docmain.ChildNodes.Item(i).InnerText)
                        Else
                            TextBoxX.Text = docmain.ChildNodes.Item(i).InnerText
                            for_clipboard = for_clipboard & docmain.ChildNodes.Item(i).InnerText

                        End If
                    Else
                        TextBoxX.Text = docmain.ChildNodes.Item(i).InnerText
                        for_clipboard = for_clipboard & docmain.ChildNodes.Item(i).InnerText
                    End If
                    tlp_detail.Controls.Add(TextBoxX, 1, i)
                Next

            End If
        Else
            ' With no items in the list, the detail side is reset to the empty form.
            show_empty_form()
        End If

    End Sub


    ''' <summary>
    ''' The workflow and to-do dialogs are modal, so control returns to this form only after they
    ''' close.
    ''' </summary>
    Private Sub ButtonWorkflow_Click(sender As Object, e As EventArgs) Handles ButtonWorkflow.Click
        workflow.ShowDialog()
    End Sub

    Private Sub ButtonToDo_Click(sender As Object, e As EventArgs) Handles ButtonToDo.Click
        todo.ShowDialog()
    End Sub

End Class

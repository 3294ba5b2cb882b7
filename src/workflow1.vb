' Shows records grouped by workflow stage and moves them between stages. Each stage is a file in
' the "stages/" folder under dts.subdirkey, and a record belongs to a stage when its name in
' dts.subdir starts with "<stage>_tg_". fill_checklistboxes builds one checked list per stage
' inside tlp_main. move_right and Button3_Click move each checked record by copying it, and any
' copy under "enc/", to the new prefixed name and then deleting the old one, after which the board
' is rebuilt. The print handlers find the same lists by stage name, so the board has to be built
' before they run.
Imports System.IO
Imports System.Xml

Public Class workflow1
    ''' <summary>
    ''' Created once and reused by every rebuild. Its controls are cleared and refilled, and other
    ''' handlers locate the stage lists inside it through Controls.Find.
    ''' </summary>
    Dim tlp_main As New TableLayoutPanel
    ''' <summary>
    ''' Number of stage files found by the latest list_stages call.
    ''' </summary>
    Dim stages_count As Integer

    Private Sub workflow1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts1.app_folder & " - Workflow Management"
        ' list_stages has to run before the combo is read, because it guarantees that
        ' 00-Unassigned.xml exists and fills ComboBox1, so Items(0) is present.
        list_stages()
        ComboBox1.SelectedItem = ComboBox1.Items(0)

        fill_checklistboxes()
    End Sub

    Private Sub fill_checklistboxes()
        SplitContainer3.Panel1.Controls.Clear()
        RichTextBox2.Clear()

        ' The panel stays hidden while its rows are rebuilt and is shown again once every stage
        ' has been added.
        tlp_main.Visible = False

        tlp_main.Controls.Clear()

        'Set Properties of TableLayoutPanel
        tlp_main.Dock = DockStyle.Fill
        ' Only two rows are declared; AddRows grows the table as controls are placed at higher row
        ' indexes.
        tlp_main.RowCount = 2
        tlp_main.ColumnCount = 1
        tlp_main.GrowStyle = TableLayoutPanelGrowStyle.AddRows
        tlp_main.AutoScroll = True
        SplitContainer3.Panel1.Controls.Add(tlp_main)
        tlp_main.Focus()

        Dim dir_stage As New System.IO.DirectoryInfo(dts.subdirkey & "stages/")
        If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
            System.IO.Directory.CreateDirectory(dts.subdirkey & "stages/")
        End If
        ' The stage order from clsCompareFileInfo sets the row order and decides which stage
        ' counts as "next" for each move-down button.
        Dim mainfilelist As System.IO.FileInfo() = dir_stage.GetFiles("*.*")
        Array.Sort(mainfilelist, New clsCompareFileInfo())
        Dim counter As Integer = 0
        ' counter is the next free table row. Each stage takes a label row and a list row, plus a
        ' button row unless it is the last stage, so three stages fill rows 0 to 7.
        For i = 0 To mainfilelist.Count - 1
            Dim label_new As New Label
            label_new.Font = New Font("Arial", 8, FontStyle.Bold)
            label_new.Name = "label_" & i
            label_new.ForeColor = Color.Maroon
            label_new.MaximumSize = New Size(150, 0)
            label_new.AutoSize = True
            ' The stage name is the file name up to ".xml", so "01-Review.xml" becomes
            ' "01-Review".
            label_new.Text = mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml"))
            tlp_main.Controls.Add(label_new, 0, counter)
            counter = counter + 1

            Dim flowpanel_new As New FlowLayoutPanel
            flowpanel_new.Name = "flp_" & i
            flowpanel_new.FlowDirection = FlowDirection.TopDown
            flowpanel_new.AutoSize = True

            tlp_main.Controls.Add(flowpanel_new, 0, counter)
            counter = counter + 1

            ' Create CheckBoxList Dynamically
            Dim chk_new As New CheckedListBox
            chk_new.CheckOnClick = True
            ' The list's Name is the bare stage name. move_right, Button3_Click and both print
            ' handlers find the list by this name, and preview rebuilds file names from it.
            chk_new.Name = mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml"))
            chk_new.Width = "900"
            chk_new.Height = "100"
            chk_new.BackColor = Color.GhostWhite

            chk_new.Items.Clear()

            AddHandler chk_new.Click, AddressOf preview

            flowpanel_new.Controls.Add(chk_new)

            Dim dir As New System.IO.DirectoryInfo(dts.subdir)
            Dim filelist As System.IO.FileInfo() = Nothing
            ' This matches records whose names begin with this stage's prefix, for example
            ' "01-Review_tg_*.*" in dts.subdir.
            filelist = dir.GetFiles(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")) & "_tg_*.*")
            ' Unassigned records carry no stage prefix: they are the files without "_tg_".
            If chk_new.Name = "00-Unassigned" Then filelist = dir.GetFiles("*.*").Where(Function(f) f.Name.IndexOf("_tg_") = -1).ToArray()
            Array.Sort(filelist, New ListSort(dts.sort_num))
            For Each mainfilename As System.IO.FileInfo In filelist
                ' The item text is whatever follows the first "_tg_", so
                ' "01-Review_tg_Invoice.xml" is listed as "Invoice.xml"; an unassigned record is
                ' listed by its whole name. Other handlers rebuild the file name from this text plus
                ' the list's Name.
                chk_new.Items.Add(If(chk_new.Name = "00-Unassigned", mainfilename.Name, mainfilename.Name.Substring(mainfilename.Name.IndexOf("_tg_") + 4)))
            Next
            ' The last stage gets no move-down button because no stage follows it.
            If Not i = mainfilelist.Count - 1 Then
                Dim btnMove_down As New Button
                btnMove_down.Width = "40"
                btnMove_down.Height = "30"
                btnMove_down.Text = "Move down"
                btnMove_down.TextAlign = ContentAlignment.MiddleCenter
                btnMove_down.BackColor = Color.DarkSlateGray
                btnMove_down.Font = New Font("", 12, FontStyle.Bold)
                ' The Tag holds the current and next stage names joined by "---", for example
                ' "01-Review---02-Approve". move_right_click splits it back into source and
                ' destination.
                btnMove_down.Tag = mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")) & "---" & mainfilelist(i + 1).Name.Substring(0, mainfilelist(i + 1).Name.IndexOf(".xml"))
                tlp_main.Controls.Add(btnMove_down, 0, counter)
                AddHandler btnMove_down.Click, AddressOf move_right_click
                counter = counter + 1

            End If
        Next
        tlp_main.Visible = True
    End Sub

    ''' <summary>
    ''' Shows the clicked record. An XML record has its fields listed in RichTextBox2; any other
    ''' file can be opened by the shell instead.
    ''' </summary>
    Private Sub preview(ByVal sender As Object, ByVal e As EventArgs)
        ' A click that leaves no item selected (an empty list) has nothing to show.
        If CType(sender, CheckedListBox).SelectedItem Is Nothing Then Exit Sub
        Dim file As String = sender.name & "_tg_" & CType(sender, CheckedListBox).SelectedItem
        Dim content As String = ""

        Dim selected_file As String
        Dim selected_filename As String
        Dim xmlDoc As XmlDocument
        Dim xmlNode As XmlNode

        ' Items in the unassigned list are already full file names, so no stage prefix is added
        ' for them.
        If sender.name = "00-Unassigned" Then
            file = CType(sender, CheckedListBox).SelectedItem
        Else
            file = sender.name & "_tg_" & CType(sender, CheckedListBox).SelectedItem
        End If

        ' Only the text after the last dot is tested. "notes.xml" or "a.b.xml" is read as a record,
        ' while "scan.pdf" is handed to the shell's associated program.
        If Not file.Substring(file.LastIndexOf(".") + 1) = "xml" Then
            If MessageBox.Show("Open file in associated application for the type of file", "Open file", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                ' After the user confirms with OK, the file is opened by whatever program the
                ' system associates with its type.
                System.Diagnostics.Process.Start(dts1.subdir & file)
            Else

            End If
        Else
            selected_file = dts1.subdir & file
            selected_filename = file
            xmlDoc = New XmlDocument()
            xmlDoc.Load(selected_file)

            xmlNode = xmlDoc.DocumentElement
            ' Each child of the root element becomes one line of the form "name: text", with
            ' underscores in the name shown as spaces, so "Due_Date" is shown as "Due Date: ...".
            ' The text starts with a line break.
            For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                content = content & vbCrLf & Replace(xmlNode.ChildNodes.Item(j).Name, "_", " ") & ": "
                ' A field is decrypted only when a same-named file exists under "enc/" and a
                ' password is set. Otherwise the stored text is shown unchanged.
                If IO.File.Exists(dts1.subdir & "enc/" & selected_filename) Then
                    If dts1.password > "" Then
                        content = content & dts1.SymmetricDecryption(xmlNode.ChildNodes.Item(j).InnerText)
                    Else
                        content = content & xmlNode.ChildNodes.Item(j).InnerText
                    End If
                Else
                    content = content & xmlNode.ChildNodes.Item(j).InnerText

                End If

            Next
        End If

        RichTextBox2.Text = content
    End Sub

    ''' <summary>
    ''' Handles every move-down button and passes the stage names from its Tag to move_right.
    ''' </summary>
    Private Sub move_right_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not CType(sender, Button).Tag Is Nothing Then
            Dim mov As String = CType(sender, Button).Tag
            ' The split is at the first "---". "01-Review---02-Approve" gives a source of
            ' "01-Review" and a destination of "02-Approve".
            move_right(mov.Substring(0, mov.IndexOf("---")), mov.Substring(mov.IndexOf("---") + 3))
        End If
    End Sub

    ''' <summary>
    ''' Moves the checked records of one stage into the next stage. The source list is found by its
    ''' Name, and the first match is used.
    ''' </summary>
    Private Sub move_right(ByVal src_file_in, ByVal dest_file_in)
        Dim f_prefix As String
        Dim f_prefix_inc_source As String

        Dim oCntl() As Control
        Dim checklist As CheckedListBox

        oCntl = tlp_main.Controls.Find(src_file_in, True)
        checklist = CType(oCntl(0), CheckedListBox)

        If checklist.CheckedItems.Count > 0 Then
            For ii = 0 To checklist.CheckedItems.Count - 1
                ' A record leaving the unassigned stage has no prefix to drop. Its full name
                ' becomes the source, and the destination is the new stage's prefix plus that
                ' name.
                If src_file_in = "00-Unassigned" Then
                    f_prefix = dest_file_in & "_tg_" & checklist.CheckedItems(ii).ToString
                    f_prefix_inc_source = checklist.CheckedItems(ii).ToString
                Else
                    f_prefix = dest_file_in & "_tg_" & checklist.CheckedItems(ii).ToString
                    f_prefix_inc_source = src_file_in & "_tg_" & checklist.CheckedItems(ii).ToString
                End If
                ' The copy-then-delete runs only when the target name is free and the source
                ' exists. If a record with the same name is already in the destination, the record
                ' stays where it is and no message is shown.
                If Not System.IO.File.Exists(dts.subdir & f_prefix) And System.IO.File.Exists(dts.subdir & f_prefix_inc_source) Then
                    System.IO.File.Copy(dts.subdir & f_prefix_inc_source, dts.subdir & f_prefix)
                    System.IO.File.Delete(dts.subdir & f_prefix_inc_source)
                End If
                ' The encrypted companion under "enc/" is moved by the same rule, on its own. This
                ' keeps the "enc/" check used by preview in step with the record's new name.
                If Not System.IO.File.Exists(dts.subdir & "enc/" & f_prefix) And System.IO.File.Exists(dts.subdir & "enc/" & f_prefix_inc_source) Then
                    System.IO.File.Copy(dts.subdir & "enc/" & f_prefix_inc_source, dts.subdir & "enc/" & f_prefix)
                    System.IO.File.Delete(dts.subdir & "enc/" & f_prefix_inc_source)
                End If
            Next
        Else
            MsgBox("Please check any items in the left box and try again")
        End If
        ' The rebuild reloads every list from disk, so moved records appear under their new stage
        ' and all check marks are cleared.
        fill_checklistboxes()
    End Sub

    ''' <summary>
    ''' Makes sure the stage folder and the unassigned stage file exist, then loads the stage names
    ''' into ComboBox1 in the same order used by the board.
    ''' </summary>
    Private Sub list_stages()

        Dim dir_stage As New System.IO.DirectoryInfo(dts.subdirkey & "stages/")
        If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
            System.IO.Directory.CreateDirectory(dts.subdirkey & "stages/")
        End If
        If Not File.Exists(dts.subdirkey & "stages/00-Unassigned.xml") Then
            ' The writer is closed straight away, leaving an empty file; only its name is used as
            ' a stage.
            Dim writer As New XmlTextWriter(dts.subdirkey & "stages/00-Unassigned.xml", Nothing)
            writer.Close()
        End If

        Dim mainfilelist As System.IO.FileInfo() = dir_stage.GetFiles("*.*")
        Array.Sort(mainfilelist, New clsCompareFileInfo())
        ComboBox1.Items.Clear()

        stages_count = mainfilelist.Count

        For Each mainfilename As System.IO.FileInfo In mainfilelist
            ComboBox1.Items.Add(mainfilename.Name.Substring(0, mainfilename.Name.IndexOf(".xml")))
        Next

    End Sub

    ''' <summary>
    ''' Moves checked records from every stage into the stage chosen in ComboBox1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'move all checked items from all folders to a singular chosen folder
        If ComboBox1.Text > "" Then
            Dim dir_stage As New System.IO.DirectoryInfo(dts.subdirkey & "stages/")
            Dim mainfilelist As System.IO.FileInfo() = dir_stage.GetFiles("*.*")

            Dim oCntl() As Control
            Dim checklist As CheckedListBox
            Dim f_prefix As String
            Dim f_prefix_inc_source As String

            Array.Sort(mainfilelist, New clsCompareFileInfo())
            For i As Integer = 0 To mainfilelist.Count - 1
                oCntl = tlp_main.Controls.Find(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")), True)
                checklist = CType(oCntl(0), CheckedListBox)

                If checklist.CheckedItems.Count > 0 Then
                    For ii = 0 To checklist.CheckedItems.Count - 1

                        ' The four branches cover each mix of source and target being unassigned.
                        ' Going from unassigned to unassigned gives equal source and target names,
                        ' and the exists check then skips the move. Choosing a record's own stage
                        ' does the same.
                        If mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")) = "00-Unassigned" And ComboBox1.SelectedItem.ToString = "00-Unassigned" Then
                            f_prefix = checklist.CheckedItems(ii).ToString
                            f_prefix_inc_source = checklist.CheckedItems(ii).ToString
                        ElseIf mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")) = "00-Unassigned" Then
                            f_prefix = ComboBox1.SelectedItem.ToString & "_tg_" & checklist.CheckedItems(ii).ToString
                            f_prefix_inc_source = checklist.CheckedItems(ii).ToString
                        ElseIf ComboBox1.SelectedItem.ToString = "00-Unassigned" Then
                            ' Moving into the unassigned stage removes the prefix, so
                            ' "02-Approve_tg_Invoice.xml" becomes "Invoice.xml".
                            f_prefix = checklist.CheckedItems(ii).ToString
                            f_prefix_inc_source = checklist.Name & "_tg_" & checklist.CheckedItems(ii).ToString
                        Else
                            f_prefix = ComboBox1.SelectedItem.ToString & "_tg_" & checklist.CheckedItems(ii).ToString
                            f_prefix_inc_source = checklist.Name & "_tg_" & checklist.CheckedItems(ii).ToString
                        End If

                        ' The same rule applies as in move_right. If the target name is already
                        ' taken, the record is left unmoved.
                        If Not System.IO.File.Exists(dts.subdir & f_prefix) And System.IO.File.Exists(dts.subdir & f_prefix_inc_source) Then
                            System.IO.File.Copy(dts.subdir & f_prefix_inc_source, dts.subdir & f_prefix)
                            System.IO.File.Delete(dts.subdir & f_prefix_inc_source)
                        End If
                        If Not System.IO.File.Exists(dts.subdir & "enc/" & f_prefix) And System.IO.File.Exists(dts.subdir & "enc/" & f_prefix_inc_source) Then
                            System.IO.File.Copy(dts.subdir & "enc/" & f_prefix_inc_source, dts.subdir & "enc/" & f_prefix)
                            System.IO.File.Delete(dts.subdir & "enc/" & f_prefix_inc_source)
                        End If
                    Next
                End If
            Next
            fill_checklistboxes()
        Else
            MsgBox("Please select a folder to move to")
        End If
    End Sub

    ''' <summary>
    ''' Writes a text summary listing each non-empty stage and its item names, then opens the file.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Print summary
        Dim FILE_NAME As String = dts.maindirprint & "Print_Workflow_Summary.txt"
        Dim objWriter As New System.IO.StreamWriter(FILE_NAME)
        'Write Title
        objWriter.WriteLine(dts1.LabelApp.Text & " as of " & Now())
        objWriter.WriteLine("")
        Dim dir_stage As New System.IO.DirectoryInfo(dts.subdirkey & "stages/")
        Dim mainfilelist As System.IO.FileInfo() = dir_stage.GetFiles("*.*")
        Array.Sort(mainfilelist, New clsCompareFileInfo())

        Dim oCntl() As Control
        Dim checklist As CheckedListBox

        For i As Integer = 0 To mainfilelist.Count - 1
            oCntl = tlp_main.Controls.Find(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")), True)
            checklist = CType(oCntl(0), CheckedListBox)

            ' Stages whose lists are empty are left out of the summary.
            If checklist.Items.Count > 0 Then

                If mainfilelist(i).Name.IndexOf(".xml") = -1 Then
                    objWriter.WriteLine(mainfilelist(i).Name)
                Else
                    objWriter.WriteLine(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")))
                End If

                For ii = 0 To checklist.Items.Count - 1
                    ' An item without ".xml" in its name is printed in full and marked as an
                    ' attachment. Other items are cut at ".xml".
                    If checklist.Items(ii).ToString.IndexOf(".xml") = -1 Then
                        objWriter.WriteLine("   " & checklist.Items(ii).ToString & " - attachment")
                    Else
                        objWriter.WriteLine("   " & checklist.Items(ii).ToString.Substring(0, checklist.Items(ii).ToString.IndexOf(".xml")))
                    End If
                Next
                objWriter.WriteLine("")
            End If

        Next
        objWriter.Close()
        System.Diagnostics.Process.Start(FILE_NAME)
    End Sub

    ''' <summary>
    ''' Writes the same report as Button5_Click_1 and adds, under each XML record, its fields
    ''' decoded in the same way as preview.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Print summary with full details
        Dim FILE_NAME As String = dts.maindirprint & "Print_Workflow_Details.txt"
        Dim objWriter As New System.IO.StreamWriter(FILE_NAME)
        'Write Title
        objWriter.WriteLine(dts1.LabelApp.Text & " as of " & Now())
        objWriter.WriteLine("")
        Dim dir_stage As New System.IO.DirectoryInfo(dts.subdirkey & "stages/")
        Dim mainfilelist As System.IO.FileInfo() = dir_stage.GetFiles("*.*")
        Array.Sort(mainfilelist, New clsCompareFileInfo())

        Dim oCntl() As Control
        Dim checklist As CheckedListBox


        Dim selected_file As String
        Dim xmlDoc As XmlDocument
        Dim xmlNode As XmlNode

        For i As Integer = 0 To mainfilelist.Count - 1
            oCntl = tlp_main.Controls.Find(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")), True)
            checklist = CType(oCntl(0), CheckedListBox)

            If checklist.Items.Count > 0 Then

                If mainfilelist(i).Name.IndexOf(".xml") = -1 Then
                    objWriter.WriteLine(mainfilelist(i).Name)
                Else
                    objWriter.WriteLine(mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")))
                End If

                For ii = 0 To checklist.Items.Count - 1
                    ' The file name is rebuilt as in preview: unassigned items are used as they
                    ' are, and others get "<stage>_tg_" added in front.
                    If mainfilelist(i).Name.Substring(0, mainfilelist(i).Name.IndexOf(".xml")) = "00-Unassigned" Then
                        selected_file = checklist.Items(ii).ToString
                    Else
                        selected_file = checklist.Name & "_tg_" & checklist.Items(ii).ToString
                    End If
                    If selected_file.Substring(selected_file.LastIndexOf(".") + 1) = "xml" Then
                        ' The record heading is the item text up to its first ".xml", so
                        ' "Invoice.xml" is printed as "Invoice".
                        objWriter.WriteLine("         " & checklist.Items(ii).ToString.Substring(0, checklist.Items(ii).ToString.IndexOf(".xml")))
                        xmlDoc = New XmlDocument()
                        xmlDoc.Load(dts.subdir & selected_file)

                        xmlNode = xmlDoc.DocumentElement

                        For j As Integer = 0 To xmlNode.ChildNodes.Count - 1
                            objWriter.Write("                  " & Replace(xmlNode.ChildNodes.Item(j).Name, "_", " ") & ": ")

                            ' A field is decrypted only when an "enc/" copy exists and
                            ' dts.password is not empty. Otherwise the raw field text is written.
                            If IO.File.Exists(dts.subdir & "enc/" & selected_file) Then
                                If dts.password > "" Then
                                    objWriter.WriteLine(dts.SymmetricDecryption(xmlNode.ChildNodes.Item(j).InnerText))
                                Else
                                    objWriter.WriteLine(xmlNode.ChildNodes.Item(j).InnerText)
                                End If
                            Else
                                objWriter.WriteLine(xmlNode.ChildNodes.Item(j).InnerText)
                            End If


                        Next
                        objWriter.WriteLine("")
                    Else
                        objWriter.WriteLine("         " & checklist.Items(ii).ToString & " - attachment")
                    End If
                Next

                objWriter.WriteLine("")
            End If

        Next
        objWriter.Close()
        ' The finished file is opened with the program the system associates with ".txt" files.
        System.Diagnostics.Process.Start(FILE_NAME)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Asks dts to refill its list before closing this form.
        dts.fill_list()
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        dts1.ShowDialog()
        ' The board is rebuilt after the modal dialog closes, so it shows the record folder as it
        ' stands at that point.
        fill_checklistboxes()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        workflow_stages.ShowDialog()
        ' The lists are rebuilt from the stage folder after the stages dialog closes.
        fill_checklistboxes()
    End Sub
End Class

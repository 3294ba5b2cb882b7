''' <summary>
''' Keeps workflow stages as marker files in a stages folder and shows each data file under the
''' stage it belongs to. A stage is a file "&lt;stage&gt;.xml" in dts.subdirkey &amp; "stages/". A
''' data file in dts.subdir belongs to a stage when its name starts with "&lt;stage&gt;_tg_", and
''' files without "_tg_" fall under "00-Unassigned". list_stages fills both combo boxes from the
''' stages folder, and fill_checklistboxes rebuilds one CheckedListBox per stage, named after the
''' stage, so the move and print handlers can look each list up with Controls.Find. Adding, deleting
''' or moving reruns both builders so the lists match the folders, and the print handlers turn the
''' lists into text reports and open them.
''' </summary>
Public Class workflow
    ''' <summary>
    ''' One panel lives for the whole form; each rebuild clears it and docks it again rather than
    ''' making a new one.
    ''' </summary>
    Dim flp_main As New FlowLayoutPanel
    Dim stages_count As Integer

    Private Sub workflow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts.LabelApp.Text & " - Folders / Workflow Management"
        ' list_stages must run before the combo box is set, because it creates 00-Unassigned.xml,
        ' which guarantees ComboBox1 has an item at index 0.
        list_stages()
        ComboBox1.SelectedItem = ComboBox1.Items(0)
        fill_checklistboxes()
    End Sub
    Private Sub fill_checklistboxes()
        ' procedure fills checklistboxes with data file names in proper names
        SplitContainer1.Panel2.Controls.Clear()
        flp_main.Controls.Clear()
        flp_main.Dock = DockStyle.Fill
        flp_main.FlowDirection = FlowDirection.LeftToRight
        SplitContainer1.Panel2.Controls.Add(flp_main)
        flp_main.AutoScroll = True
        flp_main.Focus()

        If IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
            IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
        End If
        Dim di As New IO.DirectoryInfo(dts.subdirkey + "stages/")
        Dim fi As System.IO.FileInfo() = di.GetFiles("*.*")
        ' The same comparer is used here, in list_stages and in every handler, so all of them walk
        ' the stages in one order.
        Array.Sort(fi, New clsCompareFileInfo)

        ' put appropriate flps in the flp_main
        For i = 0 To fi.Count - 1
            ' Each stage gets a fixed 300 by 125 column holding a bold title and its checklist.
            Dim flp As New FlowLayoutPanel
            flp.Name = "flp_" & i
            flp.FlowDirection = FlowDirection.TopDown
            flp.Width = "300"
            flp.Height = "125"
            flp_main.Controls.Add(flp)
            Dim label As New Label
            label.AutoSize = True : label.Font = New Font("Arial", 8, FontStyle.Bold)
            label.Name = "label_" & i
            ' The stage name is the text before the first ".xml", so "01-Review.xml" gives
            ' "01-Review". Every file in the stages folder is expected to contain ".xml", since
            ' Substring cannot take the -1 that IndexOf returns otherwise.
            label.Text = (fi(i).Name).Substring(0, (fi(i).Name).IndexOf(".xml"))
            flp.Controls.Add(label)
            Dim checklistbox_task As New CheckedListBox
            checklistbox_task.CheckOnClick = True
            ' Naming the list after the stage is what lets Button3, Button5 and Button6 find it by
            ' name and rebuild file names from it.
            checklistbox_task.Name = (fi(i).Name).Substring(0, (fi(i).Name).IndexOf(".xml"))
            checklistbox_task.Width = "300"

            checklistbox_task.Items.Clear()
            flp.Controls.Add(checklistbox_task)

            'code to add files appropriate to checklistbox
            Dim source_dir As New IO.DirectoryInfo(dts.subdir)
            Dim files_to_fill As System.IO.FileInfo() = Nothing
            ' The unassigned stage takes every data file here and drops assigned ones in the loop
            ' below; other stages ask only for their own prefix.
            If (fi(i).Name).Substring(0, (fi(i).Name).IndexOf(".xml")) = "00-Unassigned" Then
                files_to_fill = source_dir.GetFiles("**.*")
            Else
                ' For stage "01-Review" the pattern is "01-Review_tg_*.*".
                files_to_fill = source_dir.GetFiles((fi(i).Name).Substring(0, (fi(i).Name).IndexOf(".xml")) & "_tg_*.*")
            End If

            ' Files are ordered by ListSort, which is built with dts.sort_num.
            Array.Sort(files_to_fill, New ListSort(dts.sort_num)) 'sort files

            For Each data_file In files_to_fill
                If (fi(i).Name).Substring(0, (fi(i).Name).IndexOf(".xml")) = "00-Unassigned" Then
                    ' Any file with "_tg_" anywhere in its name counts as assigned and is kept out
                    ' of 00-Unassigned.
                    If data_file.Name.IndexOf("_tg_") <> -1 Then 'skip files already assigned to a stage
                    Else
                        checklistbox_task.Items.Add(data_file.Name)
                    End If
                Else
                    ' Only the part after the first "_tg_" is shown, so "01-Review_tg_rec.xml"
                    ' appears as "rec.xml". The move and details handlers put the list name and
                    ' "_tg_" back in front to get the real file.
                    checklistbox_task.Items.Add(data_file.Name.Substring(data_file.Name.IndexOf("_tg_") + 4))
                End If
            Next
        Next

    End Sub
    Private Sub list_stages()
        'check if appropriate folder exists and if not, create it.
        If IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
            IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
        End If
        ' Creates the unassigned stage marker with nothing written to it. Button2 refuses to
        ' delete it, so it stays as the default stage.
        If IO.File.Exists(dts.subdirkey + "stages/" & "00-Unassigned.xml") = False Then
            Dim xtwriter As New Xml.XmlTextWriter(dts.subdirkey + "stages/" & "00-Unassigned.xml", Nothing)
            xtwriter.Close()
        End If
        Dim di As New IO.DirectoryInfo(dts.subdirkey + "stages/")
        Dim fIo As System.IO.FileInfo() = di.GetFiles("*.*")
        Array.Sort(fIo, New clsCompareFileInfo)

        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ' Counts the stage files, which includes 00-Unassigned.
        stages_count = fIo.Count
        For Each File In fIo
            ' Both combo boxes get the same names: ComboBox1 picks a move target and ComboBox2
            ' picks a stage to add or delete.
            ComboBox1.Items.Add(File.Name.Substring(0, File.Name.IndexOf(".xml")))
            ComboBox2.Items.Add(File.Name.Substring(0, File.Name.IndexOf(".xml")))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any non-empty text compares greater than "", so only a blank entry is rejected.
        If ComboBox2.Text > "" Then
            If IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
            End If
            ' The typed text becomes the file name directly, and an existing stage of that name is
            ' reported instead of overwritten.
            If IO.File.Exists(dts.subdirkey + "stages/" & ComboBox2.Text & ".xml") = False Then
                Dim xtwriter As New Xml.XmlTextWriter(dts.subdirkey + "stages/" & ComboBox2.Text & ".xml", Nothing)
                xtwriter.Close()
                MsgBox("Stage Added")
                ' Rebuilding both the combo boxes and the lists makes the new, empty stage show up
                ' at once.
                list_stages()
                fill_checklistboxes()
            Else
                MsgBox("This Workflow stage already exists.")
            End If
        Else
            MsgBox("Field cannot be blank")
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' delete selected stage
        If ComboBox2.Text > "" Then
            If ComboBox2.Text <> "00-Unassigned" Then
                If IO.File.Exists(dts.subdirkey + "stages/" & ComboBox2.Text & ".xml") = True Then

                    'check if any data exists for this stage
                    Dim source_dir As New IO.DirectoryInfo(dts.subdir)
                    ' A stage that still has any "<stage>_tg_" file cannot be deleted. Only the
                    ' marker file is ever removed, so no data file is left pointing at a stage
                    ' that no longer exists.
                    Dim sourceLP As System.IO.FileInfo() = source_dir.GetFiles(ComboBox2.Text & "_tg_*.*")
                    If sourceLP.Count = 0 Then
                        If MsgBox("Delete Stage? Ok to delete.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                            IO.File.Delete(dts.subdirkey + "stages/" & ComboBox2.Text & ".xml")
                            MsgBox("Stage Deleted")
                            ' Clears the deleted name so a second click reports a blank field
                            ' instead of a missing stage.
                            ComboBox2.Text = ""
                            list_stages()
                            fill_checklistboxes()
                        End If
                    Else
                        MsgBox("Stage has data records in it and so cannot be deleted. Please reassign all data to another folder and then try again")
                    End If
                Else
                    MsgBox("This Workflow stage doesn't exist.")
                End If
            Else
                MsgBox("00-Unassigned Stage cannot be deleted")
            End If
        Else
            MsgBox("Field cannot be blank")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' move selected items to other stage and update checklistboxes
        If ComboBox1.Text > "" Then
            'code to move appropriate files
            Dim di As New IO.DirectoryInfo(dts.subdirkey + "stages/")
            Dim fIo As System.IO.FileInfo() = di.GetFiles("*.*")
            Array.Sort(fIo, New clsCompareFileInfo)
            Dim CLB_Control() As Control
            Dim NewCLB_Item As String
            Dim OldCLB_Item As String

            For i = 0 To fIo.Count - 1
                ' Looks up the checklist that fill_checklistboxes named after this stage. This
                ' expects the lists to have been built from the stage files now in the folder.
                CLB_Control = flp_main.Controls.Find(fIo(i).Name.Substring(0, fIo(i).Name.IndexOf(".xml")), True)

                Dim CLB_List As CheckedListBox = CLB_Control(0)

                If CLB_List.CheckedItems.Count > 0 Then

                    For x = 0 To CLB_List.CheckedItems.Count - 1
                        'RENAME SAME STAGE FILE
                        If fIo(i).Name.Substring(0, fIo(i).Name.IndexOf(".xml")) = "00-Unassigned" And ComboBox1.SelectedItem.ToString = "00-Unassigned" Then
                            ' There are four cases, depending on whether the source and target are
                            ' 00-Unassigned. For example, moving "rec.xml" from "01-Review" to
                            ' "02-Done" gives old "01-Review_tg_rec.xml" and new
                            ' "02-Done_tg_rec.xml". Moving to 00-Unassigned strips the prefix, and
                            ' moving from it adds one.
                            NewCLB_Item = CLB_List.CheckedItems(x).ToString
                            OldCLB_Item = CLB_List.CheckedItems(x).ToString

                            'MOVE FROM UNASSIGNED STAGE FILE
                        ElseIf fIo(i).Name.Substring(0, fIo(i).Name.IndexOf(".xml")) = "00-Unassigned" Then
                            NewCLB_Item = ComboBox1.SelectedItem.ToString & "_tg_" & CLB_List.CheckedItems(x).ToString
                            OldCLB_Item = CLB_List.CheckedItems(x).ToString
                            'MOVE TO UNASSIGNED STAGE FILE
                        ElseIf ComboBox1.SelectedItem.ToString = "00-Unassigned" Then
                            NewCLB_Item = CLB_List.CheckedItems(x).ToString
                            OldCLB_Item = CLB_List.Name & "_tg_" & CLB_List.CheckedItems(x).ToString
                            'MOVE BETWEEN NON-UNASSIGNED STAGE FILES
                        Else
                            NewCLB_Item = ComboBox1.SelectedItem.ToString & "_tg_" & CLB_List.CheckedItems(x).ToString
                            OldCLB_Item = CLB_List.Name & "_tg_" & CLB_List.CheckedItems(x).ToString
                        End If

                        ' The file is copied and the original deleted only when the target name is
                        ' free and the source exists; otherwise the item stays where it is with no
                        ' message. When source and target stage are the same, old equals new, the
                        ' target already exists and nothing happens.
                        If IO.File.Exists(dts.subdir & NewCLB_Item) = False And IO.File.Exists(dts.subdir & OldCLB_Item) = True Then
                            'unique copy
                            IO.File.Copy(dts.subdir & OldCLB_Item, dts.subdir & NewCLB_Item)
                            'delete original file
                            IO.File.Delete(dts.subdir & OldCLB_Item)
                        End If

                        ' move the encrypted copy as well
                        If IO.File.Exists(dts.subdir & "enc/" & NewCLB_Item) = False And IO.File.Exists(dts.subdir & "enc/" & OldCLB_Item) = True Then
                            'unique copy
                            IO.File.Copy(dts.subdir & "enc/" & OldCLB_Item, dts.subdir & "enc/" & NewCLB_Item)
                            'delete original file
                            IO.File.Delete(dts.subdir & "enc/" & OldCLB_Item)
                        End If
                    Next
                End If
            Next
            ' Rebuilding moves the items to their new lists and clears all checks.
            fill_checklistboxes()
        Else
            MsgBox("Please select a folder to move to")
        End If
    End Sub
    ' print summary button
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The summary lists each stage that has items, followed by its item names.
        Dim FILE_NAME As String = dts.maindirprint & "Print_Workflow_Summary.txt"
        Dim objWriter2 As New System.IO.StreamWriter(FILE_NAME)
        objWriter2.WriteLine(dts.LabelApp.Text & " as of " & Now)
        objWriter2.WriteLine("")
        Dim di As New IO.DirectoryInfo(dts.subdirkey + "stages/")
        Dim fi As System.IO.FileInfo() = di.GetFiles("*.*")
        Array.Sort(fi, New clsCompareFileInfo)
        Dim CLB_Control() As Control
        Dim CLB_List As CheckedListBox

        For i = 0 To fi.Count - 1
            CLB_Control = flp_main.Controls.Find(fi(i).Name.Substring(0, fi(i).Name.IndexOf(".xml")), True)
            CLB_List = CLB_Control(0)

            ' Stages with empty lists are left out of the report.
            If CLB_List.Items.Count > 0 Then
                If fi(i).Name.IndexOf(".xml") = -1 Then
                    objWriter2.WriteLine(fi(i).Name)
                Else
                    objWriter2.WriteLine(fi(i).Name.Substring(0, fi(i).Name.IndexOf(".xml")))
                End If
                For j = 0 To CLB_List.Items.Count - 1
                    ' Items without ".xml" are marked as attachments; record names are printed
                    ' without the extension.
                    If CLB_List.Items(j).ToString.IndexOf(".xml") = -1 Then
                        objWriter2.WriteLine("   " & CLB_List.Items(j).ToString & " - attachment")
                    Else
                        objWriter2.WriteLine("   " & CLB_List.Items(j).ToString.Substring(0, CLB_List.Items(j).ToString.IndexOf(".xml")))
                    End If
                Next
                objWriter2.WriteLine("")
            End If
        Next
        objWriter2.Close()
        subs.start_file(FILE_NAME)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The details report is like the summary but also prints every field of each XML record.
        Dim FILE_NAME As String = dts.maindirprint & "Print_Workflow_Details.txt"
        Dim objWriter2 As New System.IO.StreamWriter(FILE_NAME)
        objWriter2.WriteLine(dts.LabelApp.Text & " as of " & Now)
        objWriter2.WriteLine("")
        Dim di As New IO.DirectoryInfo(dts.subdirkey + "stages/")
        Dim fi As System.IO.FileInfo() = di.GetFiles("*.*")

        Array.Sort(fi, New clsCompareFileInfo)
        Dim CLB_Control() As Control
        Dim CLB_List As CheckedListBox

        For i = 0 To fi.Count - 1
            CLB_Control = flp_main.Controls.Find(fi(i).Name.Substring(0, fi(i).Name.IndexOf(".xml")), True)
            CLB_List = CLB_Control(0)

            If CLB_List.Items.Count > 0 Then
                If fi(i).Name.IndexOf(".xml") = -1 Then
                    objWriter2.WriteLine(fi(i).Name)
                Else
                    objWriter2.WriteLine(fi(i).Name.Substring(0, fi(i).Name.IndexOf(".xml")))
                End If

                ' if phase is 00-unassigned
                Dim FILE As String
                For j = 0 To CLB_List.Items.Count - 1

                    ' The real file name is rebuilt the same way Button3 does it: 00-Unassigned
                    ' items are full names, and other items need the "<stage>_tg_" prefix.
                    If fi(i).Name.Substring(0, fi(i).Name.IndexOf(".xml")) = "00-Unassigned" Then
                        FILE = CLB_List.Items(j).ToString
                    Else
                        FILE = CLB_List.Name & "_tg_" & CLB_List.Items(j).ToString
                    End If

                    ' The extension is taken after the last dot, so "a.b.xml" is a record and
                    ' "scan.pdf" an attachment.
                    If FILE.Substring(FILE.LastIndexOf(".") + 1) = "xml" Then
                        objWriter2.WriteLine("         " & CLB_List.Items(j).ToString.Substring(0, CLB_List.Items(j).ToString.IndexOf(".xml")))
                        Dim root As New Xml.XmlDocument()
                        ' With no resolver, Load does not fetch any external resource the document
                        ' refers to.
                        root.XmlResolver = Nothing
                        root.Load(dts.subdir & FILE)
                        Dim node As Xml.XmlNode = root.DocumentElement
                        ' Each direct child of the root element is printed as "Name: text", with
                        ' underscores shown as spaces, so "First_Name" prints as "First Name".
                        For k = 0 To node.ChildNodes.Count - 1
                            objWriter2.Write("                  " & Replace(node.ChildNodes.Item(k).Name, "_", " ") & ": ")

                            ' Field text is passed through dts.SymmetricDecryption only when an
                            ' encrypted copy exists under "enc/" and dts.password is non-empty;
                            ' otherwise the stored text is printed as it is.
                            If IO.File.Exists(dts.subdir + "enc/" + FILE) Then
                                If dts.password > "" Then
                                    objWriter2.WriteLine(dts.SymmetricDecryption(node.ChildNodes.Item(k).InnerText))
                                Else
                                    objWriter2.WriteLine(node.ChildNodes.Item(k).InnerText)
                                End If
                            Else
                                objWriter2.WriteLine(node.ChildNodes.Item(k).InnerText)
                            End If
                        Next
                        objWriter2.WriteLine("")
                    Else
                        ' Files with any other extension are listed by name as attachments,
                        ' without being opened.
                        objWriter2.WriteLine("         " & CLB_List.Items(j).ToString & " - attachment")
                    End If
                Next
                objWriter2.WriteLine("")
            End If
        Next
        objWriter2.Close()

        ' The finished report is handed to subs.start_file after the writer is closed, so the file
        ' is complete when it opens.
        subs.start_file(FILE_NAME)
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' dts.fill_list is called before closing, so the main form's list reflects any stage moves
        ' made here.
        dts.fill_list()
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        dts.fill_list()
        Me.Close()
    End Sub
End Class

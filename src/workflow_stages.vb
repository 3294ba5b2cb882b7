Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports System.IO
Imports System.Collections.Generic
Imports System.Linq
Imports System.Xml


Public Class workflow_stages

    ''' <summary>
    ''' Both views are built from the folders on every call, so neither keeps state between
    ''' refreshes.
    ''' </summary>
    Private Sub workflow_stages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Workflow Stages - " + dts1.app_name
        list_stages()
        fill_todo_list()

    End Sub

    Private Sub list_stages()

        ' Creating the folder on first use keeps the GetFiles call below from failing on a missing
        ' directory.
        If Not System.IO.Directory.Exists(dts1.subdirkey + "stages/") Then System.IO.Directory.CreateDirectory(dts1.subdirkey + "stages/")
        ' Opening an XmlTextWriter and closing it at once leaves an empty file; only the file name
        ' matters, since the stage name is the file name up to ".xml".
        If Not IO.File.Exists(dts1.subdirkey + "stages/000-Unassigned.xml") Then
            Dim xw As New System.Xml.XmlTextWriter(dts1.subdirkey + "stages/000-Unassigned.xml", Nothing)
            xw.Close()
        End If
        ' Removes any stage file named 00-Unassigned.xml, so 000-Unassigned is the only default
        ' stage listed.
        If IO.File.Exists(dts1.subdirkey + "stages/00-Unassigned.xml") Then IO.File.Delete(dts1.subdirkey + "stages/00-Unassigned.xml")
        ' Any file in subdir or its enc folder whose name lacks "_tg_" gets the prefix
        ' "000-Unassigned_tg_", so "notes.xml" becomes "000-Unassigned_tg_notes.xml". The counts,
        ' prints and the Substring calls on IndexOf("_tg_") elsewhere depend on every file there
        ' being tagged.
        rename_all_files_in_dir(dts1.subdir)
        rename_all_files_in_dir(dts1.subdir + "/enc")

        Dim di As New IO.DirectoryInfo(dts1.subdirkey + "stages/")
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*")
        Array.Sort(diar1, New clsCompareFileInfo)

        ' r is the TableLayoutPanel1 row for the current stage; the first stage in the sorted list
        ' goes in row 0.
        Dim r As Integer = 0
        ' Hiding the panel while it is cleared and refilled avoids repainting after each added
        ' control, and Clear drops every control from the previous call.
        TableLayoutPanel1.Visible = False
        TableLayoutPanel1.Controls.Clear()
        For Each dra1 As FileInfo In diar1

            ' Each control's Name holds the stage name, the file name up to ".xml" (so
            ' "010-Review.xml" gives "010-Review"). The click handlers read it back through
            ' sender.name to know which stage was clicked.
            Dim lnk0 As New LinkLabel
            lnk0.AutoSize = True
            lnk0.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk0.ForeColor = Color.DarkMagenta
            AddHandler lnk0.LinkClicked, AddressOf delete_stage
            lnk0.Text = "Delete"
            lnk0.LinkBehavior = LinkBehavior.NeverUnderline
            lnk0.Font = New Font("Arial", 10, FontStyle.Regular)
            ' Delete and Rename links are added only from row 1 on, so the first stage in the
            ' sorted list can be neither deleted nor renamed from the grid.
            If r > 0 Then
                TableLayoutPanel1.Controls.Add(lnk0, 0, r)
            End If

            Dim lnk11 As New LinkLabel
            lnk11.AutoSize = True
            lnk11.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk11.ForeColor = Color.DarkMagenta
            AddHandler lnk11.LinkClicked, AddressOf rename_stage
            lnk11.Text = "Rename"
            lnk11.LinkBehavior = LinkBehavior.NeverUnderline
            lnk11.Font = New Font("Arial", 10, FontStyle.Regular)
            If r > 0 Then
                TableLayoutPanel1.Controls.Add(lnk11, 1, r)
            End If

            ' The wide stage button opens record entry for its stage through add_data, and its
            ' caption carries the file count.
            Dim lnk As New Button
            lnk.TextAlign = ContentAlignment.MiddleLeft
            lnk.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk.ForeColor = Color.DarkMagenta
            AddHandler lnk.Click, AddressOf add_data
            ' The count in brackets includes every top-level file in subdir whose name starts with
            ' the stage name and its tag, so attachments are counted as well as records.
            lnk.Text = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml")) & " (" & My.Computer.FileSystem.GetFiles(dts1.subdir, FileIO.SearchOption.SearchTopLevelOnly, dra1.Name.Substring(0, dra1.Name.IndexOf(".xml")) + "_tg_*.*").Count & ")"
            lnk.Font = New Font("Arial", 10, FontStyle.Regular)
            lnk.Width = 300
            TableLayoutPanel1.Controls.Add(lnk, 2, r)

            Dim lnk4 As New LinkLabel
            lnk4.AutoSize = True
            lnk4.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk4.ForeColor = Color.DarkMagenta
            AddHandler lnk4.LinkClicked, AddressOf view_workflow
            lnk4.Text = "<--->"
            lnk4.Anchor = AnchorStyles.None
            lnk4.Font = New Font("Arial", 10, FontStyle.Regular)
            lnk4.LinkBehavior = LinkBehavior.NeverUnderline
            TableLayoutPanel1.Controls.Add(lnk4, 3, r)

            Dim lnk1 As New LinkLabel
            lnk1.AutoSize = True
            ' This name keeps the trailing "_tg_" so print_details can use it directly as a file
            ' prefix. "010-Review_tg_*.*" then cannot also match files of a stage named
            ' "010-Review2".
            lnk1.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml")) + "_tg_"
            lnk1.ForeColor = Color.DarkMagenta
            AddHandler lnk1.LinkClicked, AddressOf print_details
            lnk1.Text = "Print"
            lnk1.Anchor = AnchorStyles.None
            lnk1.LinkBehavior = LinkBehavior.NeverUnderline
            lnk1.Font = New Font("Arial", 10, FontStyle.Regular)
            TableLayoutPanel1.Controls.Add(lnk1, 4, r)

            Dim lnk3 As New LinkLabel
            lnk3.AutoSize = True
            lnk3.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk3.ForeColor = Color.DarkMagenta
            AddHandler lnk3.LinkClicked, AddressOf attach_files
            lnk3.Text = "Attach"
            lnk3.Anchor = AnchorStyles.None
            lnk3.LinkBehavior = LinkBehavior.NeverUnderline
            lnk3.Font = New Font("Arial", 10, FontStyle.Regular)
            TableLayoutPanel1.Controls.Add(lnk3, 5, r)

            Dim lnk2 As New LinkLabel
            lnk2.AutoSize = True
            lnk2.Name = dra1.Name.Substring(0, dra1.Name.IndexOf(".xml"))
            lnk2.ForeColor = Color.DarkMagenta
            AddHandler lnk2.LinkClicked, AddressOf add_todo
            lnk2.Text = "Add ToDo"
            lnk2.Anchor = AnchorStyles.None
            lnk2.LinkBehavior = LinkBehavior.NeverUnderline
            lnk2.Font = New Font("Arial", 10, FontStyle.Regular)
            TableLayoutPanel1.Controls.Add(lnk2, 6, r)

            r = r + 1

        Next
        TableLayoutPanel1.Visible = True
    End Sub
    ''' <summary>
    ''' RenameFile takes only the new name, so each file stays in the same folder. Files that
    ''' already contain "_tg_" anywhere in their name are left as they are.
    ''' </summary>
    Private Sub rename_all_files_in_dir(ByVal dir As String)
        Dim di As New IO.DirectoryInfo(dir)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*")
        For Each dra1 As FileInfo In diar1
            If dra1.Name.IndexOf("_tg_") = -1 Then
                My.Computer.FileSystem.RenameFile(dra1.FullName, "000-Unassigned_tg_" + dra1.Name)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Places a bold label in header row 0 at the given column.
    ''' </summary>
    Private Sub add_label(ByVal text As String, ByVal col_cnt As Integer)
        Dim lbl As New Label
        lbl.Text = text
        lbl.AutoSize = True
        lbl.Font = New Font("Arial", 10, FontStyle.Bold)
        TableLayoutPanel1.Controls.Add(lbl, col_cnt, 0)
    End Sub
    ''' <summary>
    ''' The stage must be stored in dts1.stage_name before ShowDialog, because the dialog is modal
    ''' and opens at once.
    ''' </summary>
    Private Sub add_data(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts1.stage_name = sender.name
        dts1.ShowDialog()
    End Sub
    ''' <summary>
    ''' The workflow dialog opens only if at least one file with this stage's prefix exists in
    ''' subdir, and attachments count toward that as well as records.
    ''' </summary>
    Private Sub view_workflow(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Workflow2.sel_stage = sender.name
        If System.IO.Directory.GetFiles(dts1.subdir, sender.name & "_tg_" & "*.*").Length > 0 Then
            Workflow2.ShowDialog()
        Else
            MsgBox("No detailed data records exist for this Stage, please add records using the button on the left")
        End If
    End Sub

    Private Sub add_stage(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim s As String = InputBox("New Stage Name, Prefix with numbering so sorting of stage is appropriate")
        ' Comparing s > "" is true for any non-empty text, so Cancel, which returns an empty
        ' string, does nothing.
        If s > "" Then
            ' The grid is rebuilt only after a new stage file is written; an existing name just
            ' shows a message.
            If Not IO.File.Exists(dts.subdirkey + "stages/" + s + ".xml") Then
                Dim xw As New System.Xml.XmlTextWriter(dts.subdirkey + "stages/" + s + ".xml", Nothing)
                xw.Close()
                list_stages()
            Else
                MsgBox("This Workflow stage already exists.")
            End If
        End If


    End Sub
    Private Sub delete_stage(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim di As New IO.DirectoryInfo(dts1.subdir)
        Dim diar2 As IO.FileInfo() = di.GetFiles(sender.name & "_tg_" & "*.*")
        If diar2.Count = 0 Then
            If System.IO.Directory.GetFiles(dts1.subdirkey + "todo/", sender.name & "_tg_" & "*.*").Length = 0 Then
                If MsgBox("Delete Stage? Ok to delete.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    File.Delete(dts1.subdirkey + "stages/" & sender.name & ".xml")
                    list_stages()
                End If
            Else
                MsgBox("Stage has ToDo tasks in it and so cannot be deleted. Please delete ToDo tasks and then try again")
            End If
        Else
            MsgBox("Stage has data records in it and so cannot be deleted. Please reassign all data to another Stage and then try again")
        End If
    End Sub

    ''' <summary>
    ''' The input box defaults to the current name, and empty or unchanged input does nothing.
    ''' Renaming "010-Review" to "020-Check" turns "010-Review_tg_a.xml" into "020-Check_tg_a.xml"
    ''' in each folder below.
    ''' </summary>
    Private Sub rename_stage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim s As String = ""

        s = InputBox("Please enter new Stage name", sender.name, sender.name)
        If s > "" And s <> sender.name Then
            ' The stage file is renamed first; if a stage file named s already exists, RenameFile
            ' throws here, before any tagged file has been renamed.
            My.Computer.FileSystem.RenameFile(dts1.subdirkey + "stages/" & sender.name & ".xml", s + ".xml")
            Dim di1 As New IO.DirectoryInfo(dts1.subdir)
            Dim diar1 As IO.FileInfo() = di1.GetFiles(sender.name & "_tg_" & "*.*")
            If diar1.Count > 0 Then
                For Each dra1 As FileInfo In diar1
                    ' The Substring from IndexOf("_tg_") keeps the tag and everything after it, so
                    ' only the stage part of the name changes.
                    My.Computer.FileSystem.RenameFile(dra1.FullName, s + dra1.Name.Substring(dra1.Name.IndexOf("_tg_")))
                Next

            End If
            ' Renaming the copies in the enc folder as well keeps the print routines' subdir +
            ' "enc/" + name lookup in step with the renamed record.
            Dim di11 As New IO.DirectoryInfo(dts1.subdir + "enc/")
            Dim diar11 As IO.FileInfo() = di11.GetFiles(sender.name & "_tg_" & "*.*")
            If diar11.Count > 0 Then
                For Each dra1 As FileInfo In diar11
                    My.Computer.FileSystem.RenameFile(dra1.FullName, s + dra1.Name.Substring(dra1.Name.IndexOf("_tg_")))
                Next

            End If

            Dim di111 As New IO.DirectoryInfo(dts1.subdirkey + "todo/")
            Dim diar111 As IO.FileInfo() = di111.GetFiles(sender.name & "_tg_" & "*.*")
            If diar111.Count > 0 Then
                For Each dra1 As FileInfo In diar111
                    My.Computer.FileSystem.RenameFile(dra1.FullName, s + dra1.Name.Substring(dra1.Name.IndexOf("_tg_")))
                Next

            End If

            subs.cd(dts1.subdirkey + "done/")
            Dim di2 As New IO.DirectoryInfo(dts1.subdirkey + "done/")
            Dim diar2 As IO.FileInfo() = di2.GetFiles(sender.name & "_tg_" & "*.*")
            If diar2.Count > 0 Then
                For Each dra1 As FileInfo In diar2
                    My.Computer.FileSystem.RenameFile(dra1.FullName, s + dra1.Name.Substring(dra1.Name.IndexOf("_tg_")))
                Next

            End If
            ' Both views are rebuilt, because the stage name appears in the grid and in the list's
            ' Stage column.
            list_stages()
            fill_todo_list()
        End If
    End Sub
    ''' <summary>
    ''' sender.name here ends in "_tg_", so GetFiles matches just this stage's files, and the report
    ''' heading is that name cut at "_tg_".
    ''' </summary>
    Private Sub print_details(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' StreamWriter with a path overwrites the file, so each print replaces the previous
        ' report.
        Dim objWriter As New System.IO.StreamWriter(dts.maindirprint + "Print_Workflow_Details.txt")

        objWriter.WriteLine(dts1.LabelApp.Text + " - " + sender.name.ToString.Substring(0, sender.name.ToString.IndexOf("_tg_")) + " as of " + CStr(Now))
        objWriter.WriteLine("")
        Dim di As New IO.DirectoryInfo(dts.subdir)
        Dim diar1 As IO.FileInfo() = di.GetFiles(sender.name & "*.*")
        Array.Sort(diar1, New clsCompareFileInfo)
        For Each dra1 As FileInfo In diar1
            ' Names without ".xml" are listed as attachments by the text after the tag, e.g.
            ' "010-Review_tg_ plan.pdf" prints " plan.pdf - attachment". Records print without the
            ' extension, so "010-Review_tg_item1.xml" prints "item1".
            If dra1.Name.IndexOf(".xml") = -1 Then
                objWriter.WriteLine(dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4) + " - attachment")
            Else
                objWriter.WriteLine(dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4).Substring(0, dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4).IndexOf(".xml")))
            End If
            If dra1.Extension = ".xml" Then
                Dim xmlDoc As New System.Xml.XmlDocument
                ' Setting XmlResolver to Nothing stops Load from fetching external DTDs or
                ' entities while the record is read.
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(dra1.FullName)
                Dim xmlRoot As System.Xml.XmlNode
                xmlRoot = xmlDoc.DocumentElement
                Dim i1 As Integer
                ' Each child of the root element is printed as one field, the element name with
                ' underscores turned into spaces, then its text.
                For i1 = 0 To xmlRoot.ChildNodes.Count - 1
                    objWriter.Write("                  " + Replace(xmlRoot.ChildNodes.Item(i1).Name, "_", " ") + ": ")
                    ' A file with the same name in the enc folder marks the values as encrypted;
                    ' they pass through dts.SymmetricDecryption only when dts.password is
                    ' non-empty, otherwise the stored text is printed.
                    If IO.File.Exists(dts.subdir + "enc/" + dra1.Name) Then
                        If dts.password > "" Then
                            objWriter.WriteLine(dts.SymmetricDecryption(xmlRoot.ChildNodes.Item(i1).InnerText))
                        Else
                            objWriter.WriteLine(xmlRoot.ChildNodes.Item(i1).InnerText)
                        End If
                    Else
                        objWriter.WriteLine(xmlRoot.ChildNodes.Item(i1).InnerText)
                    End If
                Next
                objWriter.WriteLine("")
            End If
        Next
        objWriter.Close()

        ' The writer is closed before the file is handed to subs.start_file, so all buffered text
        ' is on disk by then.
        subs.start_file(dts.maindirprint + "Print_Workflow_Details.txt")


    End Sub
    ''' <summary>
    ''' The chosen file is copied into subdir as stage, "_tg_", a space and the file name, so
    ''' "plan.pdf" attached to "010-Review" becomes "010-Review_tg_ plan.pdf" and is counted on the
    ''' stage button.
    ''' </summary>
    Private Sub attach_files(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim s As String = sender.name & "_tg_"
        s = dts1.subdir + s

        Dim Openfile1 As New OpenFileDialog()
        If Openfile1.ShowDialog() = DialogResult.OK Then
            ' XML files are refused because the counts and prints treat any name containing ".xml"
            ' as a data record.
            If Openfile1.FileName.Substring(Openfile1.FileName.LastIndexOf(".") + 1) = "xml" Then
                MsgBox("Attachments cannot be .xml files.")
            Else
                s = s + " " + IO.Path.GetFileName(Openfile1.FileName)
                ' An attachment with the same name is never overwritten; the user must pick
                ' another file.
                If Not IO.File.Exists(s) Then
                    System.IO.File.Copy(Openfile1.FileName, s)
                    MsgBox("File Attached successfully. To view attachments, click on Stage Button in Column 3")
                Else
                    MsgBox("File Already exists as an attachment to this stage, please select a different file.")
                End If
            End If
        End If

    End Sub

    Private Sub add_todo(ByVal sender As System.Object, ByVal e As System.EventArgs)
        todo2.stage_name = sender.name
        todo2.ShowDialog()
        fill_todo_list()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        add_stage(sender, e)

    End Sub

    ''' <summary>
    ''' Writes every tagged file in subdir to one report, grouped by stage: s holds the last heading
    ''' written, and a new heading appears each time the prefix before "_tg_" changes, so files of
    ''' one stage must sort next to each other.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Dim objWriter As New System.IO.StreamWriter(dts.maindirprint + "Print_all_Details.txt")

        objWriter.WriteLine(dts1.LabelApp.Text + " -  as of " + CStr(Now))
        objWriter.WriteLine("")
        Dim di As New IO.DirectoryInfo(dts.subdir)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*")
        Array.Sort(diar1, New clsCompareFileInfo)
        Dim s As String = ""
        For Each dra1 As FileInfo In diar1
            If dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_")) <> s Then
                objWriter.WriteLine(dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_")))
                s = dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_"))
            End If
            If dra1.Name.IndexOf(".xml") = -1 Then
                objWriter.WriteLine(vbTab + dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4) + " - attachment")
            Else
                objWriter.WriteLine(vbTab + dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4).Substring(0, dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4).IndexOf(".xml")))
            End If
            If dra1.Extension = ".xml" Then
                Dim xmlDoc As New System.Xml.XmlDocument
                xmlDoc.XmlResolver = Nothing
                xmlDoc.Load(dra1.FullName)
                Dim xmlRoot As System.Xml.XmlNode
                xmlRoot = xmlDoc.DocumentElement
                Dim i1 As Integer
                For i1 = 0 To xmlRoot.ChildNodes.Count - 1
                    objWriter.Write(vbTab + vbTab + Replace(xmlRoot.ChildNodes.Item(i1).Name, "_", " ") + ": ")
                    ' Decryption follows the same rule as in print_details: an enc copy plus a
                    ' non-empty dts.password.
                    If IO.File.Exists(dts.subdir + "enc/" + dra1.Name) Then
                        If dts.password > "" Then
                            objWriter.WriteLine(dts.SymmetricDecryption(xmlRoot.ChildNodes.Item(i1).InnerText))
                        Else
                            objWriter.WriteLine(xmlRoot.ChildNodes.Item(i1).InnerText)
                        End If
                    Else
                        objWriter.WriteLine(xmlRoot.ChildNodes.Item(i1).InnerText)
                    End If
                Next
                objWriter.WriteLine("")
            End If
        Next
        objWriter.Close()

        subs.start_file(dts.maindirprint + "Print_all_Details.txt")


    End Sub

    ''' <summary>
    ''' Rebuilding the grid also re-tags any new untagged data files and refreshes the counts on the
    ''' stage buttons.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        list_stages()
    End Sub
    Private Sub fill_todo_list()
        subs.cd(dts1.subdirkey + "todo/")
        Dim di As New IO.DirectoryInfo(dts1.subdirkey + "todo/")
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*")
        For Each dra1 As FileInfo In diar1
            ' An untagged name with "-" at index 10 is moved to done with the 000-Unassigned
            ' prefix; any other untagged name, such as "yyyy-MM-dd_desc.xml", is tagged in place.
            If dra1.Name.IndexOf("_tg_") = -1 Then
                If dra1.Name.Substring(10, 1) = "-" Then
                    My.Computer.FileSystem.MoveFile(dra1.FullName, dts1.subdirkey + "done/000-Unassigned_tg_" + dra1.Name)
                Else
                    My.Computer.FileSystem.RenameFile(dra1.FullName, "000-Unassigned_tg_" + dra1.Name)
                End If
            End If
        Next

        Dim di1 As New IO.DirectoryInfo(dts1.subdirkey + "todo/")
        Dim diar12 As IO.FileInfo() = di1.GetFiles("*.*")
        Array.Sort(diar12, New ListSort(51))
        ListView1.Items.Clear()
        ListView1.Columns.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Add("Status", 100, HorizontalAlignment.Left)
        ListView1.Columns.Add("Stage", 100, HorizontalAlignment.Left)
        ListView1.Columns.Add("Description", 200, HorizontalAlignment.Left)
        ListView1.Columns.Add("Due By", 75, HorizontalAlignment.Left)

        Dim s As String = ""
        For i As Integer = 0 To diar12.Count - 1
            If diar12(i).Extension = ".xml" Then
                ' The 10 characters after "_tg_" are the due date, and comparing yyyy-MM-dd
                ' strings gives the same order as comparing the dates.
                Dim stts As String = diar12(i).Name.Substring(diar12(i).Name.IndexOf("_tg_") + 4, 10)
                Dim lst As ListViewItem

                ' The first matching band wins: a date 1 day ahead gets "Due Tomorrow" before the
                ' 7-day test, 7 days ahead fails "< Today+7" and falls to "Within 30 days", and 30
                ' days ahead gives "More than 30 days".
                If stts < Today.ToString("yyyy-MM-dd") Then
                    lst = ListView1.Items.Add("Past Due")
                    lst.BackColor = Color.Red
                ElseIf stts = Today.ToString("yyyy-MM-dd") Then
                    lst = ListView1.Items.Add("Due Today")
                    lst.BackColor = Color.Orange
                ElseIf stts = Today.AddDays(1).ToString("yyyy-MM-dd") Then
                    lst = ListView1.Items.Add("Due Tomorrow")
                ElseIf stts < Today.AddDays(7).ToString("yyyy-MM-dd") Then
                    lst = ListView1.Items.Add("Within 7 days")
                ElseIf stts < Today.AddDays(30).ToString("yyyy-MM-dd") Then
                    lst = ListView1.Items.Add("Within 30 days")
                Else
                    lst = ListView1.Items.Add("More than 30 days")
                End If

                lst.SubItems.Add(diar12(i).Name.Substring(0, diar12(i).Name.IndexOf("_tg_")))
                ' The description starts 15 characters after the index of "_tg_" (4 for the tag,
                ' 10 for the date, 1 for the underscore) and ends before ".xml", so
                ' "010-Review_tg_yyyy-MM-dd_Call back.xml" gives "Call back".
                lst.SubItems.Add(diar12(i).Name.Substring(diar12(i).Name.IndexOf("_tg_") + 15, diar12(i).Name.IndexOf(".xml") - diar12(i).Name.IndexOf("_tg_") - 15))
                lst.SubItems.Add(diar12(i).Name.Substring(diar12(i).Name.IndexOf("_tg_") + 4, 10))

            End If

        Next
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' The report is built from the rows already in ListView1, so it shows the same status,
        ' stage, description and due date as the screen.
        Dim objWriter As New System.IO.StreamWriter(dts1.maindirprint + "Print_Reminder.txt")
        objWriter.WriteLine(dts1.LabelApp.Text + " - To Do List as of " + CStr(Today))

        Dim s, ss As String
        s = ""
        ss = ""
        For i As Integer = 0 To ListView1.Items.Count - 1

            ' A status heading is written only when the status changes, and a stage line when the
            ' stage or the status changes. This relies on the list order set by fill_todo_list.
            If s <> ListView1.Items(i).Text Then
                objWriter.WriteLine(vbCrLf + ListView1.Items(i).Text)
                s = ListView1.Items(i).Text
                ss = ""
            End If
            If ss <> ListView1.Items(i).SubItems(1).Text Then
                objWriter.WriteLine(vbTab + ListView1.Items(i).SubItems(1).Text)
                ss = ListView1.Items(i).SubItems(1).Text
            End If
            objWriter.WriteLine(vbTab + vbTab + ListView1.Items(i).SubItems(2).Text + " - Due By: " + ListView1.Items(i).SubItems(3).Text)
        Next
        objWriter.Close()

        subs.start_file(dts.maindirprint + "Print_Reminder.txt")

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ListView1.CheckedItems.Count > 0 Then
            subs.cd(dts1.subdirkey + "done/")
            For Each lst As ListViewItem In ListView1.CheckedItems
                Dim s1, s2 As String
                s1 = dts1.subdirkey + "todo/" + lst.SubItems(1).Text + "_tg_" + lst.SubItems(3).Text + "_" + lst.SubItems(2).Text + ".xml"
                s2 = dts1.subdirkey + "done/" + lst.SubItems(1).Text + "_tg_" + Today.ToString("yyyy-MM-dd") + "_" + lst.SubItems(2).Text + ".xml"
                If Not System.IO.File.Exists(s2) Then My.Computer.FileSystem.MoveFile(s1, s2)

            Next
            fill_todo_list()
        Else
            MsgBox("Please select any item above and try again")
        End If

    End Sub

    ''' <summary>
    ''' Deleting rebuilds each file path from the list columns the same way, and nothing is removed
    ''' unless the user answers Yes.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ListView1.CheckedItems.Count > 0 Then
            If MsgBox("Delete selected ToDo items? Please confirm.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                For Each lst As ListViewItem In ListView1.CheckedItems
                    My.Computer.FileSystem.DeleteFile(dts1.subdirkey + "todo/" + lst.SubItems(1).Text + "_tg_" + lst.SubItems(3).Text + "_" + lst.SubItems(2).Text + ".xml")
                Next
                fill_todo_list()
            End If
        Else
            MsgBox("Please select any item above and try again")
        End If

    End Sub

    ''' <summary>
    ''' Completed items are grouped by stage prefix like the other reports, each line giving the
    ''' completion date stored after the tag and the description cut from the name.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked

        subs.cd(dts1.subdirkey + "done/")
        Dim di1 As New IO.DirectoryInfo(dts1.subdirkey + "done/")
        Dim diar1 As IO.FileInfo() = di1.GetFiles("*.*")
        Array.Sort(diar1, New ListSort(51))


        Dim objWriter As New System.IO.StreamWriter(dts1.maindirprint + "Print_completed.txt")
        objWriter.WriteLine(dts1.LabelApp.Text + " - Completed Items List as of " + CStr(Today))

        Dim s As String
        s = ""

        For Each dra1 As FileInfo In diar1
            If dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_")) <> s Then
                objWriter.WriteLine(vbCrLf + dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_")))
                s = dra1.Name.Substring(0, dra1.Name.IndexOf("_tg_"))
            End If
            objWriter.WriteLine(vbTab + "Marked Completed on: " + dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 4, 10) + vbTab + dra1.Name.Substring(dra1.Name.IndexOf("_tg_") + 15, dra1.Name.IndexOf(".xml") - dra1.Name.IndexOf("_tg_") - 15))
        Next

        objWriter.Close()

        subs.start_file(dts.maindirprint + "Print_completed.txt")

    End Sub
    ''' <summary>
    ''' Passes a web address that ends with dts1.online_app_id to subs.start_file.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        subs.start_file("http://www.GardeDex.example?src=downloadapp&app_id=" & dts1.online_app_id & "#online")
    End Sub

End Class

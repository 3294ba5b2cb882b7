' Builds a grid of photo folders by year and turns it into clickable links, then writes HTML
' PhotoBook pages from chosen folders. photo_view_Load reads the subfolders of dir1 into rows and
' checks for year subfolders under each one for the current year and the 19 years before it. Each
' year folder that holds files gets a link that carries its full path. Link handlers split that
' path into the shared Applist fields before opening other forms, then reload the grid. The
' buttons and links also open other dialogs and rebuild the grid after each one closes.
Imports System.IO
Public Class photo_view
    ''' <summary>
    ''' Read once when the form object is built, so later changes to Applist.photo_data_dir are not
    ''' seen here; every path below is built by joining onto this prefix.
    ''' </summary>
    Dim dir1 As String = Applist.photo_data_dir
    Private Sub photo_view_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Recursive delete removes the temp_exclude folder under photo_dir and everything in it
        ' when the form closes.
        If Directory.Exists(Applist.photo_dir & "temp_exclude/") Then
            Directory.Delete(Applist.photo_dir & "temp_exclude/", True)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the whole grid from disk each time, so the other handlers call it again to show
    ''' folder changes.
    ''' </summary>
    Public Sub photo_view_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Button1.Select()

        subs.cd(Applist.photo_data_dir & "000-Recycle Bin")

        Dim folder_names As New IO.DirectoryInfo(dir1)
        Dim diar1 As IO.DirectoryInfo() = folder_names.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)


        Dim lbl As Label  'to add header text in the table 

        ' The table stays hidden while its controls are cleared and re-added, and is shown again
        ' once the grid is complete.
        TableLayoutPanel1.Visible = False
        TableLayoutPanel1.Controls.Clear()

        Me.create_header("PhotoBooks", 0)


        'create column headers for this tab.  Do NOT DELETE!
        For i = 1 To 20
            create_header(Today.Year + 1 - i, i)
        Next

        ' Every top-level folder under dir1 gets its own row, starting at row 1 below the headers,
        ' including folders whose names start with "000-".
        For j = 0 To diar1.Count - 1
            'select that folder and create link labels.

            lbl = New Label

            lbl.AutoSize = True
            lbl.Text = diar1(j).Name
            lbl.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
            lbl.ForeColor = Color.DarkMagenta
            TableLayoutPanel1.Controls.Add(lbl, 0, j + 1)

            ' col_num counts up from 1 as k counts down from the current year, so each link falls
            ' under the header for its year.
            Dim col_num As Integer = 1
            For k = Today.Year To Today.Year - 19 Step -1
                ' Year folders sit directly under each book folder and are named by the bare year.
                ' dir1 is joined without a separator, so it must end with a slash.
                If Directory.Exists(dir1 & diar1(j).Name & "/" & k) = True Then
                    create_link(diar1(j).Name, k, j + 1, col_num)
                End If
                ' col_num advances even when no year folder exists, leaving that cell empty so
                ' later years stay aligned.
                col_num = col_num + 1
            Next
        Next
        TableLayoutPanel1.Visible = True
    End Sub
    ''' <summary>
    ''' Adds one bold label to row 0 at the given column.
    ''' </summary>
    Private Sub create_header(ByVal tagname, ByVal col1)
        Dim lbl As New Label

        lbl.Font = New Drawing.Font("Arial", 10, FontStyle.Bold)
        lbl.Text = tagname

        lbl.AutoSize = True
        TableLayoutPanel1.Controls.Add(lbl, col1, 0)
    End Sub

    ''' <summary>
    ''' Builds a "PhotoBook" link whose data is the book folder path without a year, and routes
    ''' clicks to view_photobook, which adds the year.
    ''' </summary>
    Private Sub create_view_link(ByVal tag_name, ByVal i, ByVal col_num)
        Dim flink As New LinkLabel
        flink.AutoSize = True
        flink.ForeColor = Color.DarkMagenta
        AddHandler flink.LinkClicked, AddressOf view_photobook
        flink.Links(0).LinkData = dir1 & tag_name

        flink.Text = "PhotoBook"
        flink.Font = New Drawing.Font("Arial", 12, FontStyle.Regular)
        TableLayoutPanel1.Controls.Add(flink, col_num, i)
    End Sub
    ''' <summary>
    ''' Puts a photo-count link in the cell only when the year folder has files, so an empty year
    ''' folder leaves the cell blank.
    ''' </summary>
    Private Sub create_link(ByVal tag_name, ByVal yr, ByVal i, ByVal col_num)

        Dim flink As New LinkLabel
        flink.ForeColor = Color.DarkMagenta
        AddHandler flink.LinkClicked, AddressOf flink2_LinkClicked
        ' The stored path ends in "/" and the year, which flink2_LinkClicked later splits back
        ' into tag and year.
        flink.Links(0).LinkData = dir1 & tag_name & "/" & yr

        Dim di As New IO.DirectoryInfo(dir1 & tag_name & "/" & yr)
        Dim diar1 As IO.FileInfo() = di.GetFiles("*.*")

        flink.Font = New Drawing.Font("Arial", 12, FontStyle.Regular)

        ' One file gives "1 Photo" and three give "3 Photos".
        If diar1.Count > 0 Then ' object exists
            If diar1.Count > 1 Then
                flink.Text = diar1.Count.ToString & " Photos"
            Else
                flink.Text = diar1.Count.ToString & " Photo"
            End If
            TableLayoutPanel1.Controls.Add(flink, col_num, i)
        End If
    End Sub
    Private Sub flink3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim test4 As LinkLabel.Link = e.Link
        subs.start_file(test4.LinkData)
    End Sub
    ''' <summary>
    ''' Works like flink2_LinkClicked but does not rebuild the grid after the dialog closes.
    ''' </summary>
    Private Sub flink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Dim test As LinkLabel.Link = e.Link
        Applist.book_for_folder = test.LinkData
        Applist.sel_yr = Applist.book_for_folder.Substring(Applist.book_for_folder.LastIndexOf("/") + 1)
        ' The path is split as dir1, tag, slash, year. For dir1 & "Family/2019", sel_yr is
        ' "2019" and sel_tag is "Family". A tag that itself holds a slash would put part of it
        ' into the year.
        Applist.sel_tag = Applist.book_for_folder.Substring(dir1.Length, Applist.book_for_folder.LastIndexOf("/") - dir1.Length)
        photo_rate.ShowDialog()


    End Sub
    ''' <summary>
    ''' Sets book_for_folder, sel_yr and sel_tag before photo_rate opens modally, then reloads the
    ''' grid so the counts match the folders after the dialog closes.
    ''' </summary>
    Private Sub flink2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim test3 As LinkLabel.Link = e.Link
        Applist.book_for_folder = test3.LinkData
        Applist.sel_yr = Applist.book_for_folder.Substring(Applist.book_for_folder.LastIndexOf("/") + 1)
        Applist.sel_tag = Applist.book_for_folder.Substring(dir1.Length, Applist.book_for_folder.LastIndexOf("/") - dir1.Length)
        photo_rate.ShowDialog()
        photo_view_Load(sender, e)

    End Sub

    ''' <summary>
    ''' Needs a ComboBox named "Year" in the table with an item selected, because the year comes
    ''' from its selection and is added to the clicked folder path.
    ''' </summary>
    Private Sub view_photobook(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If msg_show.msg_toshow(msg_show.msg_view_photobook) = True Then
            msg_show.msgnum = msg_show.msg_view_photobook
            msg_show.msg1 = "PhotoBook will open in your browser shortly depending on your computer processor speed. You can then print, view or copy and paste into any other application"
            msg_show.ShowDialog()
        End If

        Dim ctrls() As Control = Me.TableLayoutPanel1.Controls.Find("Year", True)
        Dim cb1 As ComboBox = CType(ctrls(0), ComboBox)
        Applist.sel_yr = cb1.SelectedItem.ToString
        Applist.book_for_folder = e.Link.LinkData & "/" & Applist.sel_yr

        ' A missing folder and a folder with no photos show the same message.
        If Directory.Exists(Applist.book_for_folder) Then
            Dim di1 As New IO.DirectoryInfo(Applist.book_for_folder)
            Dim diar1 As IO.FileInfo() = subs.photo_files(Applist.book_for_folder)

            If diar1.Count > 0 Then

                ' Writes photobook.html in photo_data_dir, replacing any earlier copy, then opens
                ' it.
                Dim sw As StreamWriter = New StreamWriter(Applist.photo_data_dir & "photobook.html")
                Dim start_width = 450
                Dim height = 338
                Dim txt As String

                sw.Write("<html><head><title>Photo Organizer PhotoBook by EvraNo LLC</title></head><body><table border=0 cellpadding=5>")

                ' Two photos per table row: with 5 photos the rows hold indexes (0,1), (2,3) and
                ' (4).
                For i = 0 To diar1.Count - 1 Step +2 'row count
                    sw.Write("<tr>")
                    txt = ""

                    ' The caption file shares the photo's base name: "beach.jpg" is read from
                    ' captions/beach.txt, with its lines joined by <br>.
                    txt = read_file(diar1(i).DirectoryName & "/captions/" & diar1(i).Name.Substring(0, diar1(i).Name.IndexOf(diar1(i).Extension)) & ".txt", 1)
                    Dim ff As Image = Image.FromFile(diar1(i).FullName)
                    ' A landscape 800x600 photo gets width 450 and height 450*600/800; a portrait
                    ' photo takes both its height and width from its width-to-height ratio.
                    If ff.Width < ff.Height Then
                        height = 450 * ff.Width / ff.Height
                        start_width = height * ff.Width / ff.Height
                    Else

                        height = 450 * ff.Height / ff.Width
                        start_width = 450
                    End If
                    sw.WriteLine("<td valign=top width=450> <img src=""file:///" & diar1(i).FullName & """ width=" & start_width & """ height=" & height & " ><br>" & txt & "</td>")
                    ' The second cell is written only if index i + 1 exists, so an odd count
                    ' leaves one cell in the last row.
                    If i < diar1.Count - 1 Then
                        txt = ""
                        txt = read_file(diar1(i + 1).DirectoryName & "/captions/" & diar1(i + 1).Name.Substring(0, diar1(i + 1).Name.IndexOf(diar1(i + 1).Extension)) & ".txt", 1)
                        Dim ff1 As Image = Image.FromFile(diar1(i + 1).FullName)
                        If ff1.Width < ff1.Height Then
                            height = 450 * ff1.Width / ff1.Height
                            start_width = height * ff1.Width / ff1.Height
                        Else

                            height = 450 * ff1.Height / ff1.Width
                            start_width = 450
                        End If

                        sw.WriteLine("<td valign=top width=450><img src=""file:///" & diar1(i + 1).FullName & """ width=" & start_width & """ height=" & height & " ><br>" & txt & "</td>")

                    End If
                    sw.Write("</tr>")
                Next

                sw.Write("</table></body></html>")
                sw.Close()
                subs.start_file(Applist.photo_data_dir & "photobook.html")
            Else
                MsgBox("No photos found for PhotoBook. Please check the Year selection for PhotoBook on top.")
            End If
        Else
            MsgBox("No photos found for PhotoBook. Please check the Year selection for PhotoBook on top.")
        End If
    End Sub
    ''' <summary>
    ''' Returns "" when the file does not exist; otherwise the first line is followed by each later
    ''' line, with "&lt;br&gt;" before each when html is true and a line break when it is false.
    ''' </summary>
    Private Function read_file(ByVal sfilename, ByVal html) As String
        Dim out As String = ""
        If IO.File.Exists(sfilename) Then
            Dim s As String = ""
            Dim fsRead As New FileStream(sfilename, FileMode.Open, FileAccess.Read)
            Dim drRead As New IO.StreamReader(fsRead)
            ' Moves the stream to the start of the file before the first ReadLine.
            drRead.BaseStream.Seek(0, SeekOrigin.Begin)

            s = drRead.ReadLine
            out = s
            s = drRead.ReadLine
            Do Until s Is Nothing
                If html Then
                    out = out & "<br>" & s
                Else
                    out = out & vbCrLf & s
                End If

                s = drRead.ReadLine
            Loop
            drRead.Close()
            fsRead.Close()

        End If
        Return out
    End Function
    ''' <summary>
    ''' Lists every file in the clicked folder and writes photobook.html under photo_rate.dir1,
    ''' showing each file name without its extension above a 500-pixel-wide image, two to a row.
    ''' </summary>
    Private Sub flinka_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

        Dim di1 As New IO.DirectoryInfo(e.Link.LinkData)
        Dim diar1 As IO.FileInfo() = di1.GetFiles("*.*")

        Dim sw As StreamWriter = New StreamWriter(photo_rate.dir1 & "photobook.html")

        sw.Write("<html><head><title>Photo Organizer PhotoBook by EvraNo LLC</title></head><body><table border=0>")

        For i = 0 To diar1.Count - 1 Step +2
            sw.Write("<tr>")

            ' InStr is 1-based, so subtracting 1 gives the length of the name before the
            ' extension.
            sw.WriteLine("<td valign=top> <br>" & diar1(i).Name.Substring(0, InStr(diar1(i).Name, diar1(i).Extension) - 1) & " <br> <img src=" & """" & "file:///" & e.Link.LinkData & "/" & diar1(i).Name & """ width=500 >" & "</td>")
            If i < diar1.Count - 1 Then
                sw.WriteLine("<td valign=top> <br>" & diar1(i + 1).Name.Substring(0, InStr(diar1(i + 1).Name, diar1(i + 1).Extension) - 1) & "<br> <img src=" & """" & "file:///" & e.Link.LinkData & "/" & diar1(i + 1).Name & """ width=500 >" & "</td>")
            End If

            sw.Write("</tr>")
        Next


        sw.Write("</table></body></html>")
        sw.Close()
        subs.start_file(photo_rate.dir1 & "photobook.html")

    End Sub

    ''' <summary>
    ''' Shows photo_folder modally and rebuilds the grid after it closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        photo_folder.ShowDialog()
        photo_view_Load(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim res As String = ""
        res = InputBox("Enter new PhotoBook Name", "Create New PhotoBook")
        ' The string comparison is true for any non-empty text, so an empty entry or a cancelled
        ' input box creates nothing.
        If res > "" Then
            ' The new book name gets the "000-" prefix before it is passed to create_time_dir.
            photo_folder.create_time_dir("000-" & res)

            ' msg_toshow decides whether this hint appears, and msgnum tells msg_show which
            ' message it is showing.
            If msg_show.msg_toshow(msg_show.msg_new_photobook) = True Then
                msg_show.msgnum = msg_show.msg_new_photobook
                msg_show.msg1 = "PhotoBook created. To add photos to it, please go to any existing Yearly photos link and add any photos you like from there."
                msg_show.ShowDialog()
            End If

            photo_view_Load(sender, e)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Shows photo_tags modally and rebuilds the grid after it closes.
        photo_tags.ShowDialog()
        photo_view_Load(sender, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Only rebuilds the grid from the folders now on disk.
        photo_view_Load(sender, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Closing the form raises FormClosed, which deletes the temp_exclude folder.
        Me.Close()

    End Sub
End Class

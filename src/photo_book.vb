' Shows the photos of the folder named by Applist.book_for_folder as an editable photo book, with
' each picture above a remove button and a caption box, and can export the same set to an HTML
' page. Loading and exporting both list the photos, sort landscape before portrait, and read
' captions from a "captions" subfolder, one text file per photo named after the photo without its
' extension. Save_captions writes the caption boxes back to those files; it runs before a removal
' reloads the grid and before an export, so typed captions survive both.
Imports System.IO
Public Class photo_book
    Dim dinfo1 As System.IO.DirectoryInfo
    ''' <summary>
    ''' Photo list for the current grid, in the sorted order set during loading.
    ''' </summary>
    Dim files1() As System.IO.FileInfo

    Private Sub photo_book_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim caption As String
        dinfo1 = New System.IO.DirectoryInfo(Applist.book_for_folder)
        files1 = subs.photo_files(Applist.book_for_folder)
        ' One sort key per photo, so that Array.Sort can reorder files1 in step with it.
        Dim fv(files1.Count - 1) As Integer

        For i = 0 To files1.Count - 1

            ' Every photo in the folder is opened as an image. The image is disposed right away
            ' because Image.FromFile keeps the file locked, which would block File.Delete.
            Dim i3 As Drawing.Image = Drawing.Image.FromFile(files1(i).FullName)
            If (i3.Width < i3.Height) Then
                fv(i) = 1
            Else : fv(i) = 0
            End If
            i3.Dispose()

        Next

        ' Sorts files1 by key, which puts landscape (0) before portrait (1).
        Array.Sort(fv, files1)

        ' Clearing first lets a removal call this method again to rebuild the grid from scratch.
        TableLayoutPanel1.Controls.Clear()

        ' Two grid rows per pair of photos: row j holds picture and button, row j+1 holds the
        ' caption.
        Dim j As Integer = 0

        For i = 0 To files1.Count - 1

            ' Column alternates 0,1,0,1; for example, i=2 lands in column 0 at rows 2 and 3,
            ' because j grew to 2 after i=1.
            Dim k As Integer = i Mod 2

            Dim b1 As New Button
            b1.Text = "Remove from PhotoBook"
            b1.AutoSize = True
            ' The button name carries the full path, which b1_click reads back to know which file
            ' to delete.
            b1.Name = files1(i).FullName
            b1.TabStop = False
            AddHandler b1.Click, AddressOf b1_click

            Dim p1 As New PictureBox
            p1.SizeMode = PictureBoxSizeMode.StretchImage
            p1.ImageLocation = files1(i).FullName
            ' The image is opened again only to read its orientation: portrait boxes are 300x400
            ' and landscape boxes are 400x300.
            Dim i3 As Drawing.Image = Drawing.Image.FromFile(files1(i).FullName)
            If i3.Width < i3.Height Then
                p1.Size = New Size(300, 400)
            Else
                p1.Size = New Size(400, 300)
            End If
            i3.Dispose()

            p1.Padding = New Padding(0, 10, 10, 0)

            Dim p2 As New FlowLayoutPanel

            p2.AutoSize = True
            p2.FlowDirection = FlowDirection.TopDown
            p2.Controls.Add(p1)
            p2.Controls.Add(b1)
            TableLayoutPanel1.Controls.Add(p2, k, j)

            Dim t1 As New TextBox()
            t1.Width = 400
            t1.Multiline = True
            t1.Height = 40
            ' Named after the file without its extension (for example "beach.jpg" gives "beach"),
            ' which Save_captions uses to find the caption file.
            t1.Name = files1(i).Name.Substring(0, files1(i).Name.IndexOf(files1(i).Extension))
            caption = ""
            caption = read_file(files1(i).DirectoryName & "/captions/" & files1(i).Name.Substring(0, files1(i).Name.IndexOf(files1(i).Extension)) & ".txt", 0)
            t1.Text = caption
            t1.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Regular)

            TableLayoutPanel1.Controls.Add(t1, k, j + 1)

            If k = 1 Then
                j = j + 2
            End If
        Next

    End Sub

    Private Sub b1_click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Style 1 shows OK and Cancel; only OK goes on to delete.
        If MsgBox("Confirm removal of photo from PhotoBook", 1) = MsgBoxResult.Ok Then
            Dim r As Windows.Forms.Button
            r = sender

            If (IO.File.Exists(sender.Name)) Then
                IO.File.Delete(sender.Name)
                ' Captions are saved before the reload, because reloading rebuilds the text boxes
                ' from the files.
                Save_captions()
                photo_book_Load(sender, e)
            End If
        End If

    End Sub
    Private Sub Save_captions()
        For Each aControl As Control In TableLayoutPanel1.Controls
            If TypeOf aControl Is TextBox Then

                ' A box is written when it has text or when its caption file already exists, so
                ' that clearing a caption overwrites the old text instead of leaving it in place.
                If (aControl.Text > "" Or File.Exists(Applist.book_for_folder & "/captions/" & aControl.Name & ".txt")) Then
                    If (Not Directory.Exists(Applist.book_for_folder & "/captions/")) Then
                        Directory.CreateDirectory(Applist.book_for_folder & "/captions/")
                    End If
                    ' FileMode.Create truncates any earlier caption file.
                    Dim newfile As New System.IO.FileStream(Applist.book_for_folder & "/captions/" & aControl.Name & ".txt", System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    Dim i As New System.IO.StreamWriter(newfile)
                    i.WriteLine(aControl.Text)
                    i.Close()
                    newfile.Close()
                End If
            End If
        Next
    End Sub
    Private Sub write_file(ByVal name As Object)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Save_captions()
        Dim caption As String
        Dim dinfo1 As New System.IO.DirectoryInfo(Applist.book_for_folder)
        Dim files1() As System.IO.FileInfo
        ' Builds the same landscape-first order as the grid, so the page matches what is on
        ' screen.
        files1 = subs.photo_files(Applist.book_for_folder)
        Dim fv(files1.Count - 1) As Integer

        For i = 0 To files1.Count - 1

            Dim i3 As Drawing.Image = Drawing.Image.FromFile(files1(i).FullName)
            If (i3.Width < i3.Height) Then
                fv(i) = 1
            Else : fv(i) = 0
            End If
            i3.Dispose()

        Next
        Array.Sort(fv, files1)

        Dim i1 As New StreamWriter(photo_rate.dir1 & "photobook.html")
        Dim img_size As Integer
        img_size = 450
        i1.Write("<html><head><title>Photo Organizer PhotoBook by EvraNo LLC</title></head><body><table border=0 cellpadding=5>")
        ' Two photos per table row; with an odd count the last row holds a single cell.
        For j = 0 To files1.Count - 1 Step 2

            i1.Write("<tr>")
            caption = ""
            ' Flag 1 joins caption lines with <br> so that line breaks show in the page.
            caption = read_file(files1(j).DirectoryName & "/captions/" & files1(j).Name.Substring(0, files1(j).Name.IndexOf(files1(j).Extension)) & ".txt", 1)

            i1.WriteLine("<td valign=top width=" & img_size & "> <img src=""file:///" & files1(j).FullName & """ width=" & img_size & " ><br>" & caption & "</td>")

            If (j < files1.Count - 1) Then
                caption = ""
                caption = read_file(files1(j + 1).DirectoryName & "/captions/" & files1(j + 1).Name.Substring(0, files1(j + 1).Name.IndexOf(files1(j + 1).Extension)) & ".txt", 1)

                i1.WriteLine("<td valign=top width=" & img_size & "><img src=""file:///" & files1(j + 1).FullName & """ width=" & img_size & " ><br>" & caption & "</td>")
            End If
            i1.Write("</tr>")
        Next
        i1.Write("</table></body></html>")
        i1.Close()

        ' Opens the page with the program that the system associates with HTML files.
        System.Diagnostics.Process.Start(photo_rate.dir1 & "photobook.html")
    End Sub
    ''' <summary>
    ''' Returns "" when the file is missing; otherwise joins all lines, for example "A" and "B"
    ''' become "A&lt;br&gt;B" when html is set and "A", newline, "B" otherwise.
    ''' </summary>
    Private Function read_file(ByVal sfilename As Object, ByVal html As Object) As String
        Dim str As String = ""
        Dim stmp As String

        If System.IO.File.Exists(sfilename) Then

            stmp = ""

            Dim newfile As New System.IO.FileStream(sfilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim titem1 As New System.IO.StreamReader(newfile)
            titem1.BaseStream.Seek(0, IO.SeekOrigin.Begin)
            stmp = titem1.ReadLine
            str = stmp
            ' The first line is taken alone so that the separator goes only between lines.
            stmp = titem1.ReadLine()

            Do Until stmp Is Nothing
                If html Then
                    str = str & "<br>" & stmp
                Else
                    str = str & vbNewLine & stmp
                End If
                stmp = titem1.ReadLine()
            Loop
            titem1.Close()
            newfile.Close()

        End If
        Return str
    End Function

End Class

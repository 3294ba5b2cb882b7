Imports System.IO
Public Class photo_rate

    Dim photo_index As Integer = 0
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub

    Private Sub photo_rate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Timer1.Stop()
        PictureBox1.ImageLocation = Nothing
    End Sub

    Private Sub photo_rate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        photo_index = 0
        Label7.Text = ""
        Me.TextBox1.Select()
        Me.Text = "EvraNo Photo Organizer on your PC" & " - " & Applist.sel_tag
        get_tag_list()
        dInfo = New DirectoryInfo(Applist.book_for_folder)
        book_photos = subs.photo_files(Applist.book_for_folder) 'import file list once
        If book_photos.Count = 0 Then
            MsgBox("No photos in this folder.")
            Me.Close()
            Exit Sub
        End If
        PictureBox1.ImageLocation = book_photos(0).FullName
        Dim i As Image = Bitmap.FromFile(book_photos(0).FullName)
        If i.Width < i.Height Then
            PictureBox1.Width = 450
            PictureBox1.Height = CInt(450 * i.Height / i.Width)
        Else
            PictureBox1.Width = 800
            PictureBox1.Height = CInt(800 * i.Height / i.Width)
        End If
        i.Dispose()
        Me.Label4.Text = " of " & book_photos.Count
        Me.ComboBox1.Items.Clear()
        For j = 0 To book_photos.Count - 1
            Me.ComboBox1.Items.Add(j + 1)
        Next
        Me.ComboBox1.SelectedIndex = photo_index
        Me.ComboBox2.SelectedIndex = 1
        Dim sCaption As String = ""
        sCaption = read_file(Applist.book_for_folder & "/captions/" & book_photos(0).Name.Substring(0, book_photos(0).Name.IndexOf(book_photos(0).Extension)) & ".txt", 0)
        Me.TextBox1.Text = sCaption
    End Sub

    Public dir1 As String = Applist.photo_data_dir
    Sub get_tag_list()
        Dim dInfo As New DirectoryInfo(dir1)
        Dim subfolders As DirectoryInfo() = dInfo.GetDirectories("*", System.IO.SearchOption.TopDirectoryOnly)
        Dim j As Integer
        ComboBox3.Items.Clear()
        For i = 0 To subfolders.Count - 1
            ComboBox3.Items.Add(subfolders(i).Name)
            If subfolders(i).Name = "000-Recycle Bin" Then j = i 'default selection 
        Next
        ComboBox3.SelectedIndex = j
    End Sub

    Dim dInfo As DirectoryInfo
    Dim book_photos() As FileInfo
    Dim dInfo99 As DirectoryInfo
    Dim files99() As FileInfo
    Private Sub slideshow(ByVal rating, ByVal seconds)
        dInfo99 = New DirectoryInfo(dir1 & rating & "/")
        files99 = dInfo99.GetFiles("*.jpg", SearchOption.AllDirectories)

        For Each file As FileInfo In files99
            PictureBox1.ImageLocation = file.FullName
            Threading.Thread.Sleep(seconds * 1000)
        Next
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.TextBox1.Select()
        Label7.Text = ""
        Save_caption()
        load_next_photo()
    End Sub

    Private Sub Save_caption()
        If Me.TextBox1.Text > "" Or IO.File.Exists(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt") Then
            If System.IO.Directory.Exists(Applist.book_for_folder & "/captions/") = False Then
                System.IO.Directory.CreateDirectory(Applist.book_for_folder & "/captions/")
            End If
            Dim fs As FileStream = New FileStream(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt", FileMode.Create, FileAccess.Write)
            Dim sw As New StreamWriter(fs)
            sw.WriteLine(Me.TextBox1.Text)
            sw.Close()
            fs.Close()
        End If
    End Sub
    Private Sub load_next_photo()
        Me.TextBox1.Text = ""
        Me.ComboBox1.SelectedItem = photo_index + 2
        If (photo_index >= book_photos.Count - 1) Then 'last photo already processed 
            PictureBox1.ImageLocation = Nothing
            photo_index = photo_index + 1
            MsgBox("No more photos in this folder. Press Ok to continue.")
            Me.Close()
            Exit Sub
        End If

        photo_index = photo_index + 1 'display next photo
        PictureBox1.ImageLocation = Nothing
        If File.Exists(book_photos(photo_index).FullName) = True Then
            PictureBox1.Load(book_photos(photo_index).FullName)
            Dim i As Image = Bitmap.FromFile(book_photos(photo_index).FullName)
            If i.Width < i.Height Then
                PictureBox1.Width = 450
                PictureBox1.Height = CInt(450 * i.Height / i.Width)
            Else
                PictureBox1.Width = 800
                PictureBox1.Height = CInt(800 * i.Height / i.Width)
            End If
            i.Dispose()
            Dim sCaption As String = ""


            sCaption = read_file(book_photos(photo_index).DirectoryName & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.IndexOf(book_photos(photo_index).Extension)) & ".txt", 0)

            Me.TextBox1.Text = sCaption

        Else
            MsgBox("This photo is no longer available in this PhotoBook. It may have been moved to another Book or the Recycle Bin")
        End If
    End Sub

    Private Function read_file(ByVal sfilename As String, ByVal html As Object) As String
        Dim sCaption As String = ""
        If IO.File.Exists(sfilename) Then
            Dim sline As String = ""
            Dim fs As FileStream = New FileStream(sfilename, FileMode.Open, FileAccess.Read)
            Dim sr As New StreamReader(fs)
            sr.BaseStream.Seek(0, SeekOrigin.Begin)
            sline = sr.ReadLine()
            sCaption = sline
            sline = sr.ReadLine()
            Do Until sline Is Nothing 'reads whole file contents to string
                If html Then
                    sCaption = sCaption + "<br>" + sline
                Else
                    sCaption = sCaption + vbCrLf + sline
                End If
                sline = sr.ReadLine()
            Loop
            sr.Close()
            fs.Close()
        End If
        Return sCaption
    End Function
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Button1.Select()
        Me.TextBox1.Select()
        If photo_index >= 1 Then
            photo_index = photo_index - 2
            load_next_photo()
        Else
            MsgBox("First photo is already displayed")
        End If

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Button1.Select()
        Me.TextBox1.Select()
        Dim seconds As Integer = CInt(Me.ComboBox2.SelectedItem)
        Timer1.Interval = seconds * 1000
        Me.Timer1.Start()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Button1.Select()
        Me.TextBox1.Select()
        If Me.ComboBox1.SelectedItem > book_photos.Count Then _
            Me.ComboBox1.SelectedItem = book_photos.Count
        If Me.ComboBox1.SelectedItem < 0 Then _
            Me.ComboBox1.SelectedItem = 1
        If Not IsNumeric(Me.ComboBox1.SelectedItem) Then _
            Me.ComboBox1.SelectedItem = 1
        If Me.ComboBox1.SelectedItem >= 1 Then

            photo_index = Me.ComboBox1.SelectedItem - 2
            load_next_photo()
        Else
            MsgBox("First photo is already displayed")
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ComboBox1.SelectedItem >= 1 And Me.ComboBox1.SelectedItem <= book_photos.Count Then
            If Me.ComboBox1.SelectedItem = book_photos.Count Then

                Timer1.Stop()
                Exit Sub
            Else

                photo_index = Me.ComboBox1.SelectedItem - 1
                load_next_photo()
            End If
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Timer1.Stop()
        Me.Button1.Select()
        Me.TextBox1.Select()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        subs.cd(dir1 & Me.ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr)

        If Not File.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & book_photos(photo_index).Name) Then

            File.Move(book_photos(photo_index).FullName, dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & book_photos(photo_index).Name)

            End If

        If Not System.IO.Directory.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/") Then
            System.IO.Directory.CreateDirectory(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/")
        End If

        If File.Exists(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt") And Not File.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt") Then
            File.Move(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt", dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt")
        End If

        load_next_photo()
        Me.Label7.Text = "Moved"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        subs.cd(dir1 & Me.ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr)
        If Not File.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & book_photos(photo_index).Name) Then

            File.Copy(book_photos(photo_index).FullName, dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & book_photos(photo_index).Name, True)

        End If

        If Not System.IO.Directory.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/") Then
            System.IO.Directory.CreateDirectory(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/")
        End If

        If File.Exists(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt") Then

            If Not File.Exists(dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt") Then

                File.Copy(Applist.book_for_folder & "/captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt", dir1 & ComboBox3.SelectedItem.ToString & "/" & Applist.sel_yr & "/" & "captions/" & book_photos(photo_index).Name.Substring(0, book_photos(photo_index).Name.Length - 4) & ".txt")

            End If
        End If

        Me.Label7.Text = "Copied"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If msg_show.msg_toshow(msg_show.msg_view_photobook) Then
            msg_show.msgnum = msg_show.msg_view_photobook
            msg_show.msg1 = "PhotoBook will open in your browser shortly depending on your computer processor speed. You can then print, view or copy and paste into any other application"
            msg_show.ShowDialog()
        End If

        If IO.Directory.Exists(Applist.book_for_folder) Then
            Dim dInfo As New DirectoryInfo(Applist.book_for_folder)
            Dim files As IO.FileInfo() = subs.photo_files(Applist.book_for_folder)

            If files.Count > 0 Then

                Dim sw As New IO.StreamWriter(Applist.photo_data_dir & "photobook.html")

                Dim w, h As Integer
                h = 450
                w = 338

                sw.Write("<html><head><title>Photo Organizer PhotoBook by EvraNo LLC</title></head><body><table border=0 cellpadding=5>")
                Dim i As Integer
                For i = 0 To files.Count - 1 Step 2
                    sw.Write("<tr>")
                    Dim sCaption As String = ""

                    sCaption = read_file(files(i).DirectoryName & "/captions/" & files(i).Name.Substring(0, files(i).Name.IndexOf(files(i).Extension)) & ".txt", 1)

                    Dim ii As Image = Bitmap.FromFile(files(i).FullName)
                    If ii.Width < ii.Height Then 'DO NOT EDIT WIDTH HEIGHT LOGIC BELOW
                        w = CInt(450 * ii.Width / ii.Height)
                        h = CInt(w * ii.Width / ii.Height)
                    Else

                        w = CInt(450 * ii.Height / ii.Width)
                        h = 450

                    End If
                    ii.Dispose()
                    sw.WriteLine("<td valign=top width=450> <img src=""file:///" & files(i).FullName & """ " & "width=" & h & """ height=" & w & " ><br>" & sCaption & "</td>")
                    If (i < files.Count - 1) Then
                        sCaption = ""

                        sCaption = read_file(files(i + 1).DirectoryName & "/captions/" & files(i + 1).Name.Substring(0, files(i + 1).Name.IndexOf(files(i + 1).Extension)) & ".txt", 1)

                        Dim ii2 As Image = Bitmap.FromFile(files(i + 1).FullName)
                        If ii2.Width < ii2.Height Then
                            w = CInt(450 * ii2.Width / ii2.Height)
                            h = CInt(w * ii2.Width / ii2.Height)
                        Else
                            w = CInt(450 * ii2.Height / ii2.Width)
                            h = 450
                        End If
                        ii2.Dispose()
                        sw.WriteLine("<td valign=top width=450><img src=""file:///" & files(i + 1).FullName & """ " & "width=" & h & """ height=" & w & " ><br>" & sCaption & "</td>")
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
End Class

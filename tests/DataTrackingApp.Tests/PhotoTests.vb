''' <summary>The photo organiser, opened by the main window's photo button.</summary>
Public Class PhotoTests
    Inherits Scratch_test

    ''' <summary>
    ''' Root of the organiser's data under the shared dir. The trial tests read and shift the write
    ''' times of the files directly in this folder, and write settings.txt here.
    ''' </summary>
    Private Const organiser As String = dir & "Photo Organizer by EvraNo/"
    ''' <summary>
    ''' Each book is a folder here with one subfolder per year. The tests also expect photobook.html
    ''' and the 000-Recycle Bin book to sit here.
    ''' </summary>
    Private Const books As String = organiser & "PhotoBooks/"

    ''' <summary>A small picture of the given size, dated in the given year.</summary>
    Private Shared Sub Photo(ByVal file As String, ByVal year As Integer, Optional ByVal width As Integer = 40, Optional ByVal height As Integer = 30)
        ' Creates any missing parent folders first, so a nested path such as Trip/Beach/c.gif
        ' needs no setup.
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using picture As New Drawing.Bitmap(width, height)
            ' Picks the encoder from the extension so the saved bytes match the name: .png and
            ' .gif get their own formats, and every other extension, .jpg included, is saved as
            ' JPEG.
            Select Case Path.GetExtension(file)
                Case ".png" : picture.Save(file, Drawing.Imaging.ImageFormat.Png)
                Case ".gif" : picture.Save(file, Drawing.Imaging.ImageFormat.Gif)
                Case Else : picture.Save(file, Drawing.Imaging.ImageFormat.Jpeg)
            End Select
        End Using
        ' The write time is set to 1 June of the given year, and the import is expected to file
        ' photos by it, so year 2019 puts a.jpg in Trip/2019. It runs after the Using block, so
        ' the picture has been saved and disposed before its date changes.
        System.IO.File.SetLastWriteTime(file, New Date(year, 6, 1))
    End Sub

    ''' <summary>Answers the import dialog: the folder is browsed to and processed.</summary>
    Private Shared Function Import(ByVal folder As String) As Action(Of Form)()
        ' Ui.Run consumes these three answers in order: the folder form, then OK, then the
        ' processing notice.
        Return {Sub(f)
                    ' Puts the path straight into the form's FolderBrowserDialog1 instead of
                    ' showing the browser, then clicks Select Folder so the form picks it up.
                    CType(f, Data_Tracking_App.photo_folder).FolderBrowserDialog1.SelectedPath = folder
                    Ui.Click("Select Folder")(f)
                End Sub, Ui.Click("OK"), Ui.Says("Processing could take a few minutes", "OK")}
    End Function

    ''' <summary>The timeline as "book year: count" lines.</summary>
    Private Shared Function Timeline(ByVal view As Data_Tracking_App.photo_view) As String()
        Dim table = view.TableLayoutPanel1
        ' Each LinkLabel is one book and year count. The book name is the control in column 0 of
        ' the same row. The year comes from the column as Today.Year + 1 - column, so in 2025
        ' column 5 reads 2021. Sorting makes the result independent of control order, which lets
        ' Assert.Equal compare whole arrays.
        Return table.Controls.OfType(Of LinkLabel)().Select(Function(l) table.GetControlFromPosition(0, table.GetRow(l)).Text & " " & (Today.Year + 1 - table.GetColumn(l)) & ": " & l.Text).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>
    ''' Inverts Timeline's column mapping: the link for a year sits at column Today.Year + 1 - year
    ''' in the book's row. First throws when the timeline has no such link.
    ''' </summary>
    Private Shared Function Year_link(ByVal view As Data_Tracking_App.photo_view, ByVal book As String, ByVal year As Integer) As LinkLabel
        Dim table = view.TableLayoutPanel1
        Return table.Controls.OfType(Of LinkLabel)().First(Function(l) table.GetControlFromPosition(0, table.GetRow(l)).Text = book And table.GetColumn(l) = Today.Year + 1 - year)
    End Function

    ''' <summary>Source folder Trip with a.jpg (2019), b.png (2021), notes.txt and Beach/c.gif (2019).</summary>
    Private Function Trip() As String
        ' Built under scratch, so each test gets its own source tree.
        Dim source As String = Path.Combine(scratch, "Trip")
        Photo(Path.Combine(source, "a.jpg"), 2019)
        ' This one is 30 wide by 40 high, the opposite of the default 40 by 30.
        Photo(Path.Combine(source, "b.png"), 2021, 30, 40)
        ' The one non-photo file; the first-open test expects the import to skip it.
        System.IO.File.WriteAllText(Path.Combine(source, "notes.txt"), "not a photo")
        ' The import is expected to make the subfolder Beach a book of its own rather than part of
        ' Trip.
        Photo(Path.Combine(source, "Beach", "c.gif"), 2019)
        Return source
    End Function

    ''' <summary>Starts the main window with Trip imported; the organiser then opens on view.</summary>
    Private Function Imported(ByVal view As Action(Of Data_Tracking_App.photo_view), ByVal ParamArray answers() As Action(Of Form)) As Data_Tracking_App.Applist
        Dim main = Ui.Start_fresh()
        ' Trip() runs here, so the source tree exists before the photo button is clicked.
        Dim all_answers As New List(Of Action(Of Form))(Import(Trip()))
        ' The form expected after the import answers is the photo_view. Closing it once view has
        ' run hands control on to the remaining answers.
        all_answers.Add(Sub(f)
                            view(CType(f, Data_Tracking_App.photo_view))
                            f.Close()
                        End Sub)
        ' These answers come after the view answer, so they take the dialogs that view's clicks
        ' raise, in the order the dialogs appear.
        all_answers.AddRange(answers)
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), all_answers.ToArray())
        Return main
    End Function

    <Fact>
    Public Sub The_first_open_imports_a_folder_by_folder_and_year_and_skips_other_files()
        Dim shown As String() = Nothing
        ' shown is captured inside the answer because the view is already closed when Imported
        ' returns.
        Imported(Sub(v) shown = Timeline(v))
        ' Beach counts as its own book, notes.txt adds no row, and a count of 1 reads "Photo" in
        ' the singular.
        Assert.Equal({"Beach 2019: 1 Photo", "Trip 2019: 1 Photo", "Trip 2021: 1 Photo"}, shown)
        Assert.True(File.Exists(books & "Trip/2019/a.jpg"))
        Assert.True(File.Exists(books & "Trip/2021/b.png"))
        Assert.True(File.Exists(books & "Beach/2019/c.gif"))
        Assert.Empty(Directory.GetFiles(books, "notes.txt", SearchOption.AllDirectories))
        ' The recycle bin is created with the 000- prefix and never without it.
        Assert.True(Directory.Exists(books & "000-Recycle Bin"))
        Assert.False(Directory.Exists(books & "Recycle Bin"))
    End Sub

    <Fact>
    Public Sub Any_new_photos_imports_again_without_copying_a_name_twice_and_refresh_recounts()
        Imported(Sub(v)
                     ' Overwrites the source a.jpg with text. The final assert shows the second
                     ' import leaves the already copied name alone.
                     File.WriteAllText(Path.Combine(scratch, "Trip", "a.jpg"), "changed")
                     ' d.jpg is a new name in the same year, so Trip 2019 goes from 1 to 2.
                     Photo(Path.Combine(scratch, "Trip", "d.jpg"), 2019)
                     ' Button1 starts the second import, which is answered by the Import answers
                     ' passed after this job.
                     v.Button1.PerformClick()
                     Assert.Contains("Trip 2019: 2 Photos", Timeline(v))
                     ' Placed straight into the book and not imported, so the 1-to-2 change can
                     ' only come from LinkLabel2 recounting the folders on disk.
                     Photo(books & "Trip/2021/e.jpg", 2021)
                     Ui.Activate(v.LinkLabel2)
                     Assert.Contains("Trip 2021: 2 Photos", Timeline(v))
                 End Sub, Import(Path.Combine(scratch, "Trip")))
        ' The book's a.jpg still holds picture data, not the text written to the source.
        Assert.NotEqual("changed", File.ReadAllText(books & "Trip/2019/a.jpg"))
    End Sub

    <Fact>
    Public Sub A_new_photobook_shows_its_tip_until_ticked_and_books_are_renamed_and_deleted()
        Dim tip As String = "PhotoBook created"
        Imported(Sub(v)
                     ' Three presses ask for three book names. Family shows the tip and gets OK,
                     ' Friends gets the tip ticked off, and Pets has no tip answer after it, so
                     ' the tip must stay hidden once ticked.
                     v.Button2.PerformClick()
                     v.Button2.PerformClick()
                     v.Button2.PerformClick()
                     ' Opens the photo_tags form, which the Sub(f) answer below handles.
                     Ui.Activate(v.LinkLabel1)
                 End Sub, Ui.Enter_text("Family"), Ui.Says(tip, "Ok"), Ui.Enter_text("Friends"), Ui.Tick_and("Ok"), Ui.Enter_text("Pets"),
                 Sub(f)
                     Dim tags = CType(f, Data_Tracking_App.photo_tags)
                     ' List entries carry the 000- prefix in front of the typed name.
                     tags.ListBox1.SelectedItem = "000-Family"
                     ' With only 000-Family selected, this link leads to the prompt that the
                     ' Enter_text("000-Kin") answer fills, renaming the book.
                     Ui.Activate(tags.LinkLabel2)
                     ' Clears the selection so only 000-Friends is selected for the next two
                     ' links. Together they lead to the delete confirmation, and the asserts show
                     ' Friends removed while Pets stays.
                     tags.ListBox1.ClearSelected()
                     tags.ListBox1.SelectedItem = "000-Friends"
                     Ui.Activate(tags.LinkLabel3)
                     Ui.Activate(tags.LinkLabel5)
                 End Sub, Ui.Enter_text("000-Kin"), Ui.Says("Delete PhotoBook 000-Friends", "OK"))
        Assert.True(Directory.Exists(books & "000-Kin"))
        Assert.False(Directory.Exists(books & "000-Family"))
        Assert.False(Directory.Exists(books & "000-Friends"))
        Assert.True(Directory.Exists(books & "000-Pets"))
    End Sub

    <Fact>
    Public Sub A_year_shows_its_photos_one_by_one_with_their_captions_and_a_slideshow()
        Imported(Sub(v)
                     ' Two more photos make three in 2019.
                     Photo(books & "Trip/2019/b.jpg", 2019)
                     Photo(books & "Trip/2019/c.jpg", 2019)
                     ' A year folder that holds only a text file.
                     Directory.CreateDirectory(books & "Trip/2018")
                     File.WriteAllText(books & "Trip/2018/notes.txt", "not a photo")
                     ' Refreshes the timeline so the 2018 link and the new counts exist before
                     ' Year_link looks for them.
                     Ui.Activate(v.LinkLabel2)
                     ' 2018 has no photo, so the next answer expects the no-photos notice instead
                     ' of a viewer.
                     Ui.Activate(Year_link(v, "Trip", 2018))
                     Ui.Activate(Year_link(v, "Trip", 2019))
                 End Sub, Ui.Says("No photos in this folder"), Sub(f)
                              Dim r = CType(f, Data_Tracking_App.photo_rate)
                              ' The expected order is the directory listing order, which the
                              ' viewer is expected to step through.
                              Dim photos = New DirectoryInfo(books & "Trip/2019").GetFiles("*.*").Select(Function(p) p.FullName).ToArray()
                              Assert.Equal(photos(0), r.PictureBox1.ImageLocation)
                              r.TextBox1.Text = "At the lake"
                              ' Stepping forward after typing the caption and then back again
                              ' proves the caption was kept for the first photo.
                              r.Button1.PerformClick()
                              Assert.Equal(photos(1), r.PictureBox1.ImageLocation)
                              r.Button4.PerformClick()
                              Assert.Equal(photos(0), r.PictureBox1.ImageLocation)
                              Assert.Equal("At the lake", r.TextBox1.Text.Trim())
                              ' Item 3 with Button6 jumps to the third photo, photos(2). Item 1
                              ' then returns to the first, so the slideshow starts from photos(0).
                              r.ComboBox1.SelectedItem = 3
                              r.Button6.PerformClick()
                              Assert.Equal(photos(2), r.PictureBox1.ImageLocation)
                              r.ComboBox1.SelectedItem = 1
                              r.Button6.PerformClick()
                              r.ComboBox2.SelectedItem = "1"
                              r.Button5.PerformClick()
                              Assert.True(r.Timer1.Enabled)
                              ' With an interval of "1", 1.6 seconds of pumped messages give
                              ' Timer1 time to tick at least once, which must move the picture off
                              ' photos(0).
                              Dim until As Date = Now.AddSeconds(1.6)
                              While Now < until
                                  Application.DoEvents()
                              End While
                              Assert.NotEqual(photos(0), r.PictureBox1.ImageLocation)
                              r.Button7.PerformClick()
                              Assert.False(r.Timer1.Enabled)
                              r.Button3.PerformClick()
                          End Sub)
        ' Uses the same listing order as the viewer to name the first photo's caption file.
        Dim first As String = Path.GetFileNameWithoutExtension(New DirectoryInfo(books & "Trip/2019").GetFiles("*.*")(0).Name)
        ' The caption is stored under captions/ as the photo's base name plus .txt, with the text
        ' on its first line.
        Assert.Equal("At the lake", File.ReadAllLines(books & "Trip/2019/captions/" & first & ".txt")(0))
    End Sub

    <Fact>
    Public Sub Move_and_copy_take_the_caption_along_and_photobook_writes_the_page()
        Dim after_close As String() = Nothing
        Dim shown As String = Nothing
        Imported(Sub(v)
                     ' A second photo gives Trip 2019 two entries before the moves.
                     Photo(books & "Trip/2019/b.jpg", 2019)
                     Ui.Activate(v.LinkLabel2)
                     Ui.Activate(Year_link(v, "Trip", 2019))
                     ' Read after the viewer closes, so the counts reflect the moves.
                     after_close = Timeline(v)
                 End Sub, Sub(f)
                              Dim r = CType(f, Data_Tracking_App.photo_rate)
                              ' The base name of the photo shown first, which the moves below act
                              ' on.
                              shown = Path.GetFileNameWithoutExtension(r.PictureBox1.ImageLocation)
                              r.TextBox1.Text = "Sunset"
                              r.Button1.PerformClick()
                              ' Forward then back saves the caption and returns to the same photo.
                              r.Button4.PerformClick()
                              ' After the Beach steps and the Recycle Bin step, the asserts
                              ' require this photo in both books, each with its caption, and gone
                              ' from Trip.
                              r.ComboBox3.SelectedItem = "Beach"
                              r.Button9.PerformClick()
                              r.Button8.PerformClick()
                              r.Button4.PerformClick()
                              r.Button2.PerformClick()
                              r.ComboBox3.SelectedItem = "000-Recycle Bin"
                              r.Button8.PerformClick()
                              r.Button3.PerformClick()
                          End Sub, Ui.Click("Ok"))
        Assert.True(File.Exists(books & "Beach/2019/" & shown & ".jpg"))
        Assert.Equal("Sunset", File.ReadAllLines(books & "Beach/2019/captions/" & shown & ".txt")(0))
        Assert.True(File.Exists(books & "000-Recycle Bin/2019/" & shown & ".jpg"))
        Assert.Equal("Sunset", File.ReadAllLines(books & "000-Recycle Bin/2019/captions/" & shown & ".txt")(0))
        Assert.False(File.Exists(books & "Trip/2019/" & shown & ".jpg"))
        ' Beach already had c.gif, so it reads 2. The recycle bin gains a 2019 year of its own.
        Assert.Contains("Beach 2019: 2 Photos", after_close)
        Assert.Contains("Trip 2019: 1 Photo", after_close)
        Assert.Contains("000-Recycle Bin 2019: 1 Photo", after_close)
        Dim page As String = File.ReadAllText(books & "photobook.html")
        Assert.Contains("a.jpg", page)
        Assert.Contains("b.jpg", page)
        ' The page puts the caption after a <br> inside the photo's cell.
        Assert.Contains("<br>Sunset</td>", page)
        ' The page is expected to be opened by its full path under scratch.
        Assert.Contains(Path.Combine(scratch, books & "photobook.html"), Ui.Opened())
    End Sub

    ''' <summary>Only files directly in the organiser's folder date its trial; imported photos
    ''' keep their old dates and do not end it.</summary>
    <Fact>
    Public Sub After_the_trial_the_photo_button_shows_maxlimit_and_the_organiser_stays_shut()
        Directory.CreateDirectory(books & "Trip/2010")
        ' An old-dated photo already in the books. Per the summary, it must not date the trial.
        Photo(books & "Trip/2010/old.jpg", 2010)
        Dim main = Ui.Start_fresh()
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), Sub(f)
                                                           ' The first open, inside the trial, shows the view.
                                                           Assert.IsType(Of Data_Tracking_App.photo_view)(f)
                                                           f.Close()
                                                       End Sub)
        File.WriteAllText(organiser & "settings.txt", "")
        ' A settings file nine days old, directly in the organiser's folder, puts the trial past
        ' its end, so the next click shows maxlimit instead.
        File.SetLastWriteTime(organiser & "settings.txt", Now.AddDays(-9))
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), Sub(f)
                                                           Assert.IsType(Of Data_Tracking_App.maxlimit)(f)
                                                           Assert.Contains("Photo Organizer", f.Text)
                                                           f.Close()
                                                       End Sub)
        ' The key folder is expected to exist once the limit has been shown.
        Assert.True(Directory.Exists(organiser & "key"))
    End Sub

    ''' <summary>Moves the organiser's folder and the files directly in it back by some days, as if
    ''' that much time had passed.</summary>
    Private Shared Sub Days_pass(ByVal days As Integer)
        ' Only files at the top level shift. Anything in subfolders, such as the books, keeps its
        ' dates.
        For Each f As String In Directory.GetFiles(organiser)
            File.SetLastWriteTime(f, File.GetLastWriteTime(f).AddDays(-days))
        Next
        ' The folder is set back from its creation time, not from its current write time, so calls
        ' do not add up for it. After Days_pass(6) and then Days_pass(3), the files are 9 days
        ' back but the folder only 3.
        Directory.SetLastWriteTime(organiser, Directory.GetCreationTime(organiser).AddDays(-days))
    End Sub

    <Fact>
    Public Sub A_tip_ticked_inside_the_trial_does_not_restart_it()
        ' With the books folder already present, the first open goes straight to the view, and no
        ' import answers are supplied.
        Directory.CreateDirectory(books)
        Dim main = Ui.Start_fresh()
        ' Wraps a job as an answer that runs it on the photo_view and then closes the view, so the
        ' next answer gets the following form.
        Dim view = Function(job As Action(Of Data_Tracking_App.photo_view)) As Action(Of Form)
                       Return Sub(f)
                                  job(CType(f, Data_Tracking_App.photo_view))
                                  f.Close()
                              End Sub
                   End Function
        ' The first open starts the trial. The job does nothing.
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), view(Sub(v) Return))
        Days_pass(6)
        ' Button2's name prompt and the ticked tip write state while the trial is running.
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), view(Sub(v) v.Button2.PerformClick()), Ui.Enter_text("Family"), Ui.Tick_and("Ok"))
        Days_pass(3)
        ' Six days plus three makes nine, past the limit, so maxlimit shows and the tip tick did
        ' not reset the trial date.
        Ui.Run(Sub() main.Buttonphoto.PerformClick(), Sub(f)
                                                           Assert.IsType(Of Data_Tracking_App.maxlimit)(f)
                                                           f.Close()
                                                       End Sub)
    End Sub
End Class

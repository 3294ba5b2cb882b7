Imports System.IO
Imports System.Xml

Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eight-byte array with indices 0 through 7, since a VB array bound gives the last index and
    ''' not the count.
    ''' </summary>
    Public Key(7) As Byte


    ''' <summary>
    ''' Writes an empty XML template to subdirkey + "temp.xml" for the sport in app_name. Each
    ''' branch builds the same shape: an indented document whose root element is LabelApp.Text with
    ''' spaces turned into underscores, holding 13 empty child elements. The branches are separate
    ''' If blocks, but app_name holds one string, so at most one of them runs. If app_name matches
    ''' none of the eight names, nothing is written and any earlier temp.xml stays as it was.
    ''' </summary>
    Private Sub Set_temp_file_sports()
        If app_name = "Football data" Then
            ' The filename constructor creates the file or overwrites an existing one. Passing
            ' Nothing as the encoding makes XmlTextWriter write UTF-8 with no encoding attribute
            ' in the declaration.
            Dim writerf As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerf
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                ' The root element name comes from the label text and not from app_name, so the
                ' two can differ. For example, a label reading "Football data" gives
                ' <Football_data>. Replace only swaps spaces, so any other character in the label
                ' text goes into the element name unchanged.
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' Every field label becomes an empty element name by swapping spaces for
                ' underscores. For example, "Date of event" becomes <Date_of_event />. Most names
                ' are shared by all branches; only the first field and the two near the end name
                ' the sport.
                .WriteStartElement(Replace("Football team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy football", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about football event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                ' This closes the root element. The 13 calls above each close their own child at
                ' once, so every field element is empty and a direct child of the root.
                .WriteEndElement()
                ' Close flushes the writer and releases temp.xml, so other code can open the file
                ' after this returns.
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Basketball data" Then
            Dim writerb As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerb
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Basketball team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                ' These basketball labels end in one or more spaces, and Replace turns each one
                ' into an underscore. "Games in stadium or tv and with whom  " therefore becomes
                ' Games_in_stadium_or_tv_and_with_whom__, and "Info to remember   " becomes
                ' Info_to_remember___. These element names differ from the matching names in the
                ' other sports' templates.
                .WriteStartElement(Replace("Games in stadium or tv and with whom  ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people  ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember   ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about basketball event  ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments ", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If
        If app_name = "Hockey data" Then
            Dim writerb As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerb
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Hockey team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy Hockey", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about Hockey event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If
        If app_name = "Baseball data" Then
            Dim writerf As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerf
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Baseball team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy Baseball", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about Baseball event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If
        If app_name = "Golf data" Then
            ' The golf template uses a different first field (Golf_Event_or_player_Name),
            ' Performance_records without "team", and Games_in_person_or_tv_and_with_whom. Any
            ' code that looks up golf fields by name must use these spellings.
            Dim writerf As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerf
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Golf Event or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in person or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy golf", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about golf event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If
        If app_name = "Soccer data" Then
            Dim writerf As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerf
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Soccer team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy Soccer", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about Soccer event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Cricket data" Then
            Dim writers As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writers
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Cricket team or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                ' The digits stay in the element name, which becomes
                ' Info_to_remember_for_2020_Cricket. The element name starts with a letter, so the
                ' digits are allowed in it.
                .WriteStartElement(Replace("Info to remember for 2020 Cricket", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about Cricket event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Other sports" Then
            Dim writerf As New XmlTextWriter(subdirkey + "temp.xml", Nothing)
            With writerf
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' The catch-all branch. It matches only the exact string "Other sports", with no "
                ' data" suffix, unlike the other seven branches.
                .WriteStartElement(Replace("Sport Name or player Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Long Description of event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other dates to keep in mind", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Important Player statistics", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("team performance records", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Game score and winner", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Games in stadium or tv and with whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Networking details of people", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Info to remember for fantasy Sport", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("My Notes about Sporting event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other general comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Opens the workflow form modally. This handler does not return until that dialog is closed.
    ''' </summary>
    Private Sub LL1_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        workflow.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the form by handing off to show_empty_form.
    ''' </summary>
    Private Sub ButtonReset_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        show_empty_form()
    End Sub

    ''' <summary>
    ''' Deletes the data file for each checked list row, plus its copy under the enc/ subfolder,
    ''' after the user confirms. It then rebuilds the list. With no checked rows, it shows a message
    ''' and touches no files.
    ''' </summary>
    Private Sub ButtonDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        Dim fname As String
        If ListView1.CheckedItems.Count > 0 Then
            ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter cancels the
            ' delete.
            If MessageBox.Show("Delete Checked Data records? Please Confirm.", "Delete data records", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' The list is refreshed only after this loop. CheckedItems therefore keeps the
                ' same count and order while files are deleted, and index i stays valid.
                For i = 0 To ListView1.CheckedItems.Count - 1
                    ' The file name is rebuilt from the row. With an empty third column it is just
                    ' the row text. Otherwise it is column three, then "_tg_", then the row text.
                    ' For example, "derby" and "match1.xml" give derby_tg_match1.xml.
                    If ListView1.CheckedItems(i).SubItems(2).Text = "" Then
                        fname = ListView1.CheckedItems(i).Text
                    Else
                        fname = ListView1.CheckedItems(i).SubItems(2).Text + "_tg_" + ListView1.CheckedItems(i).Text
                    End If
                    ' The field is overwritten on each pass, so after the loop it holds the name
                    ' of the last checked row.
                    only_filename_data = fname
                    ' File.Delete raises no error when the file does not exist. It does throw for
                    ' a missing folder or a locked file, and that would stop the loop with later
                    ' rows left in place.
                    File.Delete(subdir + fname)
                    ' The enc/ copy uses the same name as the plain file. Its existence is checked
                    ' first, so rows that have no encrypted copy are skipped.
                    If File.Exists(subdir + "enc/" + only_filename_data) Then File.Delete(subdir + "enc/" + only_filename_data)
                Next
                ' Reloads ListView1 so the deleted rows disappear and the check marks are cleared.
                fill_list()
            End If
        Else
            MsgBox("Please check at least 1 item from the list below and try again.")
        End If

    End Sub
    ''' <summary>
    ''' Checks an 11-digit unlock key and sets valid_key to match. The first five digits times
    ''' key_num divided by key_den, rounded by CInt, must equal the last six digits. key_num and
    ''' key_den must be set before this runs. On success the key is saved to key.txt unless that
    ''' file already exists.
    ''' </summary>
    Private Sub ButtonUnlock_Click()


        Dim key_input As String
        Dim firstvar, secondvar, thirdvar As Integer
        key_input = InputBox("Please enter your unlock key." & vbCrLf & vbCrLf & "Key can be purchased for a few dollars per App from http://www.appshop.example", "Unlock " & LabelApp.Text)
        ' Both tests must pass: the input must read as a number and be exactly 11 characters long.
        ' And does not short-circuit in VB, but Length is safe here because InputBox returns an
        ' empty string, not Nothing, when cancelled.
        If IsNumeric(key_input) And key_input.Length = 11 Then
            ' The first five characters become firstvar and the remaining six become secondvar, so
            ' together they use all 11 characters.
            firstvar = CInt(key_input.Substring(0, 5))
            secondvar = CInt(key_input.Substring(5, 6))
            ' The / operator gives a Double, and CInt rounds it half-to-even. For example, with
            ' key_num 3 and key_den 2, firstvar 12345 gives 18517.5, which rounds to 18518. That
            ' would require the last six digits to read 018518.
            thirdvar = CInt(firstvar * key_num / key_den)
            ' Equals compares the two Integers by value, so leading zeros in the last six digits
            ' do not matter: "018518" and 18518 match.
            If Not thirdvar.Equals(secondvar) Then
                MsgBox("Invalid key.")
                valid_key = False
            Else

                ' An existing key.txt is left untouched, so accepting a second valid key does not
                ' replace the stored one.
                If Not File.Exists(subdirkey + "key.txt") Then
                    ' The folder is created under subdir + "key/", while the file is opened under
                    ' subdirkey. The two paths must point to the same place for the FileStream to
                    ' find its folder.
                    If Not Directory.Exists(subdir + "key/") Then Directory.CreateDirectory(subdir + "key/")
                    ' The file is known not to exist at this point, so OpenOrCreate creates it.
                    ' WriteLine then stores the key with a line break after it.
                    Dim objNewFile As New FileStream(subdirkey + "key.txt", FileMode.OpenOrCreate, FileAccess.Write)
                    Dim objStreamWriter As New StreamWriter(objNewFile)
                    objStreamWriter.WriteLine(key_input)
                    ' Closing the StreamWriter flushes its buffer. It does this before the
                    ' FileStream is closed, so the key text reaches the file.
                    objStreamWriter.Close()
                    objNewFile.Close()
                End If
                MsgBox("Key Accepted.")
                valid_key = True
            End If
        Else
            MsgBox("Invalid key.")
            valid_key = False
        End If
    End Sub
    ''' <summary>
    ''' Base data folder. Data files are deleted from here directly, and their copies from its enc/
    ''' subfolder, and the key/ folder is created under it.
    ''' </summary>
    Public subdir As String
    ''' <summary>
    ''' Numerator of the ratio that ButtonUnlock_Click applies to the first five key digits.
    ''' </summary>
    Public key_num As Integer
    ''' <summary>
    ''' Denominator of the same ratio. The computed value is compared with the last six key digits.
    ''' </summary>
    Public key_den As Integer
    ''' <summary>
    ''' Set by ButtonUnlock_Click: True after a key passes the check, False after any rejected
    ''' entry.
    ''' </summary>
    Public valid_key As Boolean
    ''' <summary>
    ''' Holds the file name built for the most recent row processed by ButtonDelete_Click.
    ''' </summary>
    Private only_filename_data As String
    ''' <summary>
    ''' List of stored data records. The delete handler reads each row's text and its third column
    ''' (SubItems(2)) to rebuild file names, so that column must exist on every row.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub Buttonback_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub


End Class

Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography

Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DES encryption and decryption both use this fixed 8-byte value together with Key. DES works
    ''' on 8-byte blocks, so the IV must stay exactly 8 bytes long, and it must be the same at save
    ''' and at read. If it changes, records that are already encrypted no longer decrypt.
    ''' </summary>
    Public iv() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
    ''' <summary>
    ''' This is set by Button4 (encrypt) or Button5 (plain) just before ButtonSave_Click runs.
    ''' SymmetricEncryption reads it to decide whether field values are encrypted or written as they
    ''' are.
    ''' </summary>
    Dim chkbox_enc As CheckBox
    ''' <summary>
    ''' An empty value means no password is set. Saving encrypted is then refused, and
    ''' SymmetricDecryption returns its input unchanged.
    ''' </summary>
    Public password As String

    Public maindirprint As String

    ''' <summary>
    ''' After a save, these are set to 3 and 41 just before fill_list refreshes the list.
    ''' </summary>
    Public sort_col, sort_num As Integer
    ''' <summary>
    ''' ButtonCopy_Click writes out whatever text this holds at the time it runs.
    ''' </summary>
    Dim for_clipboard As String

    ''' <summary>
    ''' This prefixes every record and attachment file name as "&lt;stage&gt;_tg_".
    ''' Workflow2.list_records strips sel_stage.Length + 4 characters, which is the stage plus
    ''' "_tg_", to show the rest.
    ''' </summary>
    Public stage_name As String

    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim file_path As String
        Dim objReg As New Regex("[^A-Za-z0-9]")

        ' CreateKey runs with the password before any field is written, because
        ' SymmetricEncryption passes Key to the DES encryptor.
        If chkbox_enc.Checked = True Then
            If password = "" Then
                MsgBox("To use the encryption feature, Password protection has to be on. Please setup using link on main screen or you can use the Save non-encrypted button." & Chr(13) & "Note that encrypted data will be lost if the password is lost.")
            Else
                CreateKey(password)
            End If
        End If

        ' The save goes ahead for a plain save, or for an encrypted save with a non-empty
        ' password. An encrypted save with no password stops after the message above. `password >
        ' ""` is a string comparison, so it is true for any non-empty string.
        If (chkbox_enc.Checked = True And password > "") Or chkbox_enc.Checked = False Then
            ' Controls are label/value pairs, so indexes 1, 3 and 5 are the first three values,
            ' and the panel needs at least six controls. `Or` evaluates every test. A combined
            ' length of exactly 200 still passes; 201 is rejected.
            If tlp_detail.Controls.Item(1).Text = "" Or tlp_detail.Controls.Item(3).Text = "" Or tlp_detail.Controls.Item(5).Text = "" Or tlp_detail.Controls.Item(1).Text.Length + tlp_detail.Controls.Item(3).Text.Length + tlp_detail.Controls.Item(5).Text.Length > 200 Then
                MsgBox("First 3 fields are required and total cumulative length of first 3 fields should be less than 200 characters.")
            Else
                Dim b, c As Integer
                Dim objXMLwriter As XmlTextWriter
                Dim objXMLwriter_del As XmlTextWriter
                c = 1
                ' Each character that is not an ASCII letter or digit becomes a space. For
                ' example, values "A/B", "x" and "Q-1" give "A B x Q 1.xml". Two records whose
                ' first three fields differ only in punctuation therefore map to the same file.
                file_path = objReg.Replace(tlp_detail.Controls.Item(1).Text, " ") & " " & objReg.Replace(tlp_detail.Controls.Item(3).Text, " ") & " " & objReg.Replace(tlp_detail.Controls.Item(5).Text, " ") & ".xml"

                ' With stage "Open", the name becomes "Open_tg_A B x Q 1.xml". The bare name is
                ' kept in only_filename_data so the enc/ marker below can reuse it.
                file_path = stage_name & "_tg_" & file_path
                only_filename_data = file_path
                file_path = subdir & file_path

                If File.Exists(file_path) Then
                    ' The default button is Cancel, so pressing Enter keeps the existing file.
                    ' Cancel sets c to 0, which skips the whole write.
                    If MessageBox.Show("Data Record already exists, Overwrite?", "File Exists", MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then
                        c = 0
                    End If
                End If

                If c = 1 Then
                    objXMLwriter = New XmlTextWriter(file_path, Nothing)
                    With objXMLwriter
                        .Formatting = Formatting.Indented

                        .WriteStartDocument()
                        ' XML element names cannot contain spaces, so spaces in the app label
                        ' become underscores for the root element.
                        .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                        ' Even indexes are labels and odd indexes are values. The underscores put
                        ' back here reverse show_empty_form, which turned "_" into spaces for
                        ' display. Each value goes through SymmetricEncryption, which returns the
                        ' text unchanged for a plain save.
                        For b = 0 To tlp_detail.Controls.Count - 1 Step 2
                            .WriteStartElement(Replace(tlp_detail.Controls.Item(b).Text, " ", "_"))
                            .WriteString(SymmetricEncryption(tlp_detail.Controls.Item(b + 1).Text))
                            .WriteEndElement()
                        Next
                        .WriteEndElement()
                        .WriteEndDocument()
                        .Close()
                    End With

                    objXMLwriter = Nothing

                    ' An empty file with the same name under enc/ marks this record as encrypted.
                    ' Print, email and both HTML exports check for that file to decide whether to
                    ' decrypt. Workflow2.move_record moves the marker along with the record.
                    If chkbox_enc.Checked = True Then
                        If Not System.IO.Directory.Exists(subdir & "enc") Then
                            System.IO.Directory.CreateDirectory(subdir & "enc")
                        End If

                        If Not File.Exists(subdir & "enc/" & only_filename_data) Then
                            ' Creating the writer creates the file, and closing it at once leaves
                            ' nothing written. Only the file's existence matters.
                            objXMLwriter_del = New XmlTextWriter(subdir & "enc/" & only_filename_data, Nothing)
                            objXMLwriter_del.Close()
                        End If
                    Else
                        If Not System.IO.Directory.Exists(subdir & "enc") Then
                            System.IO.Directory.CreateDirectory(subdir & "enc")
                        End If
                        ' A plain save over a record that was encrypted before removes its marker.
                        ' Otherwise the readers would try to decrypt plain text, and
                        ' SymmetricDecryption would return an empty string when that fails.
                        If File.Exists(subdir & "enc/" & only_filename_data) Then
                            File.Delete(subdir & "enc/" & only_filename_data)
                        End If
                    End If
                    sort_col = 3
                    sort_num = 41
                    Call fill_list()
                End If
            End If
        End If
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListView1.CheckedItems.Count > 0 Then
            ' Checked records are gathered into one text file, which is then opened with
            ' subs.start_file. Each run overwrites the file from the run before.
            Dim sw As New StreamWriter(maindirprint & "Print_Selections.txt")
            Dim XmlDocument As XmlDocument
            Dim Node As XmlNode
            Dim itm As Integer
            Dim i As Integer
            Dim filename As String
            sw.Write(LabelApp.Text)
            For itm = 0 To ListView1.CheckedItems.Count - 1
                ' Only items whose text after the last "." is "xml" are records; attachments are
                ' skipped. For "Open_tg_a.pdf" the test sees "pdf". A name with no "." makes
                ' LastIndexOf return -1, so the whole name is compared.
                If ListView1.CheckedItems.Item(itm).Text.Substring(ListView1.CheckedItems.Item(itm).Text.LastIndexOf(".") + 1) = "xml" Then
                    sw.WriteLine()
                    sw.WriteLine()
                    ' An empty SubItems(2) means the item text is already the full file name.
                    ' Otherwise the stage in SubItems(2) is joined back on with "_tg_", so "Open"
                    ' and "A B x Q 1.xml" give "Open_tg_A B x Q 1.xml".
                    If ListView1.CheckedItems.Item(itm).SubItems(2).Text = "" Then
                        filename = ListView1.CheckedItems.Item(itm).Text
                    Else
                        filename = ListView1.CheckedItems.Item(itm).SubItems(2).Text & "_tg_" & ListView1.CheckedItems.Item(itm).Text
                    End If
                    XmlDocument = New XmlDocument()
                    XmlDocument.Load(subdir & filename)
                    ' This is set for each record so that the enc/ marker check below looks at
                    ' this record and not the one before.
                    only_filename_data = filename

                    Node = XmlDocument.DocumentElement
                    For i = 0 To Node.ChildNodes.Count - 1
                        sw.Write(Replace(Node.ChildNodes.Item(i).Name, "_", " ") & ": ")
                        ' Values are decrypted only when the record has a marker and a password is
                        ' set. With a marker but no password, the stored base64 text is written as
                        ' it is.
                        If File.Exists(subdir & "enc/" & only_filename_data) Then
                            If password > "" Then
                                sw.WriteLine(SymmetricDecryption(Node.ChildNodes.Item(i).InnerText))
                            Else
                                sw.WriteLine(Node.ChildNodes.Item(i).InnerText)
                            End If
                        Else
                            sw.WriteLine(Node.ChildNodes.Item(i).InnerText)
                        End If
                    Next
                End If
            Next
            sw.Close()
            subs.start_file(maindirprint & "Print_Selections.txt")
        Else
            MsgBox("Please check at least 1 item from the list below and try again.")
        End If
    End Sub

    Private Sub ButtonEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ListView1.CheckedItems.Count > 0 Then
            ' Same reading as ButtonPrint_Click, but the output goes to a file under subdirkey
            ' named after the app label. The message is shown before the file is opened.
            Dim sw As New StreamWriter(subdirkey & LabelApp.Text & ".txt")
            Dim XmlDocument As XmlDocument
            Dim Node As XmlNode
            Dim itm As Integer
            Dim i As Integer
            Dim filename As String
            sw.Write(LabelApp.Text)
            For itm = 0 To ListView1.CheckedItems.Count - 1
                If ListView1.CheckedItems.Item(itm).Text.Substring(ListView1.CheckedItems.Item(itm).Text.LastIndexOf(".") + 1) = "xml" Then
                    sw.WriteLine()
                    sw.WriteLine()
                    If ListView1.CheckedItems.Item(itm).SubItems(2).Text = "" Then
                        filename = ListView1.CheckedItems.Item(itm).Text
                    Else
                        filename = ListView1.CheckedItems.Item(itm).SubItems(2).Text & "_tg_" & ListView1.CheckedItems.Item(itm).Text
                    End If
                    XmlDocument = New XmlDocument()
                    XmlDocument.Load(subdir & filename)
                    only_filename_data = filename

                    Node = XmlDocument.DocumentElement
                    For i = 0 To Node.ChildNodes.Count - 1
                        sw.Write(Replace(Node.ChildNodes.Item(i).Name, "_", " ") & ": ")
                        If File.Exists(subdir & "enc/" & only_filename_data) Then
                            If password > "" Then
                                sw.WriteLine(SymmetricDecryption(Node.ChildNodes.Item(i).InnerText))
                            Else
                                sw.WriteLine(Node.ChildNodes.Item(i).InnerText)
                            End If
                        Else
                            sw.WriteLine(Node.ChildNodes.Item(i).InnerText)
                        End If
                    Next
                End If
            Next
            sw.Close()
            MsgBox("A Text file with data selected should open. Please email file using your preferred email option")
            subs.start_file(subdirkey & LabelApp.Text & ".txt")
        Else
            MsgBox("Please check at least 1 item from the list below and try again.")
        End If
    End Sub

    Private Sub ButtonAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Attach file to this record starts with filename for record
        Dim file_path As String
        ' The attachment name starts with the same first-three-field name that ButtonSave_Click
        ' uses, so fields 1, 3 and 5 must be filled.
        If tlp_detail.Controls.Item(1).Text = "" Or tlp_detail.Controls.Item(3).Text = "" Or tlp_detail.Controls.Item(5).Text = "" Then
            MsgBox("First 3 fields are required")
        Else
            Dim objReg As New Regex("[^A-Za-z0-9]")
            ' Same character replacement as the save, but without ".xml". The picked file's own
            ' name is appended after a space, so "report.pdf" becomes "Open_tg_A B x Q 1
            ' report.pdf".
            file_path = objReg.Replace(tlp_detail.Controls.Item(1).Text, " ") & " " & objReg.Replace(tlp_detail.Controls.Item(3).Text, " ") & " " & objReg.Replace(tlp_detail.Controls.Item(5).Text, " ")
            file_path = stage_name & "_tg_" & file_path
            file_path = subdir & file_path
            Dim open_file_dialog As New OpenFileDialog
            If open_file_dialog.ShowDialog() = DialogResult.OK Then
                ' .xml files are refused because the list and the readers treat any .xml file as a
                ' record and would try to load it as one.
                If open_file_dialog.FileName.Substring(open_file_dialog.FileName.LastIndexOf(".") + 1) = "xml" Then
                    MsgBox("Attachments cannot be .xml files.")
                Else
                    file_path = file_path & " " & IO.Path.GetFileName(open_file_dialog.FileName)
                    ' An existing attachment with the same name is never overwritten; the user is
                    ' told instead.
                    If Not File.Exists(file_path) Then
                        File.Copy(open_file_dialog.FileName, file_path)
                        Call fill_list()
                        MsgBox("File Attached successfully")
                    Else
                        MsgBox("File Already exists as an attachment to this record, please select a different data record if needed.")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub buttonall_click()
        Dim sw_all As StreamWriter
        Dim XmlDocument2 As XmlDocument
        Dim Node2 As XmlNode
        Dim itm2, i2 As Integer
        Dim filename1 As String

        Dim header_cnt As Integer = 1

        If ListView1.Items.Count > 0 Then
            ' Every listed item is included, checked or not, which is the difference from
            ' ButtonAllData_Click.
            sw_all = New StreamWriter(maindirprint & "showall.html")

            For itm2 = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(itm2).Text.Substring(ListView1.Items.Item(itm2).Text.LastIndexOf(".") + 1) = "xml" Then
                    If ListView1.Items.Item(itm2).SubItems(2).Text = "" Then
                        filename1 = ListView1.Items.Item(itm2).Text
                    Else
                        filename1 = ListView1.Items.Item(itm2).SubItems(2).Text & "_tg_" & ListView1.Items.Item(itm2).Text
                    End If
                    XmlDocument2 = New XmlDocument()
                    XmlDocument2.Load(subdir & filename1)
                    only_filename_data = filename1
                    Node2 = XmlDocument2.DocumentElement

                    ' The header row is built from the first record's element names only. Later
                    ' rows are written in their own element order, so their columns line up only
                    ' when every record follows the same template.
                    If header_cnt = 1 Then
                        sw_all.Write("<html><head><title>" & LabelApp.Text & "</title></head><body><table border=1>")
                        sw_all.Write(LabelApp.Text)
                        sw_all.WriteLine()
                        sw_all.Write("<tr>")
                        For i2 = 0 To Node2.ChildNodes.Count - 1
                            sw_all.Write("<th>" & Replace(Node2.ChildNodes.Item(i2).Name, "_", " ") & "</th>")
                        Next
                        sw_all.Write("</tr>")
                        header_cnt += 1
                    End If

                    sw_all.Write("<tr>")
                    For i2 = 0 To Node2.ChildNodes.Count - 1
                        If File.Exists(subdir & "enc/" & only_filename_data) Then
                            If password > "" Then
                                ' Cell values are HTML-encoded, so "<" or "&" in a field shows as
                                ' text and does not break the table.
                                sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(SymmetricDecryption(Node2.ChildNodes.Item(i2).InnerText)) & "</td>")
                            Else
                                sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(Node2.ChildNodes.Item(i2).InnerText) & "</td>")
                            End If
                        Else
                            sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(Node2.ChildNodes.Item(i2).InnerText) & "</td>")
                        End If
                    Next
                    sw_all.Write("</tr>")

                End If

            Next

            sw_all.Write("</table></body></html>")
            sw_all.Close()
            subs.start_file(maindirprint & "showall.html")
        Else
            MsgBox("No data records available for this App.")
        End If
    End Sub

    Private Sub ButtonAllData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sw_all As StreamWriter
        Dim XmlDocument2 As XmlDocument
        Dim Node2 As XmlNode
        Dim itm2, i2 As Integer
        Dim filename1 As String

        Dim header_cnt As Integer = 1

        If ListView1.CheckedItems.Count > 0 Then
            ' This is the same HTML export as buttonall_click, limited to checked items and
            ' written to a different file name.
            sw_all = New StreamWriter(maindirprint & "exportall.html")

            For itm2 = 0 To ListView1.CheckedItems.Count - 1
                If ListView1.CheckedItems.Item(itm2).Text.Substring(ListView1.CheckedItems.Item(itm2).Text.LastIndexOf(".") + 1) = "xml" Then
                    If ListView1.CheckedItems.Item(itm2).SubItems(2).Text = "" Then
                        filename1 = ListView1.CheckedItems.Item(itm2).Text
                    Else
                        filename1 = ListView1.CheckedItems.Item(itm2).SubItems(2).Text & "_tg_" & ListView1.CheckedItems.Item(itm2).Text
                    End If
                    XmlDocument2 = New XmlDocument()
                    XmlDocument2.Load(subdir & filename1)
                    only_filename_data = filename1
                    Node2 = XmlDocument2.DocumentElement

                    If header_cnt = 1 Then
                        sw_all.Write("<html><head><title>" & LabelApp.Text & "</title></head><body><table border=1>")
                        sw_all.Write(LabelApp.Text)
                        sw_all.WriteLine()
                        sw_all.Write("<tr>")
                        For i2 = 0 To Node2.ChildNodes.Count - 1
                            sw_all.Write("<th>" & Replace(Node2.ChildNodes.Item(i2).Name, "_", " ") & "</th>")
                        Next
                        sw_all.Write("</tr>")
                        header_cnt += 1
                    End If

                    sw_all.Write("<tr>")
                    For i2 = 0 To Node2.ChildNodes.Count - 1
                        If File.Exists(subdir & "enc/" & only_filename_data) Then
                            If password > "" Then
                                sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(SymmetricDecryption(Node2.ChildNodes.Item(i2).InnerText)) & "</td>")
                            Else
                                sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(Node2.ChildNodes.Item(i2).InnerText) & "</td>")
                            End If
                        Else
                            sw_all.WriteLine("<td valign=top>" & Net.WebUtility.HtmlEncode(Node2.ChildNodes.Item(i2).InnerText) & "</td>")
                        End If
                    Next
                    sw_all.Write("</tr>")

                End If

            Next

            sw_all.Write("</table></body></html>")
            sw_all.Close()
            subs.start_file(maindirprint & "exportall.html")
        Else
            MsgBox("Please check at least 1 item from the list below and try again.")
        End If
    End Sub

    Private Sub ButtonCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The file is rewritten each time, and it is empty when for_clipboard holds nothing.
        Dim sw As New StreamWriter(maindirprint & "Reading_mode.txt")
        sw.Write(for_clipboard)
        sw.Close()
        subs.start_file(maindirprint & "Reading_mode.txt")
    End Sub

    Private Sub ButtonGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call fill_list()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Check or uncheck all data records in the listview
        If CheckBox2.Checked = True Then
            ' CheckBox2 decides the new state no matter which box raised the event. Items are
            ' late-bound as Object, so "checked" resolves to ListViewItem.Checked at run time.
            For Each list As Object In ListView1.Items
                list.checked = True
            Next
        Else
            For Each list As Object In ListView1.Items
                list.checked = False
            Next
        End If
    End Sub

    Private Sub ButtonShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowAll.Click
        ' The search text is cleared and every item unchecked before fill_list, so the refreshed
        ' list starts with no filter and no selection.
        TextBoxSearch.Text = ""
        For Each list As Object In ListView1.Items
            list.checked = False
        Next
        Call fill_list()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        If MsgBox("If all data has been saved, please click ok to quit", MsgBoxStyle.OkCancel, "Exit Data Tracking Apps") = MsgBoxResult.Ok Then
            ' End stops the whole application after this form closes, not just this window.
            Me.Close()
            End
        End If
    End Sub

    Private Sub PrintCurrentRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintCurrentRecordToolStripMenuItem.Click
        Call ButtonPrint_Click(sender, e)
    End Sub

    Private Sub PrintAllRecordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllRecordsToolStripMenuItem.Click
        Call buttonall_click()
    End Sub

    Private Sub EmailCurrentRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailCurrentRecordToolStripMenuItem.Click
        Call ButtonEmail_Click(sender, e)
    End Sub

    Private Sub ExportCheckedItemsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportCheckedItemsToolStripMenuItem.Click
        Call ButtonAllData_Click(sender, e)
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        Call ButtonGo_Click(sender, e)
    End Sub

    Private Sub CheckAllRecordsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAllRecordsToolStripMenuItem.Click
        ' Changing CheckBox2 raises its CheckedChanged, which already calls
        ' CheckBox1_CheckedChanged. The explicit call below runs the same logic again with the
        ' same result.
        If CheckBox2.Checked = True Then
            CheckBox2.Checked = False
        Else
            CheckBox2.Checked = True
        End If
        Call CheckBox1_CheckedChanged(sender, e)
    End Sub

    ''>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>File Encryption and decryption
    Private Function SymmetricEncryption(ByVal str As String) As String
        Dim retStr As String
        ' An unchecked chkbox_enc returns the text unchanged. This is how the single write loop in
        ' ButtonSave_Click serves both plain and encrypted saves.
        If chkbox_enc.Checked = True Then

            Dim memStream As New MemoryStream
            Try
                'Create a CryptoStream, pass it the memStream and a 
                'des object to do the encryption, CryptoStreamMode.Write
                'means we will be writing a encrypted string to this stream
                Dim ct As CryptoStream
                Dim des As New DESCryptoServiceProvider
                ' Key must already be built by CreateKey, which ButtonSave_Click calls before
                ' writing any field.
                ct = New CryptoStream(memStream, des.CreateEncryptor(Key, iv), CryptoStreamMode.Write)

                ' Create a StreamWriter which we will use to write our clear text to the Crytostream  
                ' we can then read the resulting encrypted string from the memStream
                Dim sw As New StreamWriter(ct)
                sw.Write(str)

                'Close both the StreamWriters

                sw.Close()
                ' Closing flushes the final padded block, so ToArray must come after these closes.
                ' StreamWriter writes UTF-8 here. For example, "hello" is 5 bytes, padded to one
                ' 8-byte block, and gives 12 base64 characters. An 8-byte text gets a full padding
                ' block, giving 16 bytes and 24 characters.
                ct.Close()
                ' Get the results from MemoryStream ms, the encrypted bytes are in                    
                ' the buffer
                retStr = System.Convert.ToBase64String(memStream.ToArray())
            Catch e As Exception
                Console.WriteLine(e.ToString())
                ' On any failure the field is saved as an empty string, and the error goes only to
                ' the console.
                retStr = String.Empty
            End Try
        Else
            retStr = str
        End If
        Return retStr
    End Function

    Public Function SymmetricDecryption(ByVal str As String) As String
        Dim retStr As String
        ' With no password, the text is returned as is, so encrypted records come back as their
        ' stored base64 text.
        If password > "" Then

            ' The key is rebuilt from the current password on every call. A password different
            ' from the one in use at save time gives a different Key.
            CreateKey(password)
            Try
                Dim buf() As Byte
                'We can use this function to decrypt any strings
                'that were encryptyed using the DES class.
                'We assume that the string to decrypt is base64 encoded.
                buf = System.Convert.FromBase64String(str)

                Dim cs As CryptoStream
                Dim des As DESCryptoServiceProvider

                ' Create a new MemoryStream using the passed 
                ' array of encrypted data.  
                Dim mems As New MemoryStream(buf)

                'Create a CryptoStream, pass it the MemoryStream, and the
                'DES object which will do the decryption,  CryptoStreamMode.Read
                'means that we will be reading a decrypted string
                'from the CrptoStream

                des = New DESCryptoServiceProvider
                ' This uses the same Key and iv as the encryptor. With a different Key, the
                ' padding check usually fails on read and lands in the Catch.
                cs = New CryptoStream(mems, des.CreateDecryptor(Key, iv), CryptoStreamMode.Read)

                Dim decrypted As String
                Dim sr As New StreamReader(cs)

                decrypted = sr.ReadToEnd()

                sr.Close()
                retStr = decrypted
            Catch e As Exception
                Console.WriteLine(e.ToString())
                ' Any failure returns an empty string, so callers print or export a blank value
                ' rather than stopping.
                retStr = String.Empty
            End Try
        Else
            retStr = str
        End If
        Return retStr
    End Function

    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<File Encryption and Decryption>>

    Private Sub FoldersWorkflowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FoldersWorkflowToolStripMenuItem.Click
        Call ButtonWorkflow_Click(sender, e)
    End Sub

    Private Sub ToDoListsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToDoListsToolStripMenuItem.Click
        Call ButtonToDo_Click(sender, e)
    End Sub

    Private Sub PastDueToDoListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastDueToDoListToolStripMenuItem.Click
        Call buttontodoALL_Click()
    End Sub

    ''' <summary>
    ''' This is a depth-first search. Each node's text is tested before its children are searched,
    ''' and the first exact match is returned. A match found deeper in the tree also ends the loop
    ''' through the Exit For. Nothing is returned when no node matches.
    ''' </summary>
    Private Function GetNode(ByVal text As String, ByVal parentCollection As TreeNodeCollection) As TreeNode
        Dim foundNode As TreeNode = Nothing
        Dim node As TreeNode
        For Each node In parentCollection
            If node.Text = text Then
                foundNode = node
            Else
                If node.GetNodeCount(False) > 0 Then
                    foundNode = GetNode(text, node.Nodes)
                End If
            End If
            If Not foundNode Is Nothing Then
                Exit For
            End If
        Next
        Return foundNode
    End Function

    Private Sub DueWithin30DaysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DueWithin30DaysToolStripMenuItem.Click
        buttontodo_duein30_Click()
    End Sub

    Private Sub RegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem1.Click
        subs.start_file("http://www.vendor.example/register.aspx")
    End Sub


    Private Sub VisitWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisitWebsiteToolStripMenuItem.Click
        subs.start_file("http://www.vendor.example")
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Forms.AboutBox1.ShowDialog()
    End Sub

    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        subs.start_file("http://www.vendor.example/products/help_main.aspx?id=" & LabelApp.Text)
    End Sub

    Private Sub PasswordProtectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordProtectionToolStripMenuItem.Click
        MsgBox("Use Main Screen link to set password. This password cannot be reset since it is also used for encrypting data." & Chr(13) & " Encrypted data will be lost if password is forgotten. Please store password in a safe place. ", , "Help on Password Protection")
    End Sub

    Private Sub EncryptionOfDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EncryptionOfDataToolStripMenuItem.Click
        ' The help text matches the save: the file name is built from the first three fields in
        ' clear text, and only the values inside the file are encrypted.
        MsgBox("Use Save Encrypted button for more secure storage for specific data records. By using this, you can store encrypted data so it is totally secure." & Chr(13) & " Encryption is done using the Password set and data will be lost if password is forgotten." & Chr(13) & "Data inside the files is encrypted but the filename (using the first 3 fields) is not and can be read directly from Windows. Please store sensitive data in fields 4 through 13.", , "Help Encrypting data")
    End Sub

    Private Sub CustomAppsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomAppsToolStripMenuItem.Click
        MsgBox("Custom Apps allow you to store your data your way. Create your own template for any data you want to store and all the software features are then available for your custom data." & Chr(13) & " 10 Custom templates are available, however each one has to be bought seperately from http://www.vendor.example .", , "Help on Custom Apps")
    End Sub

    Private Sub UnlockingAppsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlockingAppsToolStripMenuItem.Click
        MsgBox("Buy unlock key from http://www.vendor.example", , "Help on Unlocking Apps")
    End Sub

End Class

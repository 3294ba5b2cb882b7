''' <summary>
''' Sets up a custom tracker on its first open: writes its record template temp.xml (a root element
''' with one empty child element per field, as Set_temp_file writes the others) and the name its
''' button shows, customnames/name&lt;N&gt;.txt. Cancel writes nothing.
''' </summary>
Public Class Custom

    Private Sub Custom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Set up " & dts1.app_name
        TextBox1.Text = ""
        TextBox2.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fields As New List(Of String)
        For Each field As String In TextBox2.Lines
            If field.Trim() > "" Then fields.Add(field.Trim())
        Next
        If TextBox1.Text.Trim() = "" Or fields.Count < 3 Then
            MsgBox("Please enter the name of the App and at least 3 field names, one per line.")
        ElseIf fields.Exists(Function(field) Not Xml.XmlReader.IsName(Replace(field, " ", "_")) Or field.Contains(":")) Then
            MsgBox("Field names are letters, digits and spaces and begin with a letter.")
        Else
            Dim mywriter As New System.Xml.XmlTextWriter(dts1.subdirkey & "temp.xml", Nothing)
            With mywriter
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(dts1.LabelApp.Text, " ", "_"))
                For Each field As String In fields
                    .WriteStartElement(Replace(field, " ", "_"))
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
            ' app_name is "Custom N", and N numbers the name file that the button reads.
            Dim sw As New IO.StreamWriter(Applist.dirv3 & "customnames/name" & dts1.app_name.Substring(7) & ".txt")
            sw.WriteLine(TextBox1.Text.Trim())
            sw.Close()
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class

' Builds a blank entry form from a template XML file: one row per child element of the root, with
' a label made from the element name beside an empty multiline text box. The existing rows are
' cleared and the copy button is hidden first. If no template file exists, a message is shown and
' the form closes.
Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    Private tlp_detail As System.Windows.Forms.TableLayoutPanel
    Public subdirkey As String
    Private ButtonCopy As System.Windows.Forms.Button
    Public selection As String

    Private Sub show_empty_form()
        ' Clearing first stops rows from an earlier display from mixing with the new template
        ' rows.
        tlp_detail.Controls.Clear()
        ButtonCopy.Visible = False

        'check if template xml file exists
        Dim filePath As String = subdirkey + "temp.xml"
        ' subdirkey is joined directly to the file name, so it must already end with a path
        ' separator to point inside a folder.
        If System.IO.File.Exists(filePath) Then

            Dim _xml As New Xml.XmlDocument
            _xml.Load(filePath)

            Dim FirstNode As Xml.XmlNode
            FirstNode = _xml.DocumentElement

            For i As Integer = 0 To FirstNode.ChildNodes.Count - 1
                Dim aLabel As New System.Windows.Forms.Label
                aLabel.Size = New System.Drawing.Size(180, 40)
                aLabel.Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
                aLabel.Name = "label_" & i
                ' Underscores in element names become spaces, so "Due_Date" shows as "Due Date".
                aLabel.Text = Replace(FirstNode.ChildNodes.Item(i).Name, "_", " ")
                tlp_detail.Controls.Add(aLabel, 0, i)

                Dim atextbox As New System.Windows.Forms.TextBox
                atextbox.Size = New System.Drawing.Size(300, 40)
                atextbox.ScrollBars = ScrollBars.Vertical
                atextbox.WordWrap = True
                atextbox.Multiline = True
                atextbox.AutoSize = True
                atextbox.Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
                ' The index i pairs TB_i with label_i and with the i-th template element.
                atextbox.Name = "TB_" & i
                atextbox.Text = ""
                ' Only the first row's box gets focus and tab index 0.
                If i = 0 Then
                    atextbox.Focus()
                    atextbox.SelectAll()
                    atextbox.TabIndex = 0
                End If
                tlp_detail.Controls.Add(atextbox, 1, i)
            Next
        Else
            MsgBox("No template exists for this selection.")
            Close()
        End If
    End Sub
End Class

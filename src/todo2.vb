''' <summary>
''' Adds a to-do to one stage as todo.Button1_Click adds one, but named
''' "&lt;stage&gt;_tg_&lt;yyyy-MM-dd&gt;_&lt;description&gt;.xml", the layout workflow_stages
''' lists. The copy under todoall/ keeps todo's "&lt;yyyy-MM-dd&gt;_&lt;description&gt;.xml".
''' </summary>
Public Class todo2
    ''' <summary>
    ''' The caller sets this before showing the form; it is both the label text and the file-name
    ''' prefix.
    ''' </summary>
    Public stage_name As String

    Private Sub todo2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts1.app_name & " - Add To Do"
        Label1.Text = stage_name
        TextBox1.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (TextBox1.Text > "" And TextBox1.Text.Length < 200) Then
            Dim r As New Text.RegularExpressions.Regex("[^A-Za-z0-9]")
            ' Each character other than A-Z, a-z and 0-9 becomes a space, so "Pay rent/bill" gives
            ' "Pay rent bill.xml".
            Dim todo_name As String = DateTimePicker1.Value.ToString("yyyy-MM-dd") & "_" & r.Replace(TextBox1.Text, " ") & ".xml"
            subs.cd(dts1.subdirkey & "todo/")
            If New IO.DirectoryInfo(dts1.subdirkey & "todo/").GetFiles("*.*").Count > dts1.max_allowed Then
                maxlimit.ShowDialog()
            ElseIf IO.File.Exists(dts1.subdirkey & "todo/" & stage_name & "_tg_" & todo_name) Then
                MsgBox("This Item already exists with the same date time.")
            Else
                subs.cf(dts1.subdirkey & "todo/", stage_name & "_tg_" & todo_name)
                subs.cd(Applist.dir & "EvraNo Custom 1/todoall/")
                subs.cf(Applist.dir & "EvraNo Custom 1/todoall/", todo_name)
                Me.Close()
            End If
        Else
            MsgBox("Field cannot be blank and also cannot be greater than 200 characters.")
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class

''' <summary>
''' Lists the records of one stage (files "&lt;stage&gt;_tg_*" in dts1.subdir, shown without the
''' prefix) and moves the checked ones to another stage, with their encrypted copies under enc/.
''' </summary>
Public Class Workflow2
    Public sel_stage As String

    Private Sub Workflow2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = dts1.app_name & " - Move data along Workflow (across Stages)"
        Label1.Text = sel_stage
        Dim stages As IO.FileInfo() = New IO.DirectoryInfo(dts1.subdirkey & "stages/").GetFiles("*.xml")
        Array.Sort(stages, New clsCompareFileInfo)
        ComboBox1.Items.Clear()
        For Each stage As IO.FileInfo In stages
            ComboBox1.Items.Add(stage.Name.Substring(0, stage.Name.IndexOf(".xml")))
        Next
        list_records()
    End Sub

    Private Sub list_records()
        CheckedListBox1.Items.Clear()
        For Each record As IO.FileInfo In New IO.DirectoryInfo(dts1.subdir).GetFiles(sel_stage & "_tg_*.*")
            CheckedListBox1.Items.Add(record.Name.Substring(sel_stage.Length + 4))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text = "" Then
            MsgBox("Please select a Stage to move to")
        ElseIf CheckedListBox1.CheckedItems.Count = 0 Then
            MsgBox("Please check any items in the list and try again")
        Else
            For Each item As Object In CheckedListBox1.CheckedItems
                move_record(dts1.subdir, item.ToString)
                move_record(dts1.subdir & "enc/", item.ToString)
            Next
            list_records()
        End If
    End Sub

    ''' <summary>
    ''' As workflow1.move_right: a record moves only when its new name is free and it is there.
    ''' </summary>
    Private Sub move_record(ByVal folder As String, ByVal item As String)
        If Not IO.File.Exists(folder & ComboBox1.Text & "_tg_" & item) And IO.File.Exists(folder & sel_stage & "_tg_" & item) Then
            IO.File.Move(folder & sel_stage & "_tg_" & item, folder & ComboBox1.Text & "_tg_" & item)
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class

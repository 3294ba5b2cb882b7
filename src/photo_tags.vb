' Manages PhotoBooks, which are the subfolders of photo_rate.dir1, shown by name in ListBox1.
' get_tag_list rebuilds the list from disk on load and after each rename or delete, so the list
' follows the folder tree. Rename and delete each need exactly one selected entry and build paths
' by appending its name to dir1. A merge routine moves year folders from the other selected books
' under Applist.photo_data_dir into the first selected one.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Public Class photo_tags
    ''' <summary>
    ''' Copied once when the form is created; rename and delete use this copy, while get_tag_list
    ''' reads photo_rate.dir1 each time.
    ''' </summary>
    Dim dir1 As String = photo_rate.dir1
    Sub get_tag_list()
        Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(photo_rate.dir1)
        Dim subDir() As IO.DirectoryInfo = _
          dir.GetDirectories("*")
        ' Clearing first keeps repeated refreshes from listing names twice.
        ListBox1.Items.Clear()
        For i As Integer = 0 To subDir.Count - 1
            Me.ListBox1.Items.Add(subDir(i).Name)
        Next
    End Sub

    Private Sub photo_tags_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        get_tag_list()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If ListBox1.SelectedItems.Count = 1 Then
            Dim tagn As String = ""
            tagn = InputBox("Rename PhotoBook - " & ListBox1.SelectedItems(0).ToString, "Rename PhotoBook", ListBox1.SelectedItems(0))
            ' Skips an empty answer, which is also what a cancelled InputBox returns.
            If tagn > "" Then
                ' Refuses a name whose folder already exists, so the move never targets another
                ' book.
                If Not Directory.Exists(dir1 & tagn) Then
                    FileIO.FileSystem.MoveDirectory(dir1 & ListBox1.SelectedItems(0).ToString, dir1 & tagn)
                    get_tag_list()
                Else
                    MsgBox("Directory already exists, select a different name")
                End If
            End If
        Else
            MsgBox("To rename, please select only 1 PhotoBook below")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If ListBox1.SelectedItems.Count = 1 Then
            If MsgBox("Delete PhotoBook " & ListBox1.SelectedItems(0) & " , Are you Sure, this will only delete copies of your photos in this Photobook but your original photos will be intact.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                ' Recursive delete removes the book folder and everything inside it.
                IO.Directory.Delete(dir1 & ListBox1.SelectedItems(0), True)
                get_tag_list()
            End If
        Else
            MsgBox("To delete, please select only 1 PhotoBook below")
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If ListBox1.SelectedItems.Count > 1 Then
            ' Starts at 1 because the first selected book is the merge target, and each later one
            ' is emptied into it.
            For i = 1 To ListBox1.SelectedItems.Count - 1
                ' Checks twenty year-named subfolders, from the current year N down to N-19.
                For ii = Today.Year To Today.Year - 19 Step -1
                    If IO.Directory.Exists(Applist.photo_data_dir & ListBox1.SelectedItems(i) & "/" & ii) Then
                        My.Computer.FileSystem.MoveDirectory(Applist.photo_data_dir & ListBox1.SelectedItems(i) & "/" & ii, Applist.photo_data_dir & ListBox1.SelectedItems(0) & "/" & ii)
                    End If
                Next
                ' Removes each source book only after its year folders have been moved.
                IO.Directory.Delete(Applist.photo_data_dir & ListBox1.SelectedItems(i), True)
            Next
            MsgBox("Merge successful")
        Else
            MsgBox("Please select at least 2 PhotoBooks and try again")
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Me.Close()
    End Sub
End Class

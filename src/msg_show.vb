''' <summary>
''' Shows msg1 as both label and title. If the checkbox is ticked when Button1 closes the form, it
''' passes the flag directory and the name msgnum.txt to subs.cf. msg_toshow returns False once a
''' file of that name exists there, so that message is no longer shown.
''' </summary>
Public Class msg_show
    Public msg1 As String
    Public msgnum As Integer
    Public msg_new_photobook As Integer = 1 ' this introduces new photobook features
    Public msg_view_photobook As Integer = 2 ' how to view photobook
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.CheckBox1.Checked() Then
            subs.cd(Applist.photo_flag_dir)
            subs.cf(Applist.photo_flag_dir, msgnum & ".txt")

        End If
        Me.Close()
    End Sub

    Private Sub msg_show_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Text = msg1
        Me.Text = msg1
    End Sub

    Public Function msg_toshow(ByVal msg_num)

        ' The directory path is joined directly to the name, so Applist.photo_flag_dir must end
        ' with a separator.
        If (IO.File.Exists(Applist.photo_flag_dir & msg_num & ".txt")) Then
            Return False
        Else

            Return True
        End If

    End Function
End Class

''' <summary>
''' Closes the form on Button1 and passes the subscription page address to subs.start_file when the
''' link is clicked.
''' </summary>
Public Class Benefits

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        subs.start_file("http://www.EvraNo.com/subscribe.aspx")
    End Sub
End Class

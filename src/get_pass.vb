''' <summary>
''' The start-up password prompt. Applist.check_pass reads Applist.password once this closes.
''' </summary>
Public Class get_pass

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Applist.password = TextBox1.Text
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Applist.password = ""
        Me.Close()
    End Sub
End Class

''' <summary>
''' The notice on encrypting records that check_trial shows until settings/enc_disp_off.txt exists.
''' </summary>
Public Class prompt_enc

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.CheckBox1.Checked() Then
            subs.cd(Applist.dirv3 & "settings/")
            subs.cf(Applist.dirv3 & "settings/", "enc_disp_off.txt")
        End If
        Me.Close()
    End Sub
End Class

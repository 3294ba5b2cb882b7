''' <summary>
''' Small form with two actions: Button1 closes it, and LinkLabel1 passes a fixed web address,
''' tagged with a src query value, to subs.start_file for opening.
''' </summary>
Public Class flash99

    Private Sub flash99_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        subs.start_file("http://www.GardeDex.com/paymentsale.aspx?src=flash_screen")

    End Sub
End Class

''' <summary>
''' Help dialog opened modally by S2S_main; clicking its link closes it.
''' </summary>
Public Class S2S_help

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class

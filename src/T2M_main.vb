''' <summary>
''' Stand-in for the window of the bundled Team2Manage app, whose code is not in this tree: a plain
''' window with the member the main window sets, so that its button opens something.
''' </summary>
Public Class T2M_main
    Public first_time_install As Boolean

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub
End Class

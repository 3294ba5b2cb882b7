''' <summary>
''' Offers an 11-digit numeric key, read from a saved key.txt under dts.subdirkey or else typed in,
''' that raises the usage limit. A key is valid when its first five digits, scaled by dts.key_num
''' over dts.key_den, equal its last six. A valid key is saved if no file exists yet, sets
''' dts.max_allowed to 20000 and closes the form. check_time_expiry separately stores in cr_time the
''' earliest creation time under a directory.
''' </summary>
Public Class maxlimit
    Dim cr_time As Date

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim num As Integer
        Dim mult As Integer
        Dim key1 As Integer
        Dim inputtext As String
        '' for button3

        If IO.File.Exists(dts.subdirkey & "key.txt") Then
            ' A saved key takes precedence, so once key.txt exists whatever is typed in the text
            ' box is ignored.
            Dim readstream As New System.IO.FileStream(dts.subdirkey & "key.txt", System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Dim reader As New System.IO.StreamReader(readstream)
            reader.BaseStream.Seek(0, System.IO.SeekOrigin.Begin)
            inputtext = reader.ReadLine
            reader.Close()
            readstream.Close()
        Else
            inputtext = TextBox2.Text
        End If

        ' Example: 12345678901 passes and is split into 12345 and 678901; any non-numeric text or
        ' other length goes straight to the error message.
        If IsNumeric(inputtext) And inputtext.Length = 11 Then
            num = inputtext.Substring(0, 5)
            key1 = inputtext.Substring(5, 6)
            ' The quotient is converted to Integer on assignment, so it is rounded rather than
            ' truncated before comparison with the last six digits.
            mult = (num * dts.key_num) / dts.key_den
            If Not mult.Equals(key1) Then
                MsgBox("Invalid key. Try again.")
            Else

                ' file doesnt already exists
                If Not (IO.File.Exists(dts.subdirkey & "key.txt")) Then
                    ' write key to some file
                    Dim writestream As New System.IO.FileStream(dts.subdirkey & "key.txt", System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
                    Dim writer As New System.IO.StreamWriter(writestream)
                    ' Only the first line is read back, so the key is stored as a single line.
                    writer.WriteLine(inputtext)
                    writer.Close()
                    writestream.Close()

                End If

                dts.max_allowed = 20000
                MsgBox("Key accepted")


                Close()
            End If
        Else
            MsgBox("Invalid key. Try again.")



        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' Unlike the other purchase links, this leaves the form open so a bought key can be
        ' entered straight away.
        subs.start_file("http://www.GardeDex.example/paymentsale.aspx?src=buy_purchase_key")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Me.Close()
    End Sub

    Private Sub maxlimit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The text box is cleared so each showing starts empty.
        Me.Text = dts.trial_days & " days Trial over or need this months code for monthly subscribers - for " & dts.app_folder
        TextBox2.Text = ""

    End Sub
    ''' <summary>
    ''' Starts from the directory's own creation time and lowers it to the earliest creation time of
    ''' any file beneath it, searched recursively.
    ''' </summary>
    Sub check_time_expiry(ByVal subdir As String)
        Dim files As System.IO.FileInfo()
        Dim file As System.IO.FileInfo
        cr_time = System.IO.Directory.GetCreationTime(subdir)

        Dim dirinfo As New System.IO.DirectoryInfo(subdir)

        files = dirinfo.GetFiles("*.*", System.IO.SearchOption.AllDirectories)

        ' see if any file is created before cr_time

        For Each file In files
            If file.CreationTime < cr_time Then
                cr_time = file.CreationTime
            End If
        Next


    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        subs.start_file("http://www.GardeDex.example/paymentsale.aspx?src=extend_trial_max")
        Close()
    End Sub

    Private Sub LinkLabel16_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked
        subs.start_file("http://www.GardeDex.example/paymentsale.aspx?src=subscription_max")
        Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        subs.start_file("http://www.GardeDex.example/Login_required/subscriber_key.aspx?src=max")
        Me.Close()
    End Sub
End Class

' Holds the app list form's menu, link and unlock handlers. Link handlers open web pages in the
' default browser, and some add the form's default_id as a query value. Help items show fixed
' message boxes. Checking CheckBox2 can enable the other app buttons through enable_other_buttons
' with main_button_id. code_for_enabling_buttons gates this on an entered code and saves the
' accepted code to a file under dirv3. Buttonhead forwards its click to the button named from
' main_button_id.
Imports System.IO
Partial Public Class Applist_buttons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entered unlock code; empty means none yet, and each rejection resets it to empty so the next
    ''' call prompts again.
    ''' </summary>
    Dim code As String

    Private Sub PurchaseAnyAppOnSaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Process.Start with a URL opens it in the default browser.
        System.Diagnostics.Process.Start("http://www.evrano.com/paymentsale.aspx?src=app44")
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AboutBox1.ShowDialog()
    End Sub

    Private Sub CustomAppsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Style 0 shows only an OK button, so nothing depends on the result.
        MsgBox("Custom Apps allow you to store your data your way. Create your own template by clicking on Custom buttons below for any data you want to store and all the software features are then available for your custom data." & vbCr & " 10 Custom templates are available below", 0, "Help on Custom Apps")

    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MsgBox("After you set a password, the password cannot be reset since it is also used for encrypting data." & vbCr & " Encrypted data will be lost if password is forgotten. Please store password in a safe place. ", 0, "Help on Password Protection")

    End Sub

    Private Sub SetPasswordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        set_pass()
    End Sub
    Private Sub Button41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dts.main_app = "Marketing Events -Marketing Events Recordkeeping"
        check_trial(76, 29)


    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.EvraNo.com?src=dts_link")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Integer concatenation turns default_id into text; if never assigned it stays 0, giving
        ' app_id=0.
        System.Diagnostics.Process.Start("http://www.EvraNo.com?src=dts_link&app_id=" & default_id)
    End Sub
    Dim default_id As Integer
    ''' <summary>
    ''' Suffix for a control name, e.g. "12" becomes "Button12" in Buttonhead_Click.
    ''' </summary>
    Dim main_button_id As String
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        ' Only checking acts; unchecking, including the resets below, falls through doing nothing.
        If CheckBox2.Checked = True Then
            ' Style 1 shows OK and Cancel; only OK opens the page and enables buttons.
            If MsgBox("Click OK to enable ALL Apps below for Free Trial." & vbCr & vbCr & "Browser will also open with EvraNo's ONLINE" & app_name & " App for your review.", 1) = MsgBoxResult.Ok Then
                Process.Start("http://www.EvraNo.com?src=dts_enable_link&app_id=" & default_id)
                ' Blocks the UI thread for 1000 ms before the buttons are enabled.
                Threading.Thread.Sleep(1000)
                enable_other_buttons(main_button_id)


            Else
                CheckBox2.Checked = False

            End If

        End If


    End Sub
    Private Sub code_for_enabling_buttons()

        ' Prompts only while no code is held and the box is checked.
        If code = "" Then
            If CheckBox2.Checked = True Then
                If MsgBox("Try our ONLINE Sales Leads App for FREE to receive a code to unlock free trial of ALL Apps below. Click OK to goto EvraNo's website and get code with free registration. Click Cancel to Cancel.", 1) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.EvraNo.com?src=dts_link&app_id=" & default_id)


                    code = InputBox("Enter Code to unlock free trial of ALL Apps below:")
                    ' Any non-empty text compares greater than ""; a cancelled InputBox returns ""
                    ' and is rejected.
                    If code > "" Then
                        ' Exact match against a fixed literal; only then are buttons enabled and
                        ' the code saved.
                        If code = "48210651485" Then
                            enable_other_buttons(main_button_id)

                            subs.cd(dirv3 & "key/")

                            ' OpenOrCreate does not truncate, so writing starts at the beginning
                            ' of any existing file.
                            Dim fs As New IO.FileStream(dirv3 & "key/buttons_enable.txt", IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                            Dim sr5 As New StreamWriter(fs)




                            sr5.WriteLine(code)

                            ' Closing the writer also closes fs, so the next Close has no further
                            ' effect.
                            sr5.Close()
                            fs.Close()
                        Else
                            MsgBox("Key not accepted")
                            code = ""
                            CheckBox2.Checked = False
                        End If
                    Else
                        MsgBox("Key not accepted")
                        CheckBox2.Checked = False
                        code = ""

                    End If

                Else
                    CheckBox2.Checked = False
                    code = ""

                End If
            End If
        End If


    End Sub
    Private Sub Buttonhead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonhead.Click
        ' Searches child controls recursively; if none match, Controls2(0) throws, and a
        ' non-Button match fails the cast.
        Dim Controls2() As Control = Me.Controls.Find("Button" & main_button_id, True)
        CType(Controls2(0), Button).PerformClick()
    End Sub

End Class

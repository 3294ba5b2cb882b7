' Routes secondary controls on the dts1 form to its main button handlers and builds a detail URL
' to open in the browser. Most link labels and buttons pass their sender and event arguments
' straight to an existing ButtonX_Click handler, so both paths run the same code. Two of the
' buttons set chkbox_enc one way or the other before calling the shared save handler. LinkLabel1
' reads the value controls from tlp_detail and numbers them as query fields. It then renumbers
' some fields according to online_app_id and hands the finished URL to subs.start_file.
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.OracleClient
Imports System.Math
Imports System.Security.Cryptography

Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the app_id query field and selects the renumbering case in LinkLabel1_LinkClicked.
    ''' It is held as text but compared there with numeric Case values, so "07" matches Case 7 and
    ''' text that is not a number fails that conversion and throws.
    ''' </summary>
    Public online_app_id As String

    ''' <summary>
    ''' Each link label forwards its own sender and e unchanged, so the button handler it calls sees
    ''' the link label, not the button, as sender.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        ButtonEmail_Click(sender, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ButtonDelete_Click(sender, e)
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ButtonPrint_Click(sender, e)
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        ButtonAllData_Click(sender, e)
    End Sub


    ''' <summary>
    ''' CheckBox2 reuses CheckBox1's handler and passes itself as sender.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        CheckBox1_CheckedChanged(sender, e)
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub


    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub SplitContainer4_Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer4.Paint

    End Sub

    Private Sub SplitContainer3_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer3.Paint

    End Sub

  
    ''' <summary>
    ''' chkbox_enc is cleared before the shared save handler runs, so the save starts with the box
    ''' already unchecked. The box stays unchecked afterwards, and if its state changed, its
    ''' CheckedChanged event fires before the save.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        chkbox_enc.Checked = False
        ButtonSave_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Same path as Button5 but with chkbox_enc set, so the two buttons pick the box state for the
    ''' save without the user touching it.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        chkbox_enc.Checked = True
        ButtonSave_Click(sender, e)
    End Sub


    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        ButtonReset_Click(sender, e)
    End Sub

    Private Sub LinkLabel9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        ButtonCopy_Click(sender, e)
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ButtonAttach_Click(sender, e)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ButtonGo_Click(sender, e)
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so this handler does not return until maxlimit closes.
    ''' </summary>
    Private Sub BuyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyToolStripMenuItem.Click
        maxlimit.ShowDialog()
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The site receives the values as numbered query fields, with src and app_id fixed ahead
        ' of them. subs.start_file passes the URL to the shell, so it opens in the default browser.
        Dim url_string As String = "http://www.GardeDex.com?src=download_detail&app_id=" & online_app_id
        ' Gives each pair its field number, always i / 2 + 1: controls 0 and 1 become v1, and
        ' controls 2 and 3 become v2.
        Dim start_counter As Integer = 1
        ' Rows are label/value control pairs taken in order, so the count must be even or Item(i +
        ' 1) runs past the end. Three pairs with values a, b and c give "&v1=a&v2=b&v3=c"; each
        ' value is escaped, so "a & b" goes as "a%20%26%20b".
        For i As Integer = 0 To tlp_detail.Controls.Count - 1 Step 2
            ' Only the value control's Text is sent; the label at index i is skipped. Numbering
            ' follows the order of tlp_detail.Controls, not grid position, so reordering the
            ' controls changes which value gets which number.
            url_string = url_string & "&v" & start_counter & "=" & Uri.EscapeDataString(tlp_detail.Controls.Item(i + 1).Text)
            start_counter = start_counter + 1
        Next
        ' The fragment is added before the renumbering, but it has no "v" followed by a digit, so
        ' the Replace calls below never touch it.
        url_string = url_string & "#online"

        ' Moves selected fields into the slots numbered 13 to 15 by plain text replacement over
        ' the whole URL. Ids with no Case, such as 1, 8, 14, 21 or 49, keep the numbering the loop
        ' produced.
        Select Case online_app_id
            Case 2
                ' The order is descending on purpose. v14 moves to v15 before v13 takes its name,
                ' then v12 moves to v13, so v12, v13 and v14 end as v13, v14 and v15. Done
                ' ascending, v12 would become v13 and then v14, along with the old v13. Case 9
                ' uses the same chain.
                url_string = url_string.Replace("v14", "v15").Replace("v13", "v14").Replace("v12", "v13")
            Case 3
                ' Only v11 moves. With twelve pairs, the URL then carries v1 to v10, v12 and v13.
                url_string = url_string.Replace("v11", "v13")
            Case 4
                url_string = url_string.Replace("v11", "v13")
            Case 5
                ' With nine pairs, the last two values go out as v13 and v14 instead of v8 and v9.
                url_string = url_string.Replace("v8", "v13").Replace("v9", "v14")
            Case 6
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 7
                url_string = url_string.Replace("v9", "v13").Replace("v10", "v14")
            Case 9
                url_string = url_string.Replace("v14", "v15").Replace("v13", "v14").Replace("v12", "v13")
            Case 10
                url_string = url_string.Replace("v9", "v13").Replace("v10", "v14")
            Case 11
                url_string = url_string.Replace("v8", "v13").Replace("v9", "v14").Replace("v10", "v15")
            Case 12
                url_string = url_string.Replace("v8", "v13").Replace("v9", "v14").Replace("v10", "v15")
            Case 13
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 15
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 16
                url_string = url_string.Replace("v7", "v13").Replace("v8", "v14")
            Case 17
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 18
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 19
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 20
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 22
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14").Replace("v12", "v15")
            Case 23
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 24
                url_string = url_string.Replace("v9", "v13").Replace("v10", "v14")
            Case 25
                ' Descending chain one slot lower than Case 2: v13 leaves first, then v12, so v11,
                ' v12 and v13 end as v13, v14 and v15. Cases 25 to 33 and 68 share this chain.
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 26
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 27
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 28
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 29
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 30
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 31
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 32
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 33
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")
            Case 34
                url_string = url_string.Replace("v9", "v13").Replace("v10", "v14")
            Case 35
                url_string = url_string.Replace("v9", "v13").Replace("v10", "v14")
            Case 36
                ' Moves v6 to v8 up to v13 to v15. With eight pairs, the URL then holds v1 to v5
                ' followed by v13 to v15.
                url_string = url_string.Replace("v6", "v13").Replace("v7", "v14").Replace("v8", "v15")
            Case 37
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 38
                url_string = url_string.Replace("v6", "v13").Replace("v7", "v14").Replace("v8", "v15")
            Case 39
                url_string = url_string.Replace("v10", "v13")
            Case 40
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 41
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 42
                url_string = url_string.Replace("v8", "v13").Replace("v9", "v14")
            Case 43
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 44
                url_string = url_string.Replace("v10", "v13").Replace("v11", "v14")
            Case 45
                url_string = url_string.Replace("v11", "v13").Replace("v12", "v14")
            Case 46
                url_string = url_string.Replace("v6", "v13")
            Case 47
                url_string = url_string.Replace("v8", "v13")
            Case 48
                url_string = url_string.Replace("v7", "v13").Replace("v8", "v14").Replace("v9", "v15")
            Case 65
                url_string = url_string.Replace("v5", "v13").Replace("v6", "v14")
            Case 66
                url_string = url_string.Replace("v7", "v13").Replace("v8", "v14")
            Case 67
                ' Descending again: v13 becomes v14 before v12 takes the name v13, so the two
                ' fields never merge.
                url_string = url_string.Replace("v13", "v14").Replace("v12", "v13")
            Case 68
                url_string = url_string.Replace("v13", "v15").Replace("v12", "v14").Replace("v11", "v13")

        End Select


        ' Runs only after the Select, so the browser receives the renumbered fields along with the
        ' fragment.
        subs.start_file(url_string)
    End Sub

End Class

' Manages a monthly budget form in which each spending or saving category is an empty file named
' "description___amount.xml", so the file name alone holds the data. load_list_exp reads both
' folders, fills the two lists and the totals labels, and every edit, add, delete or copy handler
' rewrites the file names and then calls it again to refresh. Saving edits also rewrite a matching
' file in the accumulated savings folder so that the running total follows the change to this
' month's amount. Folder paths, income and the selected month come from shared members of
' S2S_main.
Imports System.Xml
Imports System.IO
Imports System.Text.RegularExpressions

Public Class S2s_allocate

    ''' <summary>
    ''' Fills the lists before clearing the new-month flag on S2S_main, so the flag is reset only
    ''' once the form has been opened.
    ''' </summary>
    Private Sub allocate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load_list_exp()
        If S2S_main.new_month Then S2S_main.new_month = False
    End Sub

    ''' <summary>
    ''' Parses every spending and saving file name into a list row and sums the amounts. Unallocated
    ''' income is income minus both sums. For example, income 5000, spending 1250 and saving 500
    ''' show 3,250 unallocated, spending at 25 % and saving at 10 %.
    ''' </summary>
    Private Sub load_list_exp()
        Dim amount_allocated_ex As Integer = 0
        Dim amount_allocated_sa As Integer = 0

        ListView1.Columns.Clear()
        ListView1.Items.Clear()

        ListView1.View = View.Details
        ListView1.AllowColumnReorder = True

        ListView1.Columns.Add("Description", 265, HorizontalAlignment.Left)
        ListView1.Columns.Add("Budget Spending", 100, HorizontalAlignment.Left)

        ' populate listview1 and 2
        Dim dir_info_exp As New DirectoryInfo(S2S_main.data1_dir_spending)
        Dim dir_info_sav As DirectoryInfo
        Dim file1 As FileInfo
        Dim file_sav As FileInfo
        Dim file3 As FileInfo()
        For Each file1 In dir_info_exp.GetFiles("*.xml")
            ' The text before "___" is the description, and the text between "___" and ".xml" is
            ' the amount. A name such as "Rent___900.xml" gives the row "Rent" with 900.
            Dim item As ListViewItem = ListView1.Items.Add(file1.Name.Substring(0, file1.Name.IndexOf("___")))
            item.BackColor = Color.LightCyan
            item.SubItems.Add(file1.Name.Substring(file1.Name.IndexOf("___") + 3).Substring(0, file1.Name.Substring(file1.Name.IndexOf("___") + 3).IndexOf(".xml")))
            ' CInt fails on a name whose amount part is not numeric, so every file in the folder
            ' must follow the naming scheme.
            amount_allocated_ex = amount_allocated_ex + CInt(file1.Name.Substring(file1.Name.IndexOf("___") + 3).Substring(0, file1.Name.Substring(file1.Name.IndexOf("___") + 3).IndexOf(".xml")))
        Next

        ListView2.Columns.Clear()
        ListView2.Items.Clear()

        ListView2.View = View.Details
        ListView2.AllowColumnReorder = True

        ListView2.Columns.Add("Description", 215, HorizontalAlignment.Left)
        ListView2.Columns.Add("This month Saving", 150, HorizontalAlignment.Left)

        dir_info_sav = New DirectoryInfo(S2S_main.data1_dir_saving)
        file3 = dir_info_sav.GetFiles("*.xml")
        For Each file_sav In file3
            Dim item2 As ListViewItem = ListView2.Items.Add(desc(file_sav.Name))
            item2.BackColor = Color.LightGreen
            item2.SubItems.Add(amt(file_sav.Name))
            ' Unlike the spending loop, this one parses the name through the desc and amt helpers,
            ' which give the same split.
            amount_allocated_sa = amount_allocated_sa + CInt(amt(file_sav.Name))
        Next
        Labelun.Text = Format(S2S_main.total_income - amount_allocated_sa - amount_allocated_ex, "###,##0")
        ' The percentages are shown only for a positive income, which keeps the division from
        ' running with a zero divisor. CInt rounds the percentage to a whole number.
        If S2S_main.total_income > 0 Then
            Labelsp.Text = Format(amount_allocated_ex, "###,##0") & " (" & CInt(amount_allocated_ex * 100 / S2S_main.total_income) & " % of Income)"
            Labelsa.Text = Format(amount_allocated_sa, "###,##0") & " (" & CInt(amount_allocated_sa * 100 / S2S_main.total_income) & " % of Income)"
        Else
            Labelsp.Text = Format(amount_allocated_ex, "###,##0")
            Labelsa.Text = Format(amount_allocated_sa, "###,##0")
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Every character other than an ASCII letter or digit is replaced by a space, so "Car/Gas"
        ' is stored as "Car Gas". This keeps the description usable both as a file name and as a
        ' GetFiles pattern.
        Dim rgx1 As New Regex("[^A-Za-z0-9]")
        Dim count_descriptions As Integer
        Dim newname1 As String = ""
        Dim filephy As StreamWriter
        newname1 = InputBox("Enter Description:")
        If newname1 > "" Then
            Dim dir_info1 As New DirectoryInfo(S2S_main.data1_dir_spending)
            Dim file6 As FileInfo()
            ' The wildcard matches any amount, so a description counts as a duplicate whatever its
            ' current budget is.
            file6 = dir_info1.GetFiles(rgx1.Replace(newname1, " ") & "___" & "*.xml")
            count_descriptions = file6.Count()
            If count_descriptions > 0 Then
                MsgBox("This description already exists")
            Else
                ' The new category starts with amount 0. The StreamWriter is opened and closed
                ' only to create the empty file. The path is formed by plain concatenation, so the
                ' folder setting has to end with a separator.
                filephy = New StreamWriter(S2S_main.data1_dir_spending & rgx1.Replace(newname1, " ") & "___" & "0" & ".xml")
                filephy.Close()
                Me.load_list_exp()
            End If
        Else
            MsgBox("No item added")
        End If
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim input_value As String = ""
        Dim filephy As StreamWriter
        Dim count_descriptions As Integer

        ' The focused row's description is used as the prompt title. An empty reply, such as after
        ' Cancel, does nothing.
        input_value = InputBox("New Budget Amount", ListView1.FocusedItem.SubItems(0).Text)
        If input_value > "" Then
            If IsNumeric(input_value) Then


                ' IsNumeric accepts decimals, and CInt then rounds them, so "12.6" is stored as
                ' 13.
                input_value = CInt(input_value)
                Dim pathl As String = S2S_main.data1_dir_spending
                Dim di As DirectoryInfo = New DirectoryInfo(pathl)
                Dim file1 As FileInfo()
                file1 = di.GetFiles(ListView1.FocusedItem.SubItems(0).Text & "___" & "*.xml")

                count_descriptions = file1.Count()
                If count_descriptions > 0 Then
                    ' The amount lives in the file name, so changing it means deleting the old
                    ' file and creating a new one under the new name.
                    File.Delete(pathl & file1(0).Name)
                    filephy = New StreamWriter(pathl & ListView1.FocusedItem.SubItems(0).Text & "___" & CInt(input_value) & ".xml")
                    filephy.Close()
                    load_list_exp()
                End If
            Else
                MsgBox("Amount should be numeric with no decimal places")
            End If
        End If
    End Sub

    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick
        Dim input_value As String = ""
        Dim filephy As StreamWriter
        Dim count_descriptions As Integer

        ' Editing a saving changes both this month's file and the accumulated file for the same
        ' description.
        input_value = InputBox("New Saving Amount", ListView2.FocusedItem.SubItems(0).Text)
        If input_value > "" Then
            If IsNumeric(input_value) Then


                input_value = CInt(input_value)
                Dim pathl As String = S2S_main.data1_dir_saving
                Dim di As DirectoryInfo = New DirectoryInfo(pathl)
                Dim file1 As FileInfo()
                file1 = di.GetFiles(ListView2.FocusedItem.SubItems(0).Text & "___" & "*.xml")
                Dim from_saving_file As String
                count_descriptions = file1.Count()
                If count_descriptions > 0 Then
                    ' The old monthly amount is kept before the file is replaced, because the
                    ' accumulated total must have it taken back out. When no monthly file is
                    ' found, 0 is used instead.
                    from_saving_file = CInt(file1(0).Name.Substring(file1(0).Name.IndexOf("___") + 3).Substring(0, file1(0).Name.Substring(file1(0).Name.IndexOf("___") + 3).IndexOf(".xml")))
                    File.Delete(pathl & file1(0).Name)
                    filephy = New StreamWriter(pathl & ListView2.FocusedItem.SubItems(0).Text & "___" & CInt(input_value) & ".xml")
                    filephy.Close()
                Else
                    from_saving_file = 0
                End If

                'check accumulated savings and subtract this months savings
                pathl = S2S_main.data1_dir_saving_acc
                Dim di1 As DirectoryInfo = New DirectoryInfo(pathl)
                Dim file2 As FileInfo()
                file2 = di1.GetFiles(ListView2.FocusedItem.SubItems(0).Text & "___" & "*.xml")
                Dim from_saving_acc_file As Integer
                count_descriptions = file2.Count()
                If count_descriptions > 0 Then
                    ' The accumulated amount is read from its file name in the same way as the
                    ' monthly amount.
                    from_saving_acc_file = CInt(file2(0).Name.Substring(file2(0).Name.IndexOf("___") + 3).Substring(0, file2(0).Name.Substring(file2(0).Name.IndexOf("___") + 3).IndexOf(".xml"))) 'last month acc amount
                    File.Delete(pathl & file2(0).Name)
                    ' + and - bind tighter than &, so the new total is computed before it is put
                    ' into the name. It equals the new amount plus the old total minus the old
                    ' monthly amount. For example, a total of 500 with a monthly amount of 100
                    ' changed to 150 becomes 550.
                    filephy = New StreamWriter(pathl & ListView2.FocusedItem.SubItems(0).Text & "___" & CInt(input_value) + CInt(from_saving_acc_file) - from_saving_file & ".xml")
                    filephy.Close()
                Else
                    ' When no accumulated file exists yet, the new monthly amount starts the
                    ' accumulated total.
                    filephy = New StreamWriter(pathl & ListView2.FocusedItem.SubItems(0).Text & "___" & CInt(input_value) & ".xml")
                    filephy.Close()

                End If

                Me.load_list_exp()
            Else
                MsgBox("Amount should be numeric with no decimal places")
            End If
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim rgx1 As New Regex("[^A-Za-z0-9]")
        Dim count_descriptions As Integer
        Dim newname1 As String = ""
        Dim filephy As StreamWriter
        newname1 = InputBox("Enter Description:")
        If newname1 > "" Then
            Dim dir_info1 As New DirectoryInfo(S2S_main.data1_dir_saving)
            Dim file6 As FileInfo()
            ' Works the same way as adding a spending category, but targets the saving folder. The
            ' accumulated file is only created when an amount is first set.
            file6 = dir_info1.GetFiles(rgx1.Replace(newname1, " ") & "___" & "*.xml")
            count_descriptions = file6.Count()
            If count_descriptions > 0 Then
                MsgBox("This description already exists")
            Else
                filephy = New StreamWriter(S2S_main.data1_dir_saving & rgx1.Replace(newname1, " ") & "___" & "0" & ".xml")
                filephy.Close()
                Me.load_list_exp()
            End If
        Else
            MsgBox("No item added")
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        If Not ListView1.FocusedItem Is Nothing Then
            If MsgBox("Delete " & ListView1.FocusedItem.SubItems(0).Text & ", Yes to confirm", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The file name is rebuilt from the two columns of the row. This relies on the
                ' displayed amount text matching the name exactly as load_list_exp parsed it.
                Dim fname As String = ListView1.FocusedItem.SubItems(0).Text & "___" & ListView1.FocusedItem.SubItems(1).Text & ".xml"
                File.Delete(S2S_main.data1_dir_spending & fname)
                Dim fnametxt As String = ListView1.FocusedItem.SubItems(0).Text & "___" & ListView1.FocusedItem.SubItems(1).Text & ".txt"
                ' A .txt file with the same base name is removed as well if one exists, so that it
                ' is not left orphaned.
                If File.Exists(S2S_main.data1_dir_spending & fnametxt) Then
                    File.Delete(S2S_main.data1_dir_spending & fnametxt)
                End If
                Me.load_list_exp()
            End If
        Else
            MsgBox("Select an item below and click delete again")
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        If Not ListView2.FocusedItem Is Nothing Then
            ' Deletion is refused unless the amount is 0. Setting the amount to 0 through the
            ' double-click first takes this month's amount back out of the accumulated total.
            If CInt(ListView2.FocusedItem.SubItems(1).Text) = 0 Then
                If MsgBox("Delete " & ListView2.FocusedItem.SubItems(0).Text & ", Yes to confirm", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim fname As String = ListView2.FocusedItem.SubItems(0).Text & "___" & ListView2.FocusedItem.SubItems(1).Text & ".xml"
                    File.Delete(S2S_main.data1_dir_saving & fname)
                    Me.load_list_exp()
                End If
            Else
                MsgBox("To delete, Set amount to 0 by clicking on the line item and try again")
            End If
        Else
            MsgBox("Select an item below and click delete again")
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Extracts the amount between "___" and ".xml" and returns it as a string after going through
    ''' CInt. "Bonus___250.xml" gives "250". The untyped parameter makes these calls late-bound.
    ''' </summary>
    Private Function amt(ByVal str) As String
        Return CInt(str.Substring(str.IndexOf("___") + 3).Substring(0, str.Substring(str.IndexOf("___") + 3).IndexOf(".xml")))
    End Function

    ''' <summary>
    ''' Returns everything before the first "___". A name without "___" makes IndexOf return -1, and
    ''' Substring then fails.
    ''' </summary>
    Private Function desc(ByVal str) As String
        Return str.Substring(0, str.IndexOf("___"))
    End Function

    ''' <summary>
    ''' Builds an HTML report from the current labels and list rows, with spending and savings in
    ''' side-by-side tables. It writes the report to print_budget.html in the base data folder and
    ''' passes that path to subs.start_file. The values are written into the markup without
    ''' escaping.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        Dim w As String = ""
        Dim filephy As StreamWriter

        w = w & "<html><head><title>Save2Spend by EvraNo LLC: Budget for " & S2S_main.sel_month & "/" & _
         S2S_main.sel_year & "</title></head><body>"
        w = w & "<table border=0><tr><td><b>Save2Spend by EvraNo LLC: Budget for " & S2S_main.sel_month & "/" & _
         S2S_main.sel_year & "         Income: " & S2S_main.Labeli.Text & "</b></br></td></tr></table>"
        w = w & "<table border=1><tr><td valign=top><table border=0><tr><td colspan=2><b>Spending:" & Labelsp.Text & "</b></br></td></tr>"
        For Each colitem As ListViewItem In ListView1.Items
            w = w & "<tr><td>" & colitem.Text & "</td>"
            w = w & "<td>" & colitem.SubItems(1).Text & "</td></tr>"
        Next
        w = w & "</table></td><td  valign=top>"
        w = w & "<table><tr><td colspan=2><b>Savings:" & Labelsa.Text & "</b></br></td></tr>"
        For Each colitem As ListViewItem In ListView2.Items
            w = w & "<tr><td>" & colitem.Text & "</td>"
            w = w & "<td>" & colitem.SubItems(1).Text & "</td></tr>"
        Next
        w = w & "</table></td></tr></table><br><br>Copyright EvraNo LLC <a href=""http://www.EvraNo.example"">" & "http://www.EvraNo.example" & "</a></body></html>"
        filephy = New StreamWriter(S2S_main.data1_dir_base & "print_budget.html")
        filephy.Write(w)
        filephy.Close()
        subs.start_file(S2S_main.data1_dir_base & "print_budget.html")
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        copy_categories()
    End Sub

    ''' <summary>
    ''' Replaces this month's categories with last month's. The folder name for last month is the
    ''' year followed by the month number without zero padding. Month 3 of year Y gives Y &amp; "2".
    ''' Month 1 gives (Y - 1) &amp; "12".
    ''' </summary>
    Private Sub copy_categories()
        Dim last_month As String
        Dim filephy As StreamWriter
        Dim overwrite_cat As Boolean

        If CInt(S2S_main.sel_month) = 1 Then
            last_month = CInt(S2S_main.sel_year) - 1 & "12"
        Else
            last_month = S2S_main.sel_year & CInt(S2S_main.sel_month) - 1
        End If

        ' Any existing file in either folder, not only .xml files, triggers the overwrite prompt.
        ' With both folders empty, the copy goes ahead without asking.
        If System.IO.Directory.GetFiles(S2S_main.data1_dir_spending).Length > 0 Or _
          System.IO.Directory.GetFiles(S2S_main.data1_dir_saving).Length > 0 Then
            If MsgBox("Categories already exist, Overwrite with last months descriptions and budget numbers?", _
                       MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                overwrite_cat = True
            Else
                overwrite_cat = False
            End If
        Else
            overwrite_cat = True
        End If

        If overwrite_cat = True Then
            ' Nothing is deleted unless last month's folder exists, so a missing previous month
            ' leaves the current data untouched.
            If IO.Directory.Exists(S2S_main.data1_dir_base & last_month) Then
                ' delete all files in spending folder
                For Each foundFile As String In Directory.GetFiles(S2S_main.data1_dir_spending)
                    File.Delete(foundFile)
                Next

                Dim dir_info_exp As New DirectoryInfo(S2S_main.data1_dir_base & last_month & "/spending/")
                Dim file1 As FileInfo
                For Each file1 In dir_info_exp.GetFiles("*.xml")
                    ' Spending categories are copied together with their budget amounts. The
                    ' overwrite flag covers a target that already exists.
                    File.Copy(S2S_main.data1_dir_base & last_month & "/spending/" & file1.Name, S2S_main.data1_dir_spending & file1.Name, True)
                Next

                ' delete all files in saving folder, this month's amounts taken out of the totals first
                S2S_main.clear_saving()
                ' clear_saving is called before the saving files are deleted, because the amounts
                ' it needs to take out are only held in these file names.
                For Each foundFile As String In Directory.GetFiles(S2S_main.data1_dir_saving)
                    File.Delete(foundFile)
                Next

                Dim dir_info_sav As New DirectoryInfo(S2S_main.data1_dir_base & last_month & "/saving/")
                For Each file_sav As FileInfo In dir_info_sav.GetFiles("*.xml")
                    ' Only the descriptions are carried over. Each saving restarts at 0, so the
                    ' accumulated totals are not counted twice.
                    filephy = New StreamWriter(S2S_main.data1_dir_saving & desc(file_sav.Name) & "___" & "0" & ".xml")
                    filephy.Close()
                Next

                Me.load_list_exp()
                MsgBox("All budget data from previous month has been copied. Savings amounts have been reset to 0")


            Else
                MsgBox("Previous month budget doesn't exist")
            End If
        End If
    End Sub

    Private Sub LinkLabel8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        ' The help form is shown modally, so this form waits until the help is closed.
        S2S_help.ShowDialog()
    End Sub
End Class

' Sets up the selected month's category folders when the user confirms. With the checkbox ticked,
' it fills the spending and saving folders from the previous month's folder or, if that folder is
' missing, from a fixed set of default categories. Each category is an empty .xml file whose name
' carries both the description and the budget amount as Description___Amount.xml, so desc and amt
' recover the two parts from a file name. Every saving category copied forward also adds its
' amount to a matching running-total file in the saving_acc folder. Both the button and the link
' close the form afterwards.
Imports System.IO

Public Class S2S_new_month2
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim clear_existing_cat_file As Boolean
        Dim lastmonth As String
        ' Builds the previous month's folder name from S2S_main's selected year and month: month 1
        ' of year Y gives Y-1 followed by "12", while month 7 gives the year followed by "6", with
        ' the month number appended as is and not padded.
        If CInt(S2S_main.sel_month) = 1 Then
            lastmonth = CInt(S2S_main.sel_year) - 1 & "12"
        Else
            lastmonth = S2S_main.sel_year & CInt(S2S_main.sel_month) - 1

        End If

        '' Copy Category List and budget amounts from last months file

        If Me.CheckBox1.Checked Then
            ' Files in either folder count as existing categories. Only a Yes answer lets the copy
            ' below run, while No leaves both folders untouched and just closes the form.
            If Directory.GetFiles(S2S_main.data1_dir_spending).Length > 0 Or Directory.GetFiles(S2S_main.data1_dir_saving).Length > 0 Then
                If MsgBox("Categories already exist, Overwrite with last months descriptions and budget numbers?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    clear_existing_cat_file = True

                    ' The spending and saving files are deleted here; the saving amounts are
                    ' taken out of the running totals, which the copy below adds them to again.
                    For Each f As String In Directory.GetFiles(S2S_main.data1_dir_spending)
                        File.Delete(f)
                    Next
                    S2S_main.clear_saving()
                Else
                    clear_existing_cat_file = False
                End If
            Else
                ' Both folders are empty, so nothing needs clearing before the copy.
                clear_existing_cat_file = True
            End If
            If clear_existing_cat_file Then
                If Directory.Exists(S2S_main.data1_dir_base & lastmonth) Then
                    Dim di As New IO.DirectoryInfo(S2S_main.data1_dir_base & lastmonth & "/spending/")
                    Dim aryFi As IO.FileInfo() = di.GetFiles("*.xml")
                    Dim fi As IO.FileInfo

                    For Each fi In aryFi
                        ' Overwrite is set, so a file of the same name already in the current
                        ' month's folder is replaced instead of raising an error.
                        File.Copy(S2S_main.data1_dir_base & lastmonth & "/spending/" & fi.Name, S2S_main.data1_dir_spending & fi.Name, True)
                    Next

                    Dim di1 As New IO.DirectoryInfo(S2S_main.data1_dir_base & lastmonth & "/saving/")
                    Dim aryFi1 As IO.FileInfo() = di1.GetFiles("*.xml")
                    Dim fi1 As IO.FileInfo

                    For Each fi1 In aryFi1
                        File.Copy(S2S_main.data1_dir_base & lastmonth & "/saving/" & fi1.Name, S2S_main.data1_dir_saving & fi1.Name, True)

                        '''''' Check if fi1 already exists in saving_acc
                        Dim tmpI As Integer
                        ' This is last month's budget for this saving category, read from its file
                        ' name, so "Travel Savings___100.xml" gives 100.
                        tmpI = amt(fi1.Name)

                        Dim di2 As New IO.DirectoryInfo(S2S_main.data1_dir_saving_acc)
                        ' Looks up the running-total file for the same description; the wildcard
                        ' matches whatever amount follows the separator.
                        Dim aryFi2 As IO.FileInfo() = di2.GetFiles(desc(fi1.Name) & "___*.xml")

                        ' Only the first match is used. Its total is read, the old file is deleted
                        ' and a new empty file is written whose name holds the sum, so a total of
                        ' 300 plus 100 becomes Travel Savings___400.xml. Without a match, the
                        ' total starts at this month's amount.
                        If aryFi2.Count > 0 Then
                            Dim tmrI2 As Integer
                            tmrI2 = amt(aryFi2(0).Name)
                            File.Delete(S2S_main.data1_dir_saving_acc & aryFi2(0).Name)

                            Dim sw9 As New StreamWriter(S2S_main.data1_dir_saving_acc & desc(fi1.Name) & "___" & tmpI + tmrI2 & ".xml")
                            sw9.Close()

                        Else
                            ''''File doesn't exist in saving_acc, create it
                            Dim sw9 As New StreamWriter(S2S_main.data1_dir_saving_acc & desc(fi1.Name) & "___" & tmpI & ".xml")
                            sw9.Close()

                        End If

                    Next
                Else
                    ' The defaults below all carry amount 0 in their names, with spending and
                    ' saving categories going to their separate folders; saving_acc is not touched
                    ' on this path.
                    MsgBox("Previous month doesn't exist, Copying default Categories")


                    '' '' After deleting existing xml files create default categories

                    Dim sw As New StreamWriter(S2S_main.data1_dir_spending & "Mortgage_Rent___0.xml")
                    sw.Close()

                    Dim sw1 As New StreamWriter(S2S_main.data1_dir_spending & "Car Payments___0.xml")
                    sw1.Close()

                    Dim sw2 As New StreamWriter(S2S_main.data1_dir_spending & "Loan Payments___0.xml")
                    sw2.Close()

                    Dim sw3 As New StreamWriter(S2S_main.data1_dir_spending & "Groceries___0.xml")
                    sw3.Close()

                    Dim sw4 As New StreamWriter(S2S_main.data1_dir_spending & "Electric Bill___0.xml")
                    sw4.Close()

                    Dim sw5 As New StreamWriter(S2S_main.data1_dir_spending & "Gas Bill___0.xml")
                    sw5.Close()

                    Dim sw6 As New StreamWriter(S2S_main.data1_dir_spending & "Water Bill___0.xml")
                    sw6.Close()

                    Dim sw7 As New StreamWriter(S2S_main.data1_dir_spending & "Phone Bill___0.xml")
                    sw7.Close()

                    Dim sw8 As New StreamWriter(S2S_main.data1_dir_spending & "Eat Out___0.xml")
                    sw8.Close()

                    Dim sw9 As New StreamWriter(S2S_main.data1_dir_spending & "Entertainment___0.xml")
                    sw9.Close()

                    Dim sw10 As New StreamWriter(S2S_main.data1_dir_spending & "Shopping - Clothes___0.xml")
                    sw10.Close()

                    Dim sw11 As New StreamWriter(S2S_main.data1_dir_spending & "Shopping - Misc___0.xml")
                    sw11.Close()

                    Dim sw12 As New StreamWriter(S2S_main.data1_dir_spending & "Other___0.xml")
                    sw12.Close()

                    Dim sw13 As New StreamWriter(S2S_main.data1_dir_spending & "Cable___0.xml")
                    sw13.Close()

                    Dim sw14 As New StreamWriter(S2S_main.data1_dir_spending & "Insurance___0.xml")
                    sw14.Close()

                    Dim sw20 As New StreamWriter(S2S_main.data1_dir_saving & "Savings for Emergencies___0.xml")
                    sw20.Close()

                    Dim sw21 As New StreamWriter(S2S_main.data1_dir_saving & "Travel Savings___0.xml")
                    sw21.Close()

                    Dim sw22 As New StreamWriter(S2S_main.data1_dir_saving & "Saving to buy a car___0.xml")
                    sw22.Close()

                    Dim sw23 As New StreamWriter(S2S_main.data1_dir_saving & "Saving for a home downpayment___0.xml")
                    sw23.Close()

                    Dim sw24 As New StreamWriter(S2S_main.data1_dir_saving & "Saving for Education___0.xml")
                    sw24.Close()

                    Dim sw25 As New StreamWriter(S2S_main.data1_dir_saving & "Saving for a special item___0.xml")
                    sw25.Close()

                    Dim sw26 As New StreamWriter(S2S_main.data1_dir_saving & "Saving for Holiday spending___0.xml")
                    sw26.Close()

                    Dim sw27 As New StreamWriter(S2S_main.data1_dir_saving & "Saving for future___0.xml")
                    sw27.Close()

                    Dim sw28 As New StreamWriter(S2S_main.data1_dir_saving & "Other Savings___0.xml")
                    sw28.Close()

                End If
            End If
        End If

        ' Reached on every path, including when the checkbox is clear or the overwrite is
        ' declined.
        Me.Close()


    End Sub

    ''' <summary>
    ''' Takes the text between the first "___" and the following ".xml" and returns it as an Integer
    ''' through an implicit conversion, since str is late-bound as Object, so "Groceries___250.xml"
    ''' yields 250. A name lacking ".xml" after that point makes Substring throw.
    ''' </summary>
    Private Function amt(ByVal str As Object) As Integer
        '' Parses the file string to Fetch the amount ($) given for this file entry
        Return str.Substring(str.IndexOf("___") + 3).Substring(0, str.Substring(str.IndexOf("___") + 3).IndexOf(".xml"))
    End Function

    ''' <summary>
    ''' Returns everything before the first "___", so a description that itself contains "___" is
    ''' cut at that point. A name with no separator makes Substring throw.
    ''' </summary>
    Private Function desc(ByVal str As Object) As String
        '' Parses the file string to Fetch the description of this Category
        Return str.Substring(0, str.IndexOf("___"))

    End Function

    ''' <summary>
    ''' Closes without creating or copying any categories.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Me.Close()
    End Sub

    Private Sub S2S_new_month2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Pressing Enter on the form runs Button1_Click.
        Me.AcceptButton = Me.Button1
    End Sub
End Class

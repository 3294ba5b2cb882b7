''' <summary>
''' The Save2Spend budget's main window. It keeps the month shown and the folders of that month,
''' which S2S_new_month2 and S2s_allocate read. Month folders are named year and month unpadded
''' ("20243" for March 2024), as those forms build the previous month's name.
''' </summary>
Public Class S2S_main
    Public data1_dir_base As String
    Public sel_year As String
    Public sel_month As String
    Public data1_dir_spending As String
    Public data1_dir_saving As String
    Public data1_dir_saving_acc As String
    Public new_month As Boolean
    Public total_income As Integer

    Private Sub S2S_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        data1_dir_base = Applist.dir & "Save2Spend by EvraNo LLC/"
        If ComboBox2.Items.Count = 0 Then
            For y As Integer = Today.Year - 10 To Today.Year + 1
                ComboBox2.Items.Add(y.ToString)
            Next
        End If
        ComboBox1.SelectedItem = Today.Month.ToString
        ComboBox2.SelectedItem = Today.Year.ToString
        set_month()
    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged
        If ComboBox1.Text > "" And ComboBox2.Text > "" Then set_month()
    End Sub

    ''' <summary>
    ''' Points the folders at the chosen month, which are made only when its budget is opened;
    ''' new_month tells that the month has no budget lines yet. Choosing the month already shown
    ''' changes nothing.
    ''' </summary>
    Private Sub set_month()
        If sel_month = ComboBox1.Text And sel_year = ComboBox2.Text Then Exit Sub
        sel_month = ComboBox1.Text
        sel_year = ComboBox2.Text
        data1_dir_spending = data1_dir_base & sel_year & sel_month & "/spending/"
        data1_dir_saving = data1_dir_base & sel_year & sel_month & "/saving/"
        data1_dir_saving_acc = data1_dir_base & "saving_acc/"
        new_month = Not IO.Directory.Exists(data1_dir_spending) OrElse IO.Directory.GetFiles(data1_dir_spending).Length = 0 And IO.Directory.GetFiles(data1_dir_saving).Length = 0
        total_income = 0
        If IO.Directory.Exists(data1_dir_base & "income/") Then
            For Each income_file As IO.FileInfo In New IO.DirectoryInfo(data1_dir_base & "income/").GetFiles(sel_year & sel_month & "___*.xml")
                total_income = CInt(Split(IO.Path.GetFileNameWithoutExtension(income_file.Name), "___")(1))
            Next
        End If
        Labeli.Text = Format(total_income, "###,##0")
    End Sub

    ''' <summary>
    ''' Deletes the month's saving lines and takes each line's amount back out of its running total
    ''' in saving_acc, so that the lines written again for the month are counted there only once.
    ''' </summary>
    Public Sub clear_saving()
        For Each saving_file As IO.FileInfo In New IO.DirectoryInfo(data1_dir_saving).GetFiles("*___*.xml")
            Dim line() As String = Split(IO.Path.GetFileNameWithoutExtension(saving_file.Name), "___")
            For Each acc_file As IO.FileInfo In New IO.DirectoryInfo(data1_dir_saving_acc).GetFiles(line(0) & "___*.xml")
                Dim total As Integer = CInt(Split(IO.Path.GetFileNameWithoutExtension(acc_file.Name), "___")(1)) - CInt(line(1))
                acc_file.Delete()
                subs.cf(data1_dir_saving_acc, line(0) & "___" & total & ".xml")
            Next
            saving_file.Delete()
        Next
    End Sub

    ''' <summary>
    ''' The income is kept as the other amounts are, in a name, outside the month folders so that
    ''' it makes none: "income/20243___2500.xml" for March 2024.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim input_value As String = InputBox("Income for " & sel_month & "/" & sel_year, "Income", total_income)
        If input_value > "" Then
            If IsNumeric(input_value) Then
                Dim income_dir As String = data1_dir_base & "income/"
                subs.cd(income_dir)
                For Each income_file As String In IO.Directory.GetFiles(income_dir, sel_year & sel_month & "___*.xml")
                    IO.File.Delete(income_file)
                Next
                subs.cf(income_dir, sel_year & sel_month & "___" & CInt(input_value) & ".xml")
                total_income = CInt(input_value)
                Labeli.Text = Format(total_income, "###,##0")
            Else
                MsgBox("Amount should be numeric with no decimal places")
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        subs.cd(data1_dir_spending)
        subs.cd(data1_dir_saving)
        subs.cd(data1_dir_saving_acc)
        If new_month Then S2S_new_month2.ShowDialog()
        S2s_allocate.ShowDialog()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        S2S_help.ShowDialog()
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Me.Close()
    End Sub
End Class

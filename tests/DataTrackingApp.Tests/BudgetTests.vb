''' <summary>The Save2Spend home budget, opened by the main window's Button44.</summary>
Public Class BudgetTests
    Inherits Scratch_test

    ''' <summary>
    ''' Every path the budget writes is built from dir, so it lands under the test's data root. A
    ''' month folder's name is the year digits followed directly by the unpadded month digits, with
    ''' no separator, and this_month ends in a slash so sub-folders can be appended straight on.
    ''' </summary>
    Private Const base As String = dir & "Save2Spend by EvraNo LLC/"
    ''' <summary>
    ''' this_month is the value data1_dir_spending is compared against in the first test, after
    ''' "spending/" is appended.
    ''' </summary>
    Private ReadOnly this_month As String = base & Today.Year & Today.Month & "/"
    ''' <summary>
    ''' AddMonths(-1) also crosses a year boundary: in January it gives December of the previous
    ''' year, which is why Choose_month sets the year as well as the month.
    ''' </summary>
    Private ReadOnly last_month As Date = Today.AddMonths(-1)

    ''' <summary>
    ''' Each row becomes "description=amount", taken from the item text and SubItems(1), so tests
    ''' can match whole rows with Assert.Contains or EndsWith("=0"). A row without a second sub-item
    ''' would throw here.
    ''' </summary>
    Private Shared Function Lines(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>Double-clicks a budget line, as a user sets its amount.</summary>
    Private Shared Sub Double_click(ByVal list As ListView, ByVal description As String)
        ' First throws when no row has that description, which fails the test at this point. The
        ' row is focused before the event is raised, because a real double-click leaves the
        ' clicked row focused.
        list.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = description).Focused = True
        ' OnDoubleClick is protected on Control, so it is reached by reflection with Instance and
        ' NonPublic to raise DoubleClick without a mouse. The prompt that follows is answered by
        ' the next queued Ui.Enter_text.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The combo boxes are given strings, so the year and month are converted with ToString. The
    ''' year is set before the month.
    ''' </summary>
    Private Shared Sub Choose_month(ByVal budget As Data_Tracking_App.S2S_main, ByVal month As Date)
        budget.ComboBox2.SelectedItem = month.Year.ToString
        budget.ComboBox1.SelectedItem = month.Month.ToString
    End Sub

    ''' <summary>Opens Save2Spend from the main window; the budget window goes to job.</summary>
    Private Sub In_budget(ByVal job As Action(Of Data_Tracking_App.S2S_main), ByVal ParamArray answers() As Action(Of Form))
        ' The budget-window answer goes first. The caller's answers come after it and are consumed
        ' by the windows and prompts that open while job is still running, so they must be listed
        ' in the order those windows and prompts appear.
        Dim main = Ui.Start_fresh()
        Dim all_answers As New List(Of Action(Of Form)) From {
            Sub(f)
                ' The cast fails the test if the first window to appear after Button44 is not the
                ' budget window.
                job(CType(f, Data_Tracking_App.S2S_main))
                ' LinkLabel3 is activated only after job has returned, so nothing job opens is cut
                ' short.
                Ui.Activate(CType(f, Data_Tracking_App.S2S_main).LinkLabel3)
            End Sub}
        all_answers.AddRange(answers)
        ' The whole budget session, including every nested prompt, runs inside this one Ui.Run
        ' call.
        Ui.Run(Sub() main.Button44.PerformClick(), all_answers.ToArray())
    End Sub

    ''' <summary>Answers the month's budget screen with the job, then closes it.</summary>
    Private Shared Function Allocate(ByVal job As Action(Of Data_Tracking_App.S2s_allocate)) As Action(Of Form)
        ' The cast fails the test if an answer list is out of order and a different window arrives
        ' at this point.
        Return Sub(f)
                   job(CType(f, Data_Tracking_App.S2s_allocate))
                   Ui.Activate(CType(f, Data_Tracking_App.S2s_allocate).LinkLabel5)
               End Sub
    End Function

    ''' <summary>Opens last month's budget, then this month's.</summary>
    Private Sub Last_month_then_this_month(ByVal b As Data_Tracking_App.S2S_main)
        ' Last month is opened first, so it gets the default categories plus whatever the next
        ' Allocate sets. This month then has a predecessor, and its new-month screen offers to
        ' copy from it.
        Choose_month(b, last_month)
        b.Button1.PerformClick()
        Choose_month(b, Today)
        b.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' These answer a month that has no predecessor: Continue on the new-month screen, then the
    ''' notice that the default categories are being copied. Tests pass the two items separately
    ''' into the ParamArray.
    ''' </summary>
    Private Shared ReadOnly new_month_defaults As Action(Of Form)() = {Ui.Click("Continue"), Ui.Says("Previous month doesn't exist, Copying default Categories")}

    <Fact>
    Public Sub It_opens_on_this_month_and_a_month_without_data_starts_with_default_categories()
        ' These are filled inside the answers and checked only after In_budget returns, so a
        ' failure here shows as a Nothing array.
        Dim spending As String() = Nothing, saving As String() = Nothing
        In_budget(Sub(b)
                      Assert.Equal(Today.Month.ToString, b.sel_month)
                      Assert.Equal(Today.Year.ToString, b.sel_year)
                      Assert.Equal(this_month & "spending/", b.data1_dir_spending)
                      ' new_month is true before Button1 opens the month and false afterwards.
                      Assert.True(b.new_month)
                      b.Button1.PerformClick()
                      Assert.False(b.new_month)
                  End Sub, new_month_defaults(0), new_month_defaults(1), Allocate(Sub(a)
                                                                                       spending = Lines(a.ListView1)
                                                                                       saving = Lines(a.ListView2)
                                                                                   End Sub))
        ' The default categories give 15 spending lines and 9 saving lines, and every amount
        ' starts at 0.
        Assert.Equal(15, spending.Length)
        Assert.Equal(9, saving.Length)
        Assert.True(spending.Concat(saving).All(Function(l) l.EndsWith("=0")))
        Assert.Contains("Groceries=0", spending)
    End Sub

    <Fact>
    Public Sub A_new_month_copies_the_previous_month_and_adds_its_savings_to_the_totals()
        Dim copied As String() = Nothing
        ' The first Button1 (last month) takes the defaults and gets Groceries 300 and Travel
        ' Savings 50. The second Button1 (this month) is answered with Continue, which copies
        ' those lines, and the last Allocate reads the copy.
        In_budget(AddressOf Last_month_then_this_month, new_month_defaults(0), new_month_defaults(1),
                  Allocate(Sub(a)
                               Double_click(a.ListView1, "Groceries")
                               Double_click(a.ListView2, "Travel Savings")
                           End Sub), Ui.Enter_text("300"), Ui.Enter_text("50"),
                  Ui.Click("Continue"), Allocate(Sub(a) copied = Lines(a.ListView1).Concat(Lines(a.ListView2)).ToArray()))
        Assert.Contains("Groceries=300", copied)
        Assert.Contains("Travel Savings=50", copied)
        ' A saving account file carries its running total after "___". The 50 set last month plus
        ' the 50 copied into this month gives 100.
        Assert.True(File.Exists(base & "saving_acc/Travel Savings___100.xml"))
    End Sub

    <Fact>
    Public Sub A_month_only_looked_at_or_given_its_income_makes_no_folder_and_the_next_month_gets_the_defaults()
        Dim spending As String() = Nothing
        In_budget(Sub(b)
                      ' Only looking at last month creates no folder for it.
                      Choose_month(b, last_month)
                      ' LinkLabel1 asks for the income, answered by Enter_text("1200"). Giving the
                      ' income still creates no month folder.
                      Ui.Activate(b.LinkLabel1)
                      Choose_month(b, Today)
                      ' Both month folders are absent, so when Button1 opens this month it finds
                      ' no previous month and falls back to the defaults, 15 spending lines.
                      Assert.False(Directory.Exists(base & last_month.Year & last_month.Month))
                      Assert.False(Directory.Exists(this_month))
                      b.Button1.PerformClick()
                  End Sub, Ui.Enter_text("1200"), new_month_defaults(0), new_month_defaults(1), Allocate(Sub(a) spending = Lines(a.ListView1)))
        Assert.Equal(15, spending.Length)
    End Sub

    <Fact>
    Public Sub The_income_is_kept_with_the_month_and_the_budget_shows_what_is_unallocated_and_the_shares()
        Dim shown As String = Nothing
        In_budget(Sub(b)
                      Ui.Activate(b.LinkLabel1)
                      ' The income 2500 is shown with a group separator, so this assertion depends
                      ' on the current culture's number format.
                      Assert.Equal("2,500", b.Labeli.Text)
                      b.Button1.PerformClick()
                  End Sub, Ui.Enter_text("2500"), new_month_defaults(0), new_month_defaults(1),
                  Allocate(Sub(a)
                               Double_click(a.ListView1, "Groceries")
                               Double_click(a.ListView2, "Travel Savings")
                               shown = a.Labelun.Text & "|" & a.Labelsp.Text & "|" & a.Labelsa.Text
                           End Sub), Ui.Enter_text("300"), Ui.Enter_text("200"))
        ' Worked figures: unallocated 2500 - 300 - 200 = 2000; spending 300 / 2500 = 12 %; saving
        ' 200 / 2500 = 8 %.
        Assert.Equal("2,000|300 (12 % of Income)|200 (8 % of Income)", shown)
        ' The income is saved as year and month digits, then "___", then the amount, in the income
        ' folder.
        Assert.True(File.Exists(base & "income/" & Today.Year & Today.Month & "___2500.xml"))
        Ui.Reset_forms()
        ' After the reset, the start-up notice is answered with Continue to Apps. The reopened
        ' budget must read total_income 2500 back from the saved file.
        Dim main = Ui.Start_main(Ui.Click("Continue to Apps"))
        Ui.Run(Sub() main.Button44.PerformClick(), Sub(f)
                                                        Assert.Equal(2500, CType(f, Data_Tracking_App.S2S_main).total_income)
                                                        f.Close()
                                                    End Sub)
    End Sub

    <Fact>
    Public Sub Lines_are_added_set_and_deleted_and_a_saving_only_at_zero()
        Dim result As String() = Nothing
        In_budget(Sub(b) b.Button1.PerformClick(), new_month_defaults(0), new_month_defaults(1),
                  Allocate(Sub(a)
                               ' Two spending lines are added: "Dog food!" and then "Dog food?".
                               ' Both end up as the description "Dog food " with the mark replaced
                               ' by a space, so the second is refused as already existing.
                               Ui.Activate(a.LinkLabel1)
                               Ui.Activate(a.LinkLabel1)
                               ' LinkLabel2 adds the saving line "Boat". The double-click below
                               ' then sets "Dog food " to 45.
                               Ui.Activate(a.LinkLabel2)
                               Double_click(a.ListView1, "Dog food ")
                               ' Focusing without a double-click only chooses Cable as the target.
                               ' LinkLabel3 then asks "Delete Cable", which is answered Yes.
                               a.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Cable").Focused = True
                               Ui.Activate(a.LinkLabel3)
                               Double_click(a.ListView2, "Boat")
                               a.ListView2.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Boat").Focused = True
                               ' Boat is at 10 here, so LinkLabel4 refuses to delete it and says
                               ' the amount must be set to 0 first.
                               Ui.Activate(a.LinkLabel4)
                               Double_click(a.ListView2, "Boat")
                               a.ListView2.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Boat").Focused = True
                               ' With Boat now at 0, LinkLabel4 asks to delete it, and the answer
                               ' Yes removes it.
                               Ui.Activate(a.LinkLabel4)
                               result = Lines(a.ListView1).Concat(Lines(a.ListView2)).ToArray()
                           End Sub),
                  Ui.Enter_text("Dog food!"), Ui.Enter_text("Dog food?"), Ui.Says("This description already exists"), Ui.Enter_text("Boat"),
                  Ui.Enter_text("45"), Ui.Says("Delete Cable", "Yes"), Ui.Enter_text("10"), Ui.Says("Set amount to 0"),
                  Ui.Enter_text("0"), Ui.Says("Delete Boat", "Yes"))
        Assert.Contains("Dog food =45", result)
        Assert.DoesNotContain(result, Function(l) l.StartsWith("Cable="))
        Assert.DoesNotContain(result, Function(l) l.StartsWith("Boat="))
    End Sub

    <Fact>
    Public Sub Copy_takes_the_previous_months_categories_after_asking()
        Dim copied As String() = Nothing
        ' In last month, a spending line "Boat fuel" is added and Travel Savings is set to 50
        ' before this month is opened.
        In_budget(AddressOf Last_month_then_this_month, new_month_defaults(0), new_month_defaults(1),
                  Allocate(Sub(a)
                               Ui.Activate(a.LinkLabel1)
                               Double_click(a.ListView2, "Travel Savings")
                           End Sub), Ui.Enter_text("Boat fuel"), Ui.Enter_text("50"),
                  Sub(f)
                      ' Unticking CheckBox1 before Continue makes this month start without last
                      ' month's lines. That is why Rent and Travel Savings can be added afterwards
                      ' without a duplicate refusal.
                      CType(f, Data_Tracking_App.S2S_new_month2).CheckBox1.Checked = False
                      Ui.Click("Continue")(f)
                  End Sub,
                  Allocate(Sub(a)
                               Ui.Activate(a.LinkLabel1)
                               Ui.Activate(a.LinkLabel2)
                               Double_click(a.ListView2, "Travel Savings")
                               ' LinkLabel7 copies last month's categories. Because lines exist,
                               ' it asks to overwrite (answered Yes) and then reports that saving
                               ' amounts are reset to 0. Rent disappears, and the 30 just set is
                               ' not kept.
                               Ui.Activate(a.LinkLabel7)
                               copied = Lines(a.ListView1).Concat(Lines(a.ListView2)).ToArray()
                           End Sub), Ui.Enter_text("Rent"), Ui.Enter_text("Travel Savings"), Ui.Enter_text("30"), Ui.Says("Categories already exist, Overwrite", "Yes"), Ui.Says("Savings amounts have been reset to 0"))
        Assert.Contains("Boat fuel=0", copied)
        Assert.Contains("Groceries=0", copied)
        Assert.Contains("Travel Savings=0", copied)
        Assert.DoesNotContain("Rent=0", copied)
        ' The account total stays at last month's 50; the 30 entered before the copy does not
        ' reach it.
        Assert.True(File.Exists(base & "saving_acc/Travel Savings___50.xml"))
    End Sub

    <Fact>
    Public Sub Print_writes_the_budget_page_help_opens_and_close_returns()
        In_budget(Sub(b)
                      ' LinkLabel2 opens the help window, which the next answer checks by type and
                      ' closes with its own LinkLabel1. Only then does Button1 open the month.
                      Ui.Activate(b.LinkLabel2)
                      b.Button1.PerformClick()
                  End Sub, Sub(f)
                               Assert.IsType(Of Data_Tracking_App.S2S_help)(f)
                               Ui.Activate(CType(f, Data_Tracking_App.S2S_help).LinkLabel1)
                           End Sub, new_month_defaults(0), new_month_defaults(1),
                  Allocate(Sub(a)
                               Double_click(a.ListView1, "Groceries")
                               ' LinkLabel6 and LinkLabel8 are activated after Groceries is set to
                               ' 300, so the written page holds that amount.
                               Ui.Activate(a.LinkLabel6)
                               Ui.Activate(a.LinkLabel8)
                           End Sub), Ui.Enter_text("300"), Sub(f) f.Close())
        Dim page As String = File.ReadAllText(base & "print_budget.html")
        Assert.Contains("Budget for " & Today.Month & "/" & Today.Year, page)
        Assert.Contains("<tr><td>Groceries</td><td>300</td></tr>", page)
        Assert.Contains("<b>Spending:300</b>", page)
        ' The page is handed to Ui.Opened by its full path, which is the scratch folder combined
        ' with base.
        Assert.Contains(Path.Combine(scratch, base & "print_budget.html"), Ui.Opened())
    End Sub
End Class

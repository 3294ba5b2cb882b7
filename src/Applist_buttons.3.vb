Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Windows.Forms
Partial Public Class Applist_buttons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the category files for the chosen template under the "stages" folder, then makes
    ''' sure "000-Unassigned.xml" exists. Template files are only created when the whole "stages"
    ''' folder is missing. If the folder is already there, whatever files it holds stay as they are,
    ''' even if a different template is picked.
    ''' </summary>
    Private Sub set_stages(ByVal selection As String)
        ' Each Case label must match the template name exactly as it is passed in. Any name not
        ' listed here, including an empty string, falls through to Case Else and gets the generic
        ' ten-stage set.
        Select Case selection
            Case "Health Records"
                ' This test guards the whole group of files below it. Adding a new category file
                ' to an existing template therefore reaches only folders created after the change.
                ' Folders that already exist are never topped up.
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    ' The folder has to exist before File.Create runs; File.Create does not create
                    ' missing parent folders. The path is built by appending "stages/" straight
                    ' onto dts.subdirkey with no separator, so dts.subdirkey must already end in a
                    ' path separator. For example, a value ending in "x\" gives
                    ' "x\stages/010-Doctors Visits.xml".
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    ' Every file name starts with a three-digit, zero-padded number and a dash.
                    ' Under a plain string sort this keeps the files in numeric order: "090-..."
                    ' comes before "100-...", which would not hold with "90-...". Steps of 10
                    ' leave room to slot a new category between two existing ones without
                    ' renaming.
                    File.Create((dts.subdirkey & "stages/010-Doctors Visits.xml"))
                    File.Create((dts.subdirkey & "stages/020-Rx.xml"))
                    File.Create((dts.subdirkey & "stages/030-Dentist Visits.xml"))
                    File.Create((dts.subdirkey & "stages/040-Eye Exams.xml"))
                    File.Create((dts.subdirkey & "stages/050-Hospital Visits.xml"))
                    File.Create((dts.subdirkey & "stages/060-Surgeries.xml"))
                    File.Create((dts.subdirkey & "stages/070-Insurance Info.xml"))
                    File.Create((dts.subdirkey & "stages/080-Out of Pocket.xml"))
                    File.Create((dts.subdirkey & "stages/090-Lab and Xray.xml"))
                    File.Create((dts.subdirkey & "stages/100-Physical Therapy.xml"))
                    ' "110-Misc.xml" closes every template's list, including the shorter ones, so
                    ' Misc takes the same number everywhere and sorts after all the other
                    ' categories.
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Home Repair"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Plumbing.xml"))
                    File.Create((dts.subdirkey & "stages/020-Heating.xml"))
                    File.Create((dts.subdirkey & "stages/030-Air Conditioning.xml"))
                    File.Create((dts.subdirkey & "stages/040-Garage Doors.xml"))
                    File.Create((dts.subdirkey & "stages/050-Yard.xml"))
                    File.Create((dts.subdirkey & "stages/060-Deck.xml"))
                    File.Create((dts.subdirkey & "stages/070-Building.xml"))
                    File.Create((dts.subdirkey & "stages/080-Appliances.xml"))
                    File.Create((dts.subdirkey & "stages/090-Insurance.xml"))
                    File.Create((dts.subdirkey & "stages/100-Mortgage and Bills.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If

            ' The numbers jump from 070 straight to 110 here. Gaps in the sequence are allowed,
            ' and Misc keeps 110 whatever precedes it.
            Case "Car Servicing"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Oil Changes.xml"))
                    File.Create((dts.subdirkey & "stages/020-Servicing.xml"))
                    File.Create((dts.subdirkey & "stages/030-Tires.xml"))
                    File.Create((dts.subdirkey & "stages/040-Inspections.xml"))
                    File.Create((dts.subdirkey & "stages/050-Mileage.xml"))
                    File.Create((dts.subdirkey & "stages/060-Car Tax.xml"))
                    File.Create((dts.subdirkey & "stages/070-Insurance Info.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Travel Records"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Domestic.xml"))
                    File.Create((dts.subdirkey & "stages/020-International.xml"))
                    File.Create((dts.subdirkey & "stages/030-Air Travel.xml"))
                    File.Create((dts.subdirkey & "stages/040-Road Travel.xml"))
                    File.Create((dts.subdirkey & "stages/050-Cruises.xml"))
                    File.Create((dts.subdirkey & "stages/060-Man Made places.xml"))
                    File.Create((dts.subdirkey & "stages/070-Natural Sceneries.xml"))
                    File.Create((dts.subdirkey & "stages/080-Costs.xml"))
                    File.Create((dts.subdirkey & "stages/090-Travel Documents.xml"))
                    File.Create((dts.subdirkey & "stages/100-Important Photos.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Book Reading"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Favorite Books.xml"))
                    File.Create((dts.subdirkey & "stages/020-Fiction.xml"))
                    File.Create((dts.subdirkey & "stages/030-Non Fiction.xml"))
                    File.Create((dts.subdirkey & "stages/040-Favorite Quotes.xml"))
                    File.Create((dts.subdirkey & "stages/050-History.xml"))
                    File.Create((dts.subdirkey & "stages/060-AutoBiographies.xml"))
                    File.Create((dts.subdirkey & "stages/070-Education.xml"))
                    File.Create((dts.subdirkey & "stages/080-Technical.xml"))
                    File.Create((dts.subdirkey & "stages/090-Leisure.xml"))
                    File.Create((dts.subdirkey & "stages/100-CookBooks.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            ' The shorter templates follow the same rules: an ascending three-digit prefix, and a
            ' last entry of "110-Misc.xml".
            Case "Passwords Storage"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Email Accounts.xml"))
                    File.Create((dts.subdirkey & "stages/020-Financial Accounts.xml"))
                    File.Create((dts.subdirkey & "stages/030-Business Accounts.xml"))
                    File.Create((dts.subdirkey & "stages/040-Shopping Accounts.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Stocks"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Already Invested.xml"))
                    File.Create((dts.subdirkey & "stages/020-Great leads.xml"))
                    File.Create((dts.subdirkey & "stages/030-Potential to invest.xml"))
                    File.Create((dts.subdirkey & "stages/040-Invest this week.xml"))
                    File.Create((dts.subdirkey & "stages/050-Research Later.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Student Coursework"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Due this week.xml"))
                    File.Create((dts.subdirkey & "stages/020-Due this month.xml"))
                    File.Create((dts.subdirkey & "stages/030-Work needed.xml"))
                    File.Create((dts.subdirkey & "stages/040-Satisfactory results.xml"))
                    File.Create((dts.subdirkey & "stages/050-.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Allergies"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Recurring.xml"))
                    File.Create((dts.subdirkey & "stages/020-Seasonal.xml"))
                    File.Create((dts.subdirkey & "stages/030-Suspected.xml"))
                    File.Create((dts.subdirkey & "stages/040-Analysis required.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Friends Addresses"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Close friends.xml"))
                    File.Create((dts.subdirkey & "stages/020-Acquaintances.xml"))
                    File.Create((dts.subdirkey & "stages/030-Business friends.xml"))
                    File.Create((dts.subdirkey & "stages/040-School friends.xml"))
                    File.Create((dts.subdirkey & "stages/050-Family friends.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Shopping Lists"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Groceries.xml"))
                    File.Create((dts.subdirkey & "stages/020-Books.xml"))
                    File.Create((dts.subdirkey & "stages/030-Big Items.xml"))
                    File.Create((dts.subdirkey & "stages/040-Electronics.xml"))
                    File.Create((dts.subdirkey & "stages/050-Gifts.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Outstanding Debt"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Home.xml"))
                    File.Create((dts.subdirkey & "stages/020-Auto.xml"))
                    File.Create((dts.subdirkey & "stages/030-Credit Cards.xml"))
                    File.Create((dts.subdirkey & "stages/040-Healthcare.xml"))
                    File.Create((dts.subdirkey & "stages/050-Student Loans.xml"))
                    File.Create((dts.subdirkey & "stages/060-Business Debt.xml"))
                    File.Create((dts.subdirkey & "stages/070-Short term debt.xml"))
                    File.Create((dts.subdirkey & "stages/080-Long term debt.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Weight and Exercise"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Holiday Season.xml"))
                    File.Create((dts.subdirkey & "stages/020-Weekday Exercise.xml"))
                    File.Create((dts.subdirkey & "stages/030-Weekend Exercise.xml"))
                    File.Create((dts.subdirkey & "stages/040-Gym Exercise.xml"))
                    File.Create((dts.subdirkey & "stages/050-Outdoor Exercise.xml"))
                    File.Create((dts.subdirkey & "stages/060-Sports.xml"))
                    File.Create((dts.subdirkey & "stages/070-Long term weight.xml"))
                    File.Create((dts.subdirkey & "stages/080-Last year weight.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Kids Activities"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-School Work.xml"))
                    File.Create((dts.subdirkey & "stages/020-Home Work.xml"))
                    File.Create((dts.subdirkey & "stages/030-School sports.xml"))
                    File.Create((dts.subdirkey & "stages/040-Home sports.xml"))
                    File.Create((dts.subdirkey & "stages/050-Exercise time.xml"))
                    File.Create((dts.subdirkey & "stages/060-TV time.xml"))
                    File.Create((dts.subdirkey & "stages/070-Sports leagues.xml"))
                    File.Create((dts.subdirkey & "stages/080-Car pools.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Jobs"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Jobs near home.xml"))
                    File.Create((dts.subdirkey & "stages/020-Jobs with long commute.xml"))
                    File.Create((dts.subdirkey & "stages/030-Good salary jobs.xml"))
                    File.Create((dts.subdirkey & "stages/040-Jobs with large companies.xml"))
                    File.Create((dts.subdirkey & "stages/050-Startup jobs.xml"))
                    File.Create((dts.subdirkey & "stages/060-To apply this week.xml"))
                    File.Create((dts.subdirkey & "stages/070-Already applied.xml"))
                    File.Create((dts.subdirkey & "stages/080-Positive feedback.xml"))
                    File.Create((dts.subdirkey & "stages/090-Negative feedback.xml"))
                    File.Create((dts.subdirkey & "stages/100-Job offers.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Retirement Accounts"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-401Ks.xml"))
                    File.Create((dts.subdirkey & "stages/020-Pensions.xml"))
                    File.Create((dts.subdirkey & "stages/030-IRAs.xml"))
                    File.Create((dts.subdirkey & "stages/040-ROTH IRAs.xml"))
                    File.Create((dts.subdirkey & "stages/050-Mutual funds.xml"))
                    File.Create((dts.subdirkey & "stages/060-Bank accounts.xml"))
                    File.Create((dts.subdirkey & "stages/070-Home Equity.xml"))
                    File.Create((dts.subdirkey & "stages/080-Real Estate.xml"))
                    File.Create((dts.subdirkey & "stages/090-Social Security.xml"))
                    File.Create((dts.subdirkey & "stages/100-Other income.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Personal Address History"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current Address.xml"))
                    File.Create((dts.subdirkey & "stages/020-Current City.xml"))
                    File.Create((dts.subdirkey & "stages/030-Last 10 years.xml"))
                    File.Create((dts.subdirkey & "stages/040-Over 10 years.xml"))
                    File.Create((dts.subdirkey & "stages/050-Important event addresses.xml"))
                    File.Create((dts.subdirkey & "stages/060-Spouse addresses.xml"))
                    File.Create((dts.subdirkey & "stages/070-Kids addresses.xml"))
                    File.Create((dts.subdirkey & "stages/080-Parents addresses.xml"))
                    File.Create((dts.subdirkey & "stages/090-Friends addresses.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Sales Leads"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-New Leads.xml"))
                    File.Create((dts.subdirkey & "stages/020-Contact Established.xml"))
                    File.Create((dts.subdirkey & "stages/030-Close in 6 months.xml"))
                    File.Create((dts.subdirkey & "stages/040-Bid Due.xml"))
                    File.Create((dts.subdirkey & "stages/050-Proposal Submitted.xml"))
                    File.Create((dts.subdirkey & "stages/060-Bid Won.xml"))
                    File.Create((dts.subdirkey & "stages/070-Followup Needed.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Marketing Events"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Events being planned.xml"))
                    File.Create((dts.subdirkey & "stages/020-Funding allocated.xml"))
                    File.Create((dts.subdirkey & "stages/030-In Progress.xml"))
                    File.Create((dts.subdirkey & "stages/040-Event Completed.xml"))
                    File.Create((dts.subdirkey & "stages/050-Results Evaluation.xml"))
                    File.Create((dts.subdirkey & "stages/060-Lessons Learned.xml"))
                    File.Create((dts.subdirkey & "stages/070-Followup.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Weekly Tasks"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-High priority tasks.xml"))
                    File.Create((dts.subdirkey & "stages/020-Medium priority tasks.xml"))
                    File.Create((dts.subdirkey & "stages/030-Resume worthy tasks.xml"))
                    File.Create((dts.subdirkey & "stages/040-Yearly review reminders.xml"))
                    File.Create((dts.subdirkey & "stages/050-Team tasks.xml"))
                    File.Create((dts.subdirkey & "stages/060-External tasks.xml"))
                    File.Create((dts.subdirkey & "stages/070-Special Awards tasks.xml"))
                    File.Create((dts.subdirkey & "stages/080-Training tasks.xml"))
                    File.Create((dts.subdirkey & "stages/090-Special tasks.xml"))
                    File.Create((dts.subdirkey & "stages/100-Personal tasks.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Executive Info Records"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-High priority Info.xml"))
                    File.Create((dts.subdirkey & "stages/020-Medium priority Info.xml"))
                    File.Create((dts.subdirkey & "stages/030-Current year records.xml"))
                    File.Create((dts.subdirkey & "stages/040-Historical records.xml"))
                    File.Create((dts.subdirkey & "stages/050-Team personal info.xml"))
                    File.Create((dts.subdirkey & "stages/060-Reliable direct reports.xml"))
                    File.Create((dts.subdirkey & "stages/070-Tech experts.xml"))
                    File.Create((dts.subdirkey & "stages/080-Financial experts.xml"))
                    File.Create((dts.subdirkey & "stages/090-Special Goto people.xml"))
                    File.Create((dts.subdirkey & "stages/100-Strategy Information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Email Templates"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Thank You Notes.xml"))
                    File.Create((dts.subdirkey & "stages/020-Introduction.xml"))
                    File.Create((dts.subdirkey & "stages/030-Touch base.xml"))
                    File.Create((dts.subdirkey & "stages/040-Birthday wishes.xml"))
                    File.Create((dts.subdirkey & "stages/050-Other wishes.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Journalist Info Mgmt"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Confirmed Great Story.xml"))
                    File.Create((dts.subdirkey & "stages/020-To research more.xml"))
                    File.Create((dts.subdirkey & "stages/030-Read this great article.xml"))
                    File.Create((dts.subdirkey & "stages/040-Backpocket stories.xml"))
                    File.Create((dts.subdirkey & "stages/050-Ready for Publishing.xml"))
                    File.Create((dts.subdirkey & "stages/060-Share with Peers.xml"))
                    File.Create((dts.subdirkey & "stages/070-Final Editing.xml"))
                    File.Create((dts.subdirkey & "stages/080-Review this week.xml"))
                    File.Create((dts.subdirkey & "stages/090-Review this month.xml"))
                    File.Create((dts.subdirkey & "stages/100-Completed and Published.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            ' All the sports templates from here down to "Other sports" create the same seven file
            ' names. A change meant for every sport has to be made in each of these Case blocks.
            Case "Football data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Basketball data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Baseball data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Hockey data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Soccer data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Cricket data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Golf data"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            Case "Other sports"
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    File.Create((dts.subdirkey & "stages/010-Current year.xml"))
                    File.Create((dts.subdirkey & "stages/020-Previous years.xml"))
                    File.Create((dts.subdirkey & "stages/030-High priority.xml"))
                    File.Create((dts.subdirkey & "stages/040-Medium priority.xml"))
                    File.Create((dts.subdirkey & "stages/050-Personal favourites.xml"))
                    File.Create((dts.subdirkey & "stages/060-Small talk information.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
            ' This is the fallback for any unrecognised selection. It uses the full 010 to 100
            ' range plus Misc, so an unknown template still gets a complete, ordered set of stage
            ' files.
            Case Else
                If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                    Directory.CreateDirectory((dts.subdirkey & "stages/"))
                    ' Stage numbers map to prefixes as ten times the stage number, zero-padded to
                    ' three digits. Stage 1 becomes "010" and Stage 10 becomes "100", which stays
                    ' below Misc at "110".
                    File.Create((dts.subdirkey & "stages/010-Stage 1.xml"))
                    File.Create((dts.subdirkey & "stages/020-Stage 2.xml"))
                    File.Create((dts.subdirkey & "stages/030-Stage 3.xml"))
                    File.Create((dts.subdirkey & "stages/040-Stage 4.xml"))
                    File.Create((dts.subdirkey & "stages/050-Stage 5.xml"))
                    File.Create((dts.subdirkey & "stages/060-Stage 6.xml"))
                    File.Create((dts.subdirkey & "stages/070-Stage 7.xml"))
                    File.Create((dts.subdirkey & "stages/080-Stage 8.xml"))
                    File.Create((dts.subdirkey & "stages/090-Stage 9.xml"))
                    File.Create((dts.subdirkey & "stages/100-Stage 10.xml"))
                    File.Create((dts.subdirkey & "stages/110-Misc.xml"))
                End If
        End Select

        ' This runs after the Select for every selection, including Case Else. It is checked
        ' separately from the template files, so "000-Unassigned.xml" is also created inside a
        ' "stages" folder that existed before. Prefix "000" sorts it ahead of every template
        ' category.
        If (Not (System.IO.File.Exists(dts.subdirkey & "stages/000-Unassigned.xml"))) Then
            ' A folder created by the Select branch above is already present here, and in that
            ' case this step does nothing.
            If (Not (System.IO.Directory.Exists(dts.subdirkey & "stages/"))) Then
                Directory.CreateDirectory((dts.subdirkey & "stages/"))
            End If
            ' Passing Nothing as the encoding makes XmlTextWriter write with its default UTF-8
            ' encoding and no encoding declaration. Opening the writer creates the file, or
            ' overwrites it if it exists, but this branch only runs when the file is absent.
            Dim xmlwriter As XmlTextWriter = New XmlTextWriter(dts.subdirkey & "stages/000-Unassigned.xml", Nothing)
            ' Nothing is written before Close, so the file contains no root element. Whatever
            ' reads it later has to cope with a file that holds no XML document yet. The same is
            ' true of the category files made by File.Create, which start at zero length.
            xmlwriter.Close()
        End If
    End Sub
End Class

Imports System.Xml
Imports System.IO

Partial Public Class Applist
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the stage files for one tracking category under dts.subdirkey, then makes sure the
    ''' 000-Unassigned stage exists. The category files are written only when the stages folder is
    ''' missing. Calling this again for a category that is already set up adds nothing except a
    ''' missing Unassigned file. dts.subdirkey is joined to "stages/" with no separator added, so it
    ''' must already end in one.
    ''' </summary>
    Private Sub set_stages(ByVal selection As String)
        ' selection is compared with each category label in turn, and only the first matching Case
        ' runs. Each branch writes its own fixed list, so adding a category means adding a Case
        ' with its own folder check and file list.
        Select Case selection
            ' Health Records writes eleven files, 010 through 110. With the Unassigned file added
            ' after the Select, the folder ends up holding twelve.
            Case "Health Records"
                ' This check controls the whole list below. If the folder already exists, even
                ' empty, none of these files are created. The folder is made before any file, so
                ' if a File.Create below throws, the folder stays behind. Later calls then skip
                ' this branch and add only the Unassigned file.
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    ' CreateDirectory also creates any missing parent folders in dts.subdirkey.
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    ' The three-digit, zero-padded prefix makes a plain ordinal sort of the file
                    ' names match stage order. For example, "020-..." sorts before "100-...",
                    ' while an unpadded "20-..." would sort after it. The steps of 10 leave unused
                    ' numbers between stages, so a name starting "015-" would sort between 010 and
                    ' 020.
                    IO.File.Create(dts.subdirkey + "stages/010-Doctors Visits.xml").Close()
                    ' File.Create returns an open FileStream. Closing it at once leaves a
                    ' zero-byte file and frees the handle, so the stage files hold no XML yet
                    ' despite their .xml extension.
                    IO.File.Create(dts.subdirkey + "stages/020-Rx.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Dentist Visits.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Eye Exams.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Hospital Visits.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Surgeries.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Insurance Info.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Out of Pocket.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Lab and Xray.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Physical Therapy.xml").Close()
                    ' Misc is numbered 110 in every category, however many stages come before it,
                    ' so it always sorts last. The Unassigned file at 000 always sorts first.
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' File.Create empties any file that already exists. These lines run only right after
            ' the stages folder was found missing and created, though, so no earlier stage file
            ' can be overwritten. Home Repair fills every slot from 010 to 100, then Misc.
            Case "Home Repair"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Plumbing.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Heating.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Air Conditioning.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Garage Doors.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Yard.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Deck.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Building.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Appliances.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Insurance.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Mortgage and Bills.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Car Servicing has seven stages, 010 to 070, and then Misc at 110. That leaves 080,
            ' 090 and 100 unused, so a stage named with one of them would sort between Insurance
            ' Info and Misc.
            Case "Car Servicing"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Oil Changes.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Servicing.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Tires.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Inspections.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Mileage.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Car Tax.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Insurance Info.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Travel Records fills every slot from 010 to 100. Sorted by name, the folder lists
            ' 000-Unassigned, then Domestic through Important Photos, then Misc.
            Case "Travel Records"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Domestic.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-International.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Air Travel.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Road Travel.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Cruises.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Man Made places.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Natural Sceneries.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Costs.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Travel Documents.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Important Photos.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Book Reading also fills all ten slots, from Favorite Books at 010 to CookBooks at
            ' 100, then Misc.
            Case "Book Reading"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Favorite Books.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Fiction.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Non Fiction.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Favorite Quotes.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-History.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-AutoBiographies.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Education.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Technical.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Leisure.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-CookBooks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Passwords Storage writes only four stages, 010 to 040, so 050 through 100 are free
            ' before Misc.
            Case "Passwords Storage"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Email Accounts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Financial Accounts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Business Accounts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Shopping Accounts.xml").Close()
                    ' Misc keeps 110 here even after only four stages. It still sorts last and has
                    ' the same file name as in every other category.
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Stocks uses 010 to 050, so a name starting 060 up to 100 would fall between Research
            ' Later and Misc.
            Case "Stocks"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Already Invested.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Great leads.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Potential to invest.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Invest this week.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Research Later.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Student Coursework writes six files, 010 to 050 plus Misc. The Unassigned file added
            ' after the Select makes seven.
            Case "Student Coursework"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Due this week.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Due this month.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Work needed.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Satisfactory results.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Allergies has four stages, 010 to 040, the same number as Passwords Storage and the
            ' fewest of any list. With Misc and Unassigned the folder holds six files.
            Case "Allergies"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Recurring.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Seasonal.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Suspected.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Analysis required.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Friends Addresses writes five stages, 010 to 050, and then Misc.
            Case "Friends Addresses"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Close friends.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Acquaintances.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Business friends.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-School friends.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Family friends.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Shopping Lists writes five stages, 010 to 050, so 060 through 100 are free before
            ' Misc.
            Case "Shopping Lists"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Groceries.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Books.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Big Items.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Electronics.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Gifts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Outstanding Debt writes eight stages, 010 to 080, so only 090 and 100 are free
            ' before Misc.
            Case "Outstanding Debt"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Home.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Auto.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Credit Cards.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Healthcare.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Student Loans.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Business Debt.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Short term debt.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Long term debt.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Weight and Exercise writes eight stages, 010 to 080, then Misc, for ten files once
            ' Unassigned is added.
            Case "Weight and Exercise"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Holiday Season.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Weekday Exercise.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Weekend Exercise.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Gym Exercise.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Outdoor Exercise.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Sports.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Long term weight.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Last year weight.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Kids Activities writes eight stages, 010 to 080, then Misc.
            Case "Kids Activities"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-School Work.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Home Work.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-School sports.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Home sports.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Exercise time.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-TV time.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Sports leagues.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Car pools.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Jobs fills all ten slots, from Jobs near home at 010 to Job offers at 100.
            Case "Jobs"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Jobs near home.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Jobs with long commute.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Good salary jobs.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Jobs with large companies.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Startup jobs.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-To apply this week.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Already applied.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Positive feedback.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Negative feedback.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Job offers.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Retirement Accounts fills all ten slots. Some names start with digits after the
            ' hyphen, as in 010-401Ks, but every prefix in the folder is different, so sort order
            ' is settled within the first three characters and the later digits never affect it.
            Case "Retirement Accounts"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-401Ks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Pensions.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-IRAs.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-ROTH IRAs.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Mutual funds.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Bank accounts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Home Equity.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Real Estate.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Social Security.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Other income.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Personal Address History writes nine stages, 010 to 090, so only 100 is free before
            ' Misc.
            Case "Personal Address History"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current Address.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Current City.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Last 10 years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Over 10 years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Important event addresses.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Spouse addresses.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Kids addresses.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Parents addresses.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Friends addresses.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Sales Leads writes seven stages, 010 to 070, then Misc.
            Case "Sales Leads"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-New Leads.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Contact Established.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Close in 6 months.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Bid Due.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Proposal Submitted.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Bid Won.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Followup Needed.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Marketing Events writes seven stages, 010 to 070, then Misc.
            Case "Marketing Events"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Events being planned.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Funding allocated.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-In Progress.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Event Completed.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Results Evaluation.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Lessons Learned.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Followup.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Weekly Tasks fills all ten slots, 010 to 100, then Misc.
            Case "Weekly Tasks"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-High priority tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Medium priority tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Resume worthy tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Yearly review reminders.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Team tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-External tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Special Awards tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Training tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Special tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Personal tasks.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Executive Info Records fills all ten slots, 010 to 100, then Misc.
            Case "Executive Info Records"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-High priority Info.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Medium priority Info.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Current year records.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Historical records.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Team personal info.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Reliable direct reports.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Tech experts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Financial experts.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Special Goto people.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Strategy Information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Email Templates writes five stages, 010 to 050, then Misc.
            Case "Email Templates"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Thank You Notes.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Introduction.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Touch base.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Birthday wishes.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Other wishes.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Journalist Info Mgmt fills all ten slots, ending with Completed and Published at 100
            ' just before Misc.
            Case "Journalist Info Mgmt"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Confirmed Great Story.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-To research more.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Read this great article.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Backpocket stories.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Ready for Publishing.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Share with Peers.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Final Editing.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Review this week.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Review this month.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Completed and Published.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Every sports category from here through "Other sports" gets the same seven file
            ' names, and only the selection label differs. Editing one of these lists leaves the
            ' others as they are.
            Case "Football data"
                ' Each sports list has six stages, 010 to 060. With Misc and Unassigned the folder
                ' holds eight files.
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Basketball data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Baseball data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Hockey data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Soccer data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Cricket data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            Case "Golf data"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Other sports is a named Case of its own, so it gets the six sports stages rather
            ' than the generic stages of Case Else.
            Case "Other sports"
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Current year.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Previous years.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-High priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Medium priority.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Personal favourites.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Small talk information.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
            ' Any selection not matched above gets ten numbered generic stages plus Misc. This
            ' includes an empty string or Nothing, which VB string comparison treats as empty.
            Case Else
                ' The padded prefixes keep these in numeric order. A plain name sort would put
                ' "Stage 10" before "Stage 2", but with the prefixes 100-Stage 10 sorts after
                ' 090-Stage 9.
                If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                    System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
                    IO.File.Create(dts.subdirkey + "stages/010-Stage 1.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/020-Stage 2.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/030-Stage 3.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/040-Stage 4.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/050-Stage 5.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/060-Stage 6.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/070-Stage 7.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/080-Stage 8.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/090-Stage 9.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/100-Stage 10.xml").Close()
                    IO.File.Create(dts.subdirkey + "stages/110-Misc.xml").Close()
                End If
        End Select

        ' This runs for every selection after the Select. It checks for the file itself rather
        ' than the folder, so a stages folder that already existed without an Unassigned file
        ' still gets one here.
        If System.IO.File.Exists(dts.subdirkey + "stages/000-Unassigned.xml") = False Then
            ' Every branch above creates the folder, but this check means the Unassigned step does
            ' not depend on that.
            If System.IO.Directory.Exists(dts.subdirkey + "stages/") = False Then
                ' CreateDirectory does nothing if the folder already exists, so the Exists test
                ' only skips a call that would have no effect.
                System.IO.Directory.CreateDirectory(dts.subdirkey + "stages/")
            End If
            ' No declaration or element is written before Close, so this step only creates the
            ' file. Close releases the handle before the method returns.
            Dim file_new As New XmlTextWriter(dts.subdirkey + "stages/000-Unassigned.xml", Nothing)
            ' Passing Nothing as the encoding makes XmlTextWriter use UTF-8 and leave the encoding
            ' attribute out of any declaration it writes.
            file_new.Close()
        End If
    End Sub

End Class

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
            ' When no "stages" folder exists yet, this template writes eleven category files with
            ' prefixes 010 through 110 and no gaps. The step after the Select then adds
            ' "000-Unassigned.xml", so a new folder ends up with twelve files.
            Case "Health Records"
                ' This test guards the whole group of files below it. Adding a new category file
                ' to an existing template therefore reaches only folders created after the change.
                ' Folders that already exist are never topped up.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    ' The folder has to exist before File.Create runs; File.Create does not create
                    ' missing parent folders. The path is built by appending "stages/" straight
                    ' onto dts.subdirkey with no separator, so dts.subdirkey must already end in a
                    ' path separator. For example, a value ending in "x\" gives
                    ' "x\stages/010-Doctors Visits.xml".
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' Every file name starts with a three-digit, zero-padded number and a dash.
                    ' Under a plain string sort this keeps the files in numeric order: "090-..."
                    ' comes before "100-...", which would not hold with "90-...". Steps of 10
                    ' leave room to slot a new category between two existing ones without
                    ' renaming.
                    File.Create(dts.subdirkey & "stages/010-Doctors Visits.xml").Close()
                    ' File.Create returns an open FileStream. The chained Close releases that
                    ' handle at once, so the empty file is not held open while the other files are
                    ' created or when other code later opens it.
                    File.Create(dts.subdirkey & "stages/020-Rx.xml").Close()
                    ' Each File.Create in this group works inside a folder made a moment earlier.
                    ' No earlier file sits at that path to be truncated, so every call gives a new
                    ' zero-length file.
                    File.Create(dts.subdirkey & "stages/030-Dentist Visits.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Eye Exams.xml").Close()
                    ' If a call in this sequence throws, for example on a disk or permission
                    ' error, the calls after it never run and the exception leaves set_stages
                    ' before "000-Unassigned.xml" is handled. The folder already exists by then,
                    ' so a later call to set_stages skips this whole group and keeps the partial
                    ' set.
                    File.Create(dts.subdirkey & "stages/050-Hospital Visits.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Surgeries.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Insurance Info.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Out of Pocket.xml").Close()
                    ' A new Health Records folder lists as "000-Unassigned.xml" first, then
                    ' "010-Doctors Visits.xml" through "090-Lab and Xray.xml", then "100-Physical
                    ' Therapy.xml" and "110-Misc.xml" last. This is the ordering the zero-padded
                    ' prefixes exist to give.
                    File.Create(dts.subdirkey & "stages/090-Lab and Xray.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Physical Therapy.xml").Close()
                    ' "110-Misc.xml" closes every template's list, including the shorter ones, so
                    ' Misc takes the same number everywhere and sorts after all the other
                    ' categories.
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' "Home Repair" uses the same unbroken 010 to 110 run as Health Records with different
            ' names. A new folder again gets eleven category files plus "000-Unassigned.xml".
            Case "Home Repair"
                ' Directory.Exists returns False instead of throwing when the path is invalid or
                ' cannot be accessed. Errors of that kind therefore show up from CreateDirectory
                ' or File.Create on the next lines, not from this test.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    ' CreateDirectory also creates every missing folder above "stages", so this
                    ' works even when the folder named by dts.subdirkey does not exist yet. On a
                    ' folder that already exists it does nothing and does not throw.
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' A category name must be usable as part of a Windows file name. A "/" or "\"
                    ' in it would be read as a subfolder that does not exist, making File.Create
                    ' throw, and characters such as ":", "?" or "*" are not allowed in file names.
                    File.Create(dts.subdirkey & "stages/010-Plumbing.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Heating.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Air Conditioning.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Garage Doors.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Yard.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Deck.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Building.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Appliances.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Insurance.xml").Close()
                    ' "100-Mortgage and Bills.xml" takes the last numbered slot below Misc.
                    ' Because Misc is fixed at 110, a category added after it would need a prefix
                    ' from 101 to 109, or a new number for Misc in every block.
                    File.Create(dts.subdirkey & "stages/100-Mortgage and Bills.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If

            ' The numbers jump from 070 straight to 110 here. Gaps in the sequence are allowed,
            ' and Misc keeps 110 whatever precedes it.
            Case "Car Servicing"
                ' Car Servicing creates eight category files: seven consecutive prefixes from 010
                ' to 070, then Misc. In a sorted listing "070-Insurance Info.xml" is followed
                ' straight by "110-Misc.xml", because nothing fills 080 to 100.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' The open range 080 to 100 means a new Car Servicing category can go before
                    ' Misc without renaming any entry in this block.
                    File.Create(dts.subdirkey & "stages/010-Oil Changes.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Servicing.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Tires.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Inspections.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Mileage.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Car Tax.xml").Close()
                    ' "070-Insurance Info.xml" also appears in Health Records. The shared name
                    ' causes no clash, because any one "stages" folder is filled from a single
                    ' Case block.
                    File.Create(dts.subdirkey & "stages/070-Insurance Info.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Travel Records fills all eleven slots. Its names run from "010-Domestic.xml" to
            ' "100-Important Photos.xml", with Misc after them.
            Case "Travel Records"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Domestic.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-International.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Air Travel.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Road Travel.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Cruises.xml").Close()
                    ' Category names must be distinct within a block. Two File.Create calls on the
                    ' same path leave one file, the second call truncating the first, so the
                    ' folder would hold one category fewer than the lines list.
                    File.Create(dts.subdirkey & "stages/060-Man Made places.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Natural Sceneries.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Costs.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Travel Documents.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Important Photos.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Book Reading is another full eleven-file template. The three digits at the start of
            ' each name settle its place, so "060-AutoBiographies.xml" stays sixth whatever
            ' letters follow the dash.
            Case "Book Reading"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Favorite Books.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Fiction.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Non Fiction.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Favorite Quotes.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-History.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-AutoBiographies.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Education.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Technical.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Leisure.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-CookBooks.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' The shorter templates follow the same rules: an ascending three-digit prefix, and a
            ' last entry of "110-Misc.xml".
            Case "Passwords Storage"
                ' Passwords Storage, like Allergies, is one of the smallest groups. It has five
                ' category files, 010 to 040 plus Misc, so a new folder holds six files once
                ' "000-Unassigned.xml" is added.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Email Accounts.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Financial Accounts.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Business Accounts.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Shopping Accounts.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Stocks creates six category files, 010 to 050 plus Misc. A new folder lists as
            ' "000-Unassigned.xml", then "010-Already Invested.xml" through "050-Research
            ' Later.xml", then "110-Misc.xml".
            Case "Stocks"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Already Invested.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Great leads.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Potential to invest.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Invest this week.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Research Later.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Student Coursework creates six files with prefixes 010 to 050 and 110. The prefixes
            ' from 060 to 100 stay unused.
            Case "Student Coursework"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' "Due this week" gets 010 and "Due this month" gets 020. The numbers, not the
                    ' wording, put the nearer deadline first in a sorted listing.
                    File.Create(dts.subdirkey & "stages/010-Due this week.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Due this month.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Work needed.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Satisfactory results.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Allergies creates five category files, 010 to 040 plus Misc. This matches the size
            ' of Passwords Storage.
            Case "Allergies"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Recurring.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Seasonal.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Suspected.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Analysis required.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Friends Addresses creates six category files, 010 to 050 plus Misc.
            Case "Friends Addresses"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Close friends.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Acquaintances.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Business friends.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-School friends.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Family friends.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Shopping Lists follows the same six-file shape: five numbered categories from 010 to
            ' 050, then Misc.
            Case "Shopping Lists"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Groceries.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Books.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Big Items.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Electronics.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Gifts.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Outstanding Debt creates nine category files, 010 to 080 and then Misc. This leaves
            ' 090 and 100 free for later additions.
            Case "Outstanding Debt"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Home.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Auto.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Credit Cards.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Healthcare.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Student Loans.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Business Debt.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Short term debt.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Long term debt.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Weight and Exercise has the same nine-file shape as Outstanding Debt: 010 to 080,
            ' then Misc.
            Case "Weight and Exercise"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Holiday Season.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Weekday Exercise.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Weekend Exercise.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Gym Exercise.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Outdoor Exercise.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Sports.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Long term weight.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Last year weight.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Kids Activities again creates nine files, eight numbered categories from 010 to 080
            ' plus Misc.
            Case "Kids Activities"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-School Work.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Home Work.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-School sports.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Home sports.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Exercise time.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-TV time.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Sports leagues.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Car pools.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Jobs uses all eleven slots, from "010-Jobs near home.xml" to "100-Job offers.xml"
            ' and then Misc.
            Case "Jobs"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Jobs near home.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Jobs with long commute.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Good salary jobs.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Jobs with large companies.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Startup jobs.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-To apply this week.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Already applied.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Positive feedback.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Negative feedback.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Job offers.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Retirement Accounts is a full eleven-file template with no free prefix below Misc.
            Case "Retirement Accounts"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' In "010-401Ks.xml" digits follow straight after the dash. Sorting still
                    ' depends on the first three characters, so those extra digits do not move it
                    ' from first place.
                    File.Create(dts.subdirkey & "stages/010-401Ks.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Pensions.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-IRAs.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-ROTH IRAs.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Mutual funds.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Bank accounts.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Home Equity.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Real Estate.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Social Security.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Other income.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Personal Address History creates ten files: 010 to 090, then Misc. Prefix 100 is
            ' left unused.
            Case "Personal Address History"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current Address.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Current City.xml").Close()
                    ' "030-Last 10 years.xml" and "040-Over 10 years.xml" carry numbers in the
                    ' name part. Their order still comes only from the 030 and 040 prefixes.
                    File.Create(dts.subdirkey & "stages/030-Last 10 years.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Over 10 years.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Important event addresses.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Spouse addresses.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Kids addresses.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Parents addresses.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Friends addresses.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Sales Leads creates eight files, 010 to 070 plus Misc. A listing shows "010-New
            ' Leads.xml" first and "070-Followup Needed.xml" last before Misc.
            Case "Sales Leads"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-New Leads.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Contact Established.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Close in 6 months.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Bid Due.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Proposal Submitted.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Bid Won.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Followup Needed.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Marketing Events has the same eight-file shape as Sales Leads: seven numbered
            ' entries from 010 to 070, then Misc.
            Case "Marketing Events"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Events being planned.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Funding allocated.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-In Progress.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Event Completed.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Results Evaluation.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Lessons Learned.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Followup.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Weekly Tasks fills all eleven slots from 010 to 110.
            Case "Weekly Tasks"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-High priority tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Medium priority tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Resume worthy tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Yearly review reminders.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Team tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-External tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Special Awards tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Training tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Special tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Personal tasks.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Executive Info Records is another full eleven-file set. "100-Strategy
            ' Information.xml" sits directly below Misc.
            Case "Executive Info Records"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-High priority Info.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Medium priority Info.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Current year records.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Historical records.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Team personal info.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Reliable direct reports.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Tech experts.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Financial experts.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Special Goto people.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Strategy Information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Email Templates creates six files: five numbered categories from 010 to 050, then
            ' Misc.
            Case "Email Templates"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Thank You Notes.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Introduction.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Touch base.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Birthday wishes.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Other wishes.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Journalist Info Mgmt uses all eleven slots. It runs from "010-Confirmed Great
            ' Story.xml" to "100-Completed and Published.xml" before Misc.
            Case "Journalist Info Mgmt"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Confirmed Great Story.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-To research more.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Read this great article.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Backpocket stories.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Ready for Publishing.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Share with Peers.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Final Editing.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Review this week.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Review this month.xml").Close()
                    File.Create(dts.subdirkey & "stages/100-Completed and Published.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' All the sports templates from here down to "Other sports" create the same seven file
            ' names. A change meant for every sport has to be made in each of these Case blocks.
            Case "Football data"
                ' Football data creates seven category files, 010 to 060 plus Misc, leaving 070 to
                ' 100 unused. A new folder holds eight files once "000-Unassigned.xml" is added.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' The list here matches Football data name for name. Only the Case label differs, so
            ' the file names alone do not show which sport a folder was made for.
            Case "Basketball data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Same seven names again. A file added to one sport's list here is not added to any
            ' other sport.
            Case "Baseball data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            Case "Hockey data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' Soccer data gives a folder identical in content to every other sports template: the
            ' same seven zero-length files.
            Case "Soccer data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            Case "Cricket data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            Case "Golf data"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' "Other sports" is an explicit label, not the fallback. A sport missing from the
            ' labels above does not land here; it falls to Case Else and gets the generic stage
            ' set instead.
            Case "Other sports"
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    File.Create(dts.subdirkey & "stages/010-Current year.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Previous years.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-High priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Medium priority.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Personal favourites.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Small talk information.xml").Close()
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
            ' This is the fallback for any unrecognised selection. It uses the full 010 to 100
            ' range plus Misc, so an unknown template still gets a complete, ordered set of stage
            ' files.
            Case Else
                ' This uses the same folder-absent test as every named template. An unrecognised
                ' selection therefore leaves an existing folder untouched as well, and only
                ' "000-Unassigned.xml" may be added afterwards.
                If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                    Directory.CreateDirectory(dts.subdirkey & "stages/")
                    ' Stage numbers map to prefixes as ten times the stage number, zero-padded to
                    ' three digits. Stage 1 becomes "010" and Stage 10 becomes "100", which stays
                    ' below Misc at "110".
                    File.Create(dts.subdirkey & "stages/010-Stage 1.xml").Close()
                    File.Create(dts.subdirkey & "stages/020-Stage 2.xml").Close()
                    File.Create(dts.subdirkey & "stages/030-Stage 3.xml").Close()
                    File.Create(dts.subdirkey & "stages/040-Stage 4.xml").Close()
                    File.Create(dts.subdirkey & "stages/050-Stage 5.xml").Close()
                    File.Create(dts.subdirkey & "stages/060-Stage 6.xml").Close()
                    File.Create(dts.subdirkey & "stages/070-Stage 7.xml").Close()
                    File.Create(dts.subdirkey & "stages/080-Stage 8.xml").Close()
                    File.Create(dts.subdirkey & "stages/090-Stage 9.xml").Close()
                    ' Without its prefix "Stage 10" would sort between "Stage 1" and "Stage 2".
                    ' The "100-" prefix places it after "090-Stage 9.xml".
                    File.Create(dts.subdirkey & "stages/100-Stage 10.xml").Close()
                    ' As in every other block, Misc is created last and takes 110. A new Case Else
                    ' folder therefore holds eleven category files plus "000-Unassigned.xml",
                    ' twelve in all.
                    File.Create(dts.subdirkey & "stages/110-Misc.xml").Close()
                End If
        End Select

        ' This runs after the Select for every selection, including Case Else. It is checked
        ' separately from the template files, so "000-Unassigned.xml" is also created inside a
        ' "stages" folder that existed before. Prefix "000" sorts it ahead of every template
        ' category.
        If Not System.IO.File.Exists(dts.subdirkey & "stages/000-Unassigned.xml") Then
            ' A folder created by the Select branch above is already present here, and in that
            ' case this step does nothing.
            If Not System.IO.Directory.Exists(dts.subdirkey & "stages/") Then
                ' When the folder is created here rather than in the Select, no template files
                ' come with it. Only "000-Unassigned.xml" is written into it on the following
                ' lines.
                Directory.CreateDirectory(dts.subdirkey & "stages/")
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

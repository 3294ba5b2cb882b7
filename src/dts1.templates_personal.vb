Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes an empty template for the category named by app_name to temp.xml. The file holds a
    ''' root element named after LabelApp.Text with one empty child element per field. Each category
    ''' is a separate If rather than ElseIf, and since the names all differ at most one block runs.
    ''' When app_name matches none of them, nothing is written and any earlier temp.xml is left as
    ''' it was.
    ''' </summary>
    Private Sub Set_temp_file()
        ' The comparison is an exact string match, so a value with different spelling or an extra
        ' space falls through every block and produces no file.
        If app_name = "Health Records" Then
            ' The path is plain concatenation, so subdirkey must already end in a separator. With
            ' "C:\Logs\" the file is C:\Logs\temp.xml, but without the trailing backslash it
            ' becomes C:\Logstemp.xml. Passing Nothing as the encoding makes the writer use UTF-8
            ' and leave the encoding attribute out of the declaration. An existing file at that
            ' path is truncated and overwritten.
            Dim mywriter_1 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)

            ' With sends each dot call that follows to mywriter_1. The Dim sits inside the If, so
            ' this writer exists only for this block, and each later block opens its own writer on
            ' the same temp.xml path. The root name and the folder are the two values the blocks
            ' take from outside this method, through LabelApp and subdirkey.
            With mywriter_1
                ' Indented output puts each child element on its own line, two spaces in, using
                ' the writer's default Indentation and IndentChar.
                .Formatting = Xml.Formatting.Indented
                ' Writes the declaration <?xml version="1.0"?>. It must come before the first
                ' element, or the writer throws.
                .WriteStartDocument()
                ' The root name comes from LabelApp.Text, not from app_name, so the label and the
                ' chosen field list are not tied together here. Only spaces are replaced, so a
                ' label of "Health Records" gives <Health_Records>.
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' XML element names cannot hold spaces, so each space becomes an underscore and
                ' "Patient Name" is written as Patient_Name. A start followed at once by an end,
                ' with no content between, gives the self-closing form <Patient_Name />.
                .WriteStartElement(Replace("Patient Name", " ", "_"))
                ' The element is ended straight after it starts, so it gets no text and no
                ' attributes. The next WriteStartElement then opens a sibling directly under the
                ' root rather than a child of Patient_Name.
                .WriteEndElement()
                ' Becomes Date_Symptom_Started. Every name passed here is a fixed literal, so a
                ' template's set of elements changes only when this list is edited.
                .WriteStartElement(Replace("Date Symptom Started", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Symptom Name", " ", "_"))
                .WriteEndElement()
                ' The Allergies block also writes Symptom_Description. The same element name can
                ' therefore appear under different roots, depending on which template was
                ' produced.
                .WriteStartElement(Replace("Symptom Description", " ", "_"))
                .WriteEndElement()
                ' Each of the two spaces after Date becomes its own underscore, so this element is
                ' named Date__Symptom_Ended.
                .WriteStartElement(Replace("Date  Symptom Ended", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Visit", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Doctor Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Type of Doctor", " ", "_"))
                .WriteEndElement()
                ' The text has no apostrophe, so only the spaces change, and the names written are
                ' Doctors_Phone_Number and Doctors_Location.
                .WriteStartElement(Replace("Doctors Phone Number", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Doctors Location", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Drugs prescribed", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Referred to Specialist Info", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other Info", " ", "_"))
                .WriteEndElement()
                ' Counting Patient_Name as the first, Comments is the fourteenth child written
                ' here and the last one before the root closes.
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                ' Closes the root element. Every field must be written above this line to end up
                ' inside the root.
                .WriteEndElement()
                ' This also closes any element still left open, so a missing WriteEndElement above
                ' would not raise an error here and would instead shift the nesting.
                .WriteEndDocument()
                ' Close flushes the buffered text and releases the file. Until it runs, temp.xml
                ' may be incomplete and stays open, and a later write to the same path would fail.
                .Close()
            End With

        End If

        ' Every block repeats the same writer steps; only the list of child elements changes. The
        ' children appear in the file in the order they are written here.
        If app_name = "Home Repair" Then
            ' Home Repair yields eleven empty children, from Type_of_Maintenance to Comments. The
            ' constructor opens the file at once. If the folder in subdirkey does not exist, it
            ' throws DirectoryNotFoundException; if temp.xml cannot be opened for writing, it
            ' throws before truncating. In both cases any earlier temp.xml stays as it was.
            Dim mywriter_2 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_2
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                ' The root name is computed on each call from the label's current text, so
                ' LabelApp must already show the intended title before this method runs. The same
                ' app_name can give differently named roots at different times.
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Type of Maintenance", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Event", " ", "_"))
                .WriteEndElement()
                ' Only spaces are changed, so the hyphen stays and the name is
                ' Who_fixed_problem_-_Company_Name. A hyphen is allowed inside an XML name but not
                ' as its first character.
                .WriteStartElement(Replace("Who fixed problem - Company Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Description of problem", " ", "_"))
                .WriteEndElement()
                ' Becomes Address_of_Company, and two lines down Phone_Number_of_Company.
                ' Retirement Accounts writes Phone_number_of_company with a lowercase n and c,
                ' which is a distinct element name.
                .WriteStartElement(Replace("Address of Company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Name of Technician", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Phone Number of Company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Cost to fix", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Rating of work", " ", "_"))
                .WriteEndElement()
                ' Recommend_to_friends is spelled exactly the same here and in the Car Servicing
                ' block, so those two templates share this element name.
                .WriteStartElement(Replace("Recommend to friends", " ", "_"))
                .WriteEndElement()
                ' Comments, the eleventh child, ends the Home Repair list. The WriteEndElement
                ' after its pair belongs to the root.
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Car Servicing" Then
            ' Car Servicing writes eleven children. The root still comes from LabelApp.Text, so
            ' calling this with app_name "Car Servicing" while the label shows another title gives
            ' a root named after that title, holding the car fields.
            Dim mywriter_3 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_3
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' Written as Car_Name_-_Year_-_Make_-_Model, with each hyphen kept between
                ' underscores.
                .WriteStartElement(Replace("Car Name - Year - Make - Model", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Servicing", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Type of Servicing", " ", "_"))
                .WriteEndElement()
                ' Becomes Serviced_at_-_Company_Name, and the next one Serviced_By_-_Person_Name.
                ' The two differ in the case of at and By, and that case is kept.
                .WriteStartElement(Replace("Serviced at - Company Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Serviced By - Person Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Car Miles", " ", "_"))
                .WriteEndElement()
                ' Address_and_Phone_of_Company holds both contact parts in one element, whereas
                ' Home Repair splits address and phone into two elements.
                .WriteStartElement(Replace("Address and Phone of Company", " ", "_"))
                .WriteEndElement()
                ' The single word Cost has no spaces, so Replace returns it unchanged.
                .WriteStartElement(Replace("Cost", " ", "_"))
                .WriteEndElement()
                ' XML names are case sensitive, so Rating_of_Work here and Rating_of_work in the
                ' home repair template are different element names.
                .WriteStartElement(Replace("Rating of Work", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Recommend to friends", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Travel Records" Then
            ' Travel Records writes eleven children and ends with Other_Comments rather than
            ' Comments. A lookup for an element named Comments finds none in this template.
            Dim mywriter_4 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_4
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' Travelled_to_place comes first and Travelled_from_place comes sixth, so the two
                ' place fields are not next to each other in the file.
                .WriteStartElement(Replace("Travelled to place", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Start Date of Travel", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Names of people who travelled", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("End date of Travel", " ", "_"))
                .WriteEndElement()
                ' The spaces around each hyphen are replaced, so this becomes
                ' Travelled_by_-_car_-_airline_name.
                .WriteStartElement(Replace("Travelled by - car - airline name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Travelled from place", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Hotel name and phone number", " ", "_"))
                .WriteEndElement()
                ' Recommend_hotel_to_friends is a different element name from Recommend_to_friends
                ' in the two service templates.
                .WriteStartElement(Replace("Recommend hotel to friends", " ", "_"))
                .WriteEndElement()
                ' The lowercase start is kept as is, giving cost_of_trip.
                .WriteStartElement(Replace("cost of trip", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Memorable events", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Other Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Book Reading" Then
            ' Book Reading writes ten children, from My_Name to Comments.
            Dim mywriter_5 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_5
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' My_Name and the next field, Book_Name, both keep their capital N, because names
                ' are written with their case exactly as typed here.
                .WriteStartElement(Replace("My Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Book Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date Started Reading", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Author", " ", "_"))
                .WriteEndElement()
                ' Date_Started_Reading and Date_Completed_Reading are the third and fifth
                ' children, with Author between them.
                .WriteStartElement(Replace("Date Completed Reading", " ", "_"))
                .WriteEndElement()
                ' Written as Fiction_or_non-fiction; the hyphen inside the word is kept.
                .WriteStartElement(Replace("Fiction or non-fiction", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Recommended By", " ", "_"))
                .WriteEndElement()
                ' Becomes Summary_in_a_few_lines. A one-letter word such as a stays as its own
                ' segment between underscores.
                .WriteStartElement(Replace("Summary in a few lines", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Quotable phrases from Book", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Passwords Storage" Then
            ' Passwords Storage writes ten children. As in every block, no values are written,
            ' only empty elements with these names.
            Dim mywriter_6 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_6
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Account Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Account Website URL", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Account UserId", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Password", " ", "_"))
                .WriteEndElement()
                ' Becomes Security_Q_and_A, with each single letter kept as its own segment.
                .WriteStartElement(Replace("Security Q and A", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date last set", " ", "_"))
                .WriteEndElement()
                ' PIN has no spaces and stays uppercase. XML names are case sensitive, so Pin
                ' would be a different element.
                .WriteStartElement(Replace("PIN", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Any other security Info", " ", "_"))
                .WriteEndElement()
                ' Becomes EmailId_used_on_Account. The Jobs block writes the similar word in
                ' lowercase, inside Phone_Number_and_emailid.
                .WriteStartElement(Replace("EmailId used on Account", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Stocks" Then
            ' Stocks writes eleven children. The first is Ticker, which has no spaces and is
            ' written unchanged.
            Dim mywriter_7 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_7
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Ticker", " ", "_"))
                .WriteEndElement()
                ' The Jobs block also writes Company_Name, so both templates have an element of
                ' exactly this name.
                .WriteStartElement(Replace("Company Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Event at the Company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Company location and website", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Business type", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Stock price today", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Who referred this stock", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Why did they refer it", " ", "_"))
                .WriteEndElement()
                ' The digits are allowed because they are not the first character of the name,
                ' which is My_interest_level_on_a_scale_of_10.
                .WriteStartElement(Replace("My interest level on a scale of 10", " ", "_"))
                .WriteEndElement()
                ' Why_does_it_interest_me comes after the interest-level field and before
                ' Comments, which is the eleventh child.
                .WriteStartElement(Replace("Why does it interest me", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Student Coursework" Then
            ' Student Coursework writes twelve children, from Year_or_Grade to Comments.
            Dim mywriter_8 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_8
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Year or Grade", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Course Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Assignment name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Teacher name", " ", "_"))
                .WriteEndElement()
                ' Deadline and Status, the fifth and sixth children, are single words and pass
                ' through Replace unchanged.
                .WriteStartElement(Replace("Deadline", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Status", " ", "_"))
                .WriteEndElement()
                ' Becomes Related_material_Information_websites_etc. The text holds only letters
                ' and spaces, so the name holds only letters and underscores.
                .WriteStartElement(Replace("Related material Information websites etc", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Issues to resolve", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Discuss with", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Books to refer", " ", "_"))
                .WriteEndElement()
                ' Becomes Save_Information, the eleventh child, with Comments after it as the
                ' twelfth.
                .WriteStartElement(Replace("Save Information", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Allergies" Then
            ' Allergies writes twelve children. Its second child, Symptom_Description, has the
            ' same name as the fourth child of the Health Records template.
            Dim mywriter_9 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_9
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Suspected allergen", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Symptom Description", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Severity", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("First time or repeat", " ", "_"))
                .WriteEndElement()
                ' Becomes Date_and_time_of_event. Home Repair writes Date_of_Event with a capital
                ' E, which is a different name.
                .WriteStartElement(Replace("Date and time of event", " ", "_"))
                .WriteEndElement()
                ' Long names are not shortened: this becomes
                ' Other_possible_causes_for_the_allergic_reaction.
                .WriteStartElement(Replace("Other possible causes for the allergic reaction", " ", "_"))
                .WriteEndElement()
                ' Becomes Symptom_lasted_for. The trailing word is kept, so the name ends in _for.
                .WriteStartElement(Replace("Symptom lasted for", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Drugs or healing process", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Information sources", " ", "_"))
                .WriteEndElement()
                ' Becomes Urgent_contact_Info, keeping the capital I.
                .WriteStartElement(Replace("Urgent contact Info", " ", "_"))
                .WriteEndElement()
                ' Becomes Cause_and_effect_reasoning, the eleventh child, just before Comments.
                .WriteStartElement(Replace("Cause and effect reasoning", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Friends Addresses" Then
            ' Friends Addresses writes twelve children. Unlike most templates it has no Comments
            ' element, and Landmarks_to_note_ is its last child.
            Dim mywriter_10 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_10
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' Name_of_friend, Address and Last_visited have no trailing spaces. Only the
                ' padded fields after them end in underscores.
                .WriteStartElement(Replace("Name of friend", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Address", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Last visited", " ", "_"))
                .WriteEndElement()
                ' Trailing spaces also turn into underscores, so "Phone numbers  " is written as
                ' Phone_numbers__. The same holds for every padded name in this block, e.g.
                ' Birthdays__ and Common_Interests__.
                .WriteStartElement(Replace("Phone numbers  ", " ", "_"))
                .WriteEndElement()
                ' The two trailing spaces give Email_id__, so a lookup by the name Email_id would
                ' not match this element.
                .WriteStartElement(Replace("Email id  ", " ", "_"))
                .WriteEndElement()
                ' Becomes Distance_from_my_house__ with two trailing underscores.
                .WriteStartElement(Replace("Distance from my house  ", " ", "_"))
                .WriteEndElement()
                ' Becomes Names_of_spouse_and_children__, again with two trailing underscores.
                .WriteStartElement(Replace("Names of spouse and children  ", " ", "_"))
                .WriteEndElement()
                ' Becomes Works_at_company__.
                .WriteStartElement(Replace("Works at company  ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Birthdays  ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Common Interests  ", " ", "_"))
                .WriteEndElement()
                ' Becomes Directions_as_sent_by_friend__, the eleventh child and the last of the
                ' fields padded with two spaces.
                .WriteStartElement(Replace("Directions as sent by friend  ", " ", "_"))
                .WriteEndElement()
                ' One trailing space here gives Landmarks_to_note_ with a single underscore at the
                ' end.
                .WriteStartElement(Replace("Landmarks to note ", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Shopping Lists" Then
            ' Shopping Lists writes eleven children, from Item_name to Comments.
            Dim mywriter_11 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_11
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Item name", " ", "_"))
                .WriteEndElement()
                ' Becomes Buy_now_or_later, and the next one Buy_from_which_store.
                .WriteStartElement(Replace("Buy now or later", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Buy from which store", " ", "_"))
                .WriteEndElement()
                ' Date_of_Entry keeps its capital E, while the Jobs block writes
                ' Date_of_Information with a capital I, so each template keeps its own casing.
                .WriteStartElement(Replace("Date of Entry", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Item entered by", " ", "_"))
                .WriteEndElement()
                ' Becomes Item_approx_cost, with the shortened word kept as typed.
                .WriteStartElement(Replace("Item approx cost", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Gift to whom", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Websites with more info", " ", "_"))
                .WriteEndElement()
                ' Quantity_to_buy is an empty element, so no default quantity is written.
                .WriteStartElement(Replace("Quantity to buy", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Item description", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Outstanding Debt" Then
            ' Outstanding Debt writes twelve children, from Debt_Name to Comments.
            Dim mywriter_12 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_12
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Debt Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Debt Type", " ", "_"))
                .WriteEndElement()
                ' Becomes Debt_website_and_contact_Info. It is followed by
                ' Debt_Amount_outstanding, Debt_since_date and Debt_already_paid.
                .WriteStartElement(Replace("Debt website and contact Info", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Debt Amount outstanding", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Debt since date", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Debt already paid", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Target date to pay in full", " ", "_"))
                .WriteEndElement()
                ' Becomes Interest_Rate. The template holds no number or percent sign, only the
                ' empty element.
                .WriteStartElement(Replace("Interest Rate", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Min Monthly Payment", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Contact phone number", " ", "_"))
                .WriteEndElement()
                ' Becomes Strategy_to_pay_debt_off, the eleventh child, before Comments.
                .WriteStartElement(Replace("Strategy to pay debt off", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Weight and Exercise" Then
            ' Weight and Exercise writes nine children, the same count as Personal Address
            ' History, and fewer than any other block.
            Dim mywriter_13 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_13
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Date of recording", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Reason to record", " ", "_"))
                .WriteEndElement()
                ' Weight is a single word and is written unchanged. It is the third child, after
                ' Date_of_recording and Reason_to_record.
                .WriteStartElement(Replace("Weight", " ", "_"))
                .WriteEndElement()
                ' Becomes Weekly_exercise_count, followed by Diet_Control_criteria.
                .WriteStartElement(Replace("Weekly exercise count", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Diet Control criteria", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Problems with exercising", " ", "_"))
                .WriteEndElement()
                ' Becomes Type_of_workout. Kids Activities writes Type_of_Activity and Home Repair
                ' writes Type_of_Maintenance, so the Type_of prefix appears in several templates
                ' with different endings.
                .WriteStartElement(Replace("Type of workout", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Strategy to lose weight", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Kids Activities" Then
            ' Kids Activities writes twelve children, from Date_of_Activity to Comments.
            Dim mywriter_14 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_14
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Date of Activity", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Type of Activity", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Location", " ", "_"))
                .WriteEndElement()
                ' Becomes Kid_Name, the fourth child.
                .WriteStartElement(Replace("Kid Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Schedule details", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Cost for activity", " ", "_"))
                .WriteEndElement()
                ' Becomes Date_Ending, the seventh child, several fields after Date_of_Activity.
                .WriteStartElement(Replace("Date Ending", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Stuff to buy for activity", " ", "_"))
                .WriteEndElement()
                ' Becomes Contact_Info_of_coach_or_organizer, the ninth child.
                .WriteStartElement(Replace("Contact Info of coach or organizer", " ", "_"))
                .WriteEndElement()
                ' The trailing space makes this Time_commitment_, and the next field likewise ends
                ' in one underscore as Notes_for_Management_of_time_.
                .WriteStartElement(Replace("Time commitment ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Notes for Management of time ", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Jobs" Then
            ' Jobs writes fourteen children, from Applicant_Name to Comments. That is as many as
            ' Health Records, and no block writes more.
            Dim mywriter_15 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_15
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Applicant Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Job Title", " ", "_"))
                .WriteEndElement()
                ' This Company_Name has the same name as the second child of the Stocks template.
                .WriteStartElement(Replace("Company Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Job Location", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Source of Information", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Information", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Job Salary", " ", "_"))
                .WriteEndElement()
                ' Becomes Phone_Number_and_emailid, one element for both kinds of contact.
                .WriteStartElement(Replace("Phone Number and emailid", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("People I know at company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date Resume sent", " ", "_"))
                .WriteEndElement()
                ' Becomes My_Interest_level. Stocks writes My_interest_level_on_a_scale_of_10,
                ' with a lowercase i and a longer name, so the two names do not match.
                .WriteStartElement(Replace("My Interest level", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Job Description", " ", "_"))
                .WriteEndElement()
                ' Becomes Cover_letter, the thirteenth child, just before Comments.
                .WriteStartElement(Replace("Cover letter", " ", "_"))
                .WriteEndElement()

                ' Comments is the last child in this template, as in most of the others.
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        ' Like the other blocks, this writes only element names. Every field is left empty for the
        ' user to fill in later.
        If app_name = "Retirement Accounts" Then
            ' Retirement Accounts writes eleven children, from Account_Name to Comments. Its first
            ' child has the same name, Account_Name, as the first child of Passwords Storage.
            Dim mywriter_16 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_16
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Account Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Account Type", " ", "_"))
                .WriteEndElement()
                ' Becomes Account_website_and_location. Account_value and Account_number follow
                ' it, each with a lowercase word after Account.
                .WriteStartElement(Replace("Account website and location", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Account value", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Account number", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Beneficiary Details", " ", "_"))
                .WriteEndElement()
                ' Becomes PIN_or_password as one element, whereas Passwords Storage writes PIN and
                ' Password as two separate elements.
                .WriteStartElement(Replace("PIN or password", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Source of money", " ", "_"))
                .WriteEndElement()
                ' Becomes Phone_number_of_company, lowercase except for its first letter.
                .WriteStartElement(Replace("Phone number of company", " ", "_"))
                .WriteEndElement()
                ' Becomes Money_in_which_Mutual_funds_or_stock, the tenth child.
                .WriteStartElement(Replace("Money in which Mutual funds or stock", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
        End If

        If app_name = "Personal Address History" Then
            ' Personal Address History writes nine children, from Address_start_and_end_date to
            ' Comments.
            Dim mywriter_17 As New System.Xml.XmlTextWriter(subdirkey & "temp.xml", Nothing)
            With mywriter_17
                .Formatting = Xml.Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                ' Written as Address_start_and_end_date, a single element rather than separate
                ' start and end fields.
                .WriteStartElement(Replace("Address start and end date", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Street Address", " ", "_"))
                .WriteEndElement()
                ' Written as City_State_and_Zip, one element holding all three parts.
                .WriteStartElement(Replace("City State and Zip", " ", "_"))
                .WriteEndElement()
                ' No other template writes an element named exactly Phone_Number.
                ' Doctors_Phone_Number and Contact_phone_number are different elements.
                .WriteStartElement(Replace("Phone Number", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Neighborhood Contacts", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Type of house", " ", "_"))
                .WriteEndElement()
                ' Becomes Mortgage_or_rent_details, a single element for either kind of housing
                ' cost.
                .WriteStartElement(Replace("Mortgage or rent details", " ", "_"))
                .WriteEndElement()
                ' Becomes Major_Events_at_that_residence, the eighth child, before Comments.
                .WriteStartElement(Replace("Major Events at that residence", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                ' The writer is not in a Using or Try block. If any earlier call in this block
                ' throws, the exception leaves the method before this Close runs.
                .Close()
            End With

        End If
    End Sub

End Class

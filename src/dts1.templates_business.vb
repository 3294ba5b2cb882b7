' Writes an empty XML template file, temp.xml, that lists the fields of one business record type,
' and picks the field list by the current app_name. The one method builds the file with an
' XmlTextWriter. It writes a root element named after the on-screen application label, then one
' empty child element per field. In every name, spaces become underscores so each forms a legal
' XML element name. The form fields app_name and LabelApp must be set before the call, because
' app_name picks the branch and LabelApp names the root. Every branch writes to the same path, so
' each call replaces whatever temp.xml held before.
Imports System.Xml

Partial Public Class dts1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects which field list Set_temp_file_business writes; it must equal one of the six names
    ''' tested there exactly, otherwise no template file is produced.
    ''' </summary>
    Public app_name As String
    Public main_app As String
    Public app_folder As String
    Public dir As String
    Public dirv3 As String
    Public max_allowed As Integer
    Public trial_days As Integer
    Public prev_sort_num As Integer
    ''' <summary>
    ''' Its Text names the root element of the generated template once spaces become underscores, so
    ''' a label reading Sales Leads gives a root of Sales_Leads.
    ''' </summary>
    Public LabelApp As System.Windows.Forms.Label

    ''' <summary>
    ''' The If blocks below are separate rather than ElseIf, but the six names differ, so at most
    ''' one runs per call. Every branch follows the same sequence: declaration, open root, empty
    ''' field elements, close root, end document, close file.
    ''' </summary>
    Private Sub Set_temp_file_business()


        If app_name = "Sales Leads" Then


            ' The path is plain concatenation, so subdirkey needs a trailing separator for
            ' temp.xml to land inside that folder. Passing Nothing as the encoding makes the
            ' writer use UTF-8, and an existing temp.xml is overwritten.
            Dim xOutput As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput
                ' Indented formatting puts each element on its own line, which keeps the template
                ' readable when opened by hand.
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                ' The root stays open until the second WriteEndElement after the last field, so
                ' every field element nests inside it.
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                .WriteStartElement(Replace("Product Name", " ", "_"))
                ' Ending an element that has no content makes the writer emit a self-closing tag
                ' such as Product_Name with a trailing slash, which is what leaves every field
                ' blank in the template.
                .WriteEndElement()
                .WriteStartElement(Replace("Target Company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Lead", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Lead Short Description", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Sales Person Assigned", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Potential size of contract", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Contact at Target Company", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Phone number and email", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Sales Strategy", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                ' This closes the root; WriteEndDocument would also close any element still left
                ' open.
                .WriteEndElement()
                .WriteEndDocument()
                ' Close flushes the buffered output and releases the file handle, so temp.xml is
                ' complete and no longer locked once the method returns.
                .Close()


            End With

        End If


        ' This branch writes the longest list, fourteen empty fields, under the same root naming
        ' rule.
        If app_name = "Marketing Events" Then

            'XML Data Island for Marketing Events

            Dim xOutput_marketing As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput_marketing
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                .WriteStartElement(Replace("Product Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Event Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Location", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Lead Person", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Event", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Team Information", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Vision", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Mission", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Objective", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Total Cost", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Total Budget", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Research Comments", " ", "_"))
                .WriteEndElement()
                ' Here Sales Leads is only a field name inside the marketing template, unrelated
                ' to the Sales Leads branch above; it is written as Sales_Leads.
                .WriteStartElement(Replace("Sales Leads", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Event Effectiveness", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()


            End With

        End If

        ' Ten fields, written with the same pattern as the branches above.
        If app_name = "Weekly Tasks" Then
            Dim xOutput_weekly As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput_weekly
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))
                .WriteStartElement(Replace("Week Starting", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Task Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Task Type", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Task Status", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Task Description", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Any Issues", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Dependencies", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Complete By", " ", "_"))
                .WriteEndElement()
                ' Only spaces are replaced, so the hyphen survives and the element becomes
                ' If_eligible_-_rewrite_and_include_in_Resume. That is still a valid XML name
                ' because a hyphen may appear after the first character.
                .WriteStartElement(Replace("If eligible - rewrite and include in Resume", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()

            End With

        End If


        ' Nine fields describing a responsible person and their task, in the same nested layout.
        If app_name = "Executive Info Records" Then


            Dim xOutput_exec As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput_exec

                .Formatting = Formatting.Indented

                .WriteStartDocument()

                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                .WriteStartElement(Replace("Company Name and Division", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("High Level Mission", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Who is responsible", " ", "_"))
                .WriteEndElement()
                ' Case is kept as written, since Replace changes nothing but spaces, giving
                ' their_phone_number_and_email.
                .WriteStartElement(Replace("their phone number and email", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Description of their task", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Performance rating on task", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of task", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Task Strategy", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()


            End With

        End If


        ' The shortest template, six fields.
        If app_name = "Email Templates" Then


            Dim xOutput_emt As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput_emt
                .Formatting = Formatting.Indented
                .WriteStartDocument()
                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                .WriteStartElement(Replace("Template Name", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Date of Template", " ", "_"))
                .WriteEndElement()
                ' As with the weekly template, the hyphen is kept, giving
                ' Style_of_Template_-_formal_or_casual.
                .WriteStartElement(Replace("Style of Template - formal or casual", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Subject line", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Text of Email", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                .Close()


            End With

        End If

        ' Eight fields for story records, closing the chain of six possible templates.
        If app_name = "Journalist Info Mgmt" Then


            Dim xOutput_jim As New XmlTextWriter(subdirkey & "temp.xml", Nothing)

            With xOutput_jim

                .Formatting = Formatting.Indented

                .WriteStartDocument()

                .WriteStartElement(Replace(LabelApp.Text, " ", "_"))

                .WriteStartElement(Replace("Story Title", " ", "_"))
                .WriteEndElement()
                ' A one-word name passes through Replace unchanged and is written as Date.
                .WriteStartElement(Replace("Date", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Story Source", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Short Description", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Full Text", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Website", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Contact Info", " ", "_"))
                .WriteEndElement()
                .WriteStartElement(Replace("Comments", " ", "_"))
                .WriteEndElement()
                .WriteEndElement()
                .WriteEndDocument()
                ' After this last branch the method ends. When app_name matched none of the six
                ' names, no writer was opened, and any earlier temp.xml is left as it was.
                .Close()


            End With

        End If

    End Sub


End Class

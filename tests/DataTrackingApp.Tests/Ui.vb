''' <summary>
''' Test scaffolding: each test works in a fresh scratch folder (the program's "C:/..." tree lands
''' there), starts from fresh default forms, and answers the modal dialogs a job opens with a
''' timer, the way a user would. xdg-open, to which the program hands addresses and reports, is
''' replaced on PATH by a script that only logs what it was handed.
''' </summary>
Friend Module Ui
    ''' <summary>What each answered dialog showed: its title, its labels and a message box's text.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly steps As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private failure As Exception
    Private last_answer As Date
    Private ReadOnly opened_log As String = Path.Combine(Path.GetTempPath(), "dta-tests-bin", "opened.log")

    ''' <summary>Fresh scratch folder as the current folder, fresh default forms, empty logs.</summary>
    Public Function NewScratch() As String
        Reset_forms()
        Dim bin As String = Path.GetDirectoryName(opened_log)
        If Not File.Exists(Path.Combine(bin, "xdg-open")) Then
            Directory.CreateDirectory(bin)
            File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & opened_log & "'" & vbLf)
            Process.Start(New ProcessStartInfo("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """") With {.UseShellExecute = False}).WaitForExit()
        End If
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(bin) Then
            Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        File.WriteAllText(opened_log, "")
        Dim scratch As String = Path.Combine(Path.GetTempPath(), "dta-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(scratch)
        Directory.SetCurrentDirectory(scratch)
        Shown.Clear()
        Return scratch
    End Function

    ''' <summary>Disposes every default form instance, so the next use builds a new one.</summary>
    Public Sub Reset_forms()
        Dim forms As Object = Data_Tracking_App.My.MyProject.Forms
        For Each p As Reflection.PropertyInfo In forms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) AndAlso p.CanWrite Then p.SetValue(forms, Nothing, Nothing)
        Next
    End Sub

    ''' <summary>What xdg-open was handed so far, one line each, sorted.</summary>
    Public Function Opened() As String()
        ' xdg-open runs on its own: wait until the log stops growing.
        Dim seen As String() = {}
        For i As Integer = 1 To 10
            Threading.Thread.Sleep(300)
            Dim now_seen As String() = File.ReadAllLines(opened_log)
            If now_seen.Length > 0 And now_seen.Length = seen.Length Then Exit For
            seen = now_seen
        Next
        Return File.ReadAllLines(opened_log).OrderBy(Function(l) l, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>The main window as the program starts it; the splash (and on the first start the
    ''' welcome screen) is answered by Continue/OK, then the given answers follow.</summary>
    Public Function Start_main(ByVal ParamArray answers() As Action(Of Form)) As Data_Tracking_App.Applist
        Dim main As Data_Tracking_App.Applist = Data_Tracking_App.My.MyProject.Forms.Applist
        Run(Sub() main.Show(), answers)
        Return main
    End Function

    ''' <summary>Runs the job here; each modal dialog it opens goes, newest first, to the next
    ''' answer. Fails when an answer fails, a dialog comes that no answer is left for, or an answer
    ''' is left over.</summary>
    Public Sub Run(ByVal job As Action, ByVal ParamArray answers() As Action(Of Form))
        steps.Clear()
        handled.Clear()
        failure = Nothing
        For Each a As Action(Of Form) In answers
            steps.Enqueue(a)
        Next
        Dim t As New Timer With {.Interval = 40}
        AddHandler t.Tick, AddressOf Tick
        t.Start()
        Try
            job()
            Application.DoEvents()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Dim recent As String = String.Join(" / ", Shown.Skip(Math.Max(0, Shown.Count - 3)).Select(Function(d) Left(d, 160)))
        If failure IsNot Nothing Then Throw New Exception(failure.Message & " | last dialogs: " & recent, failure)
        Assert.True(steps.Count = 0, steps.Count & " expected dialog(s) did not open; last dialogs: " & recent)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If top Is Nothing Then Return
        If handled.Contains(top) Then
            ' An answer that left its dialog open for long has failed; close it so the job ends.
            If (Now - last_answer).TotalSeconds > 20 Then
                If failure Is Nothing Then failure = New Exception("Dialog left open: " & Describe(top))
                last_answer = Now
                For Each stuck As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).Reverse().ToList()
                    stuck.Close()
                Next
            End If
            Return
        End If
        last_answer = Now
        handled.Add(top)
        ' A default form shown again later is a new dialog.
        AddHandler top.VisibleChanged, Sub() If Not top.Visible Then handled.Remove(top)
        Shown.Add(Describe(top))
        If steps.Count = 0 Then
            If failure Is Nothing Then failure = New Exception("Unexpected dialog: " & Describe(top))
            top.Close()
            Return
        End If
        Dim answer As Action(Of Form) = steps.Dequeue()
        top.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    answer(top)
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                    top.Close()
                End Try
            End Sub))
    End Sub

    Public Function Describe(ByVal f As Form) As String
        Dim parts As New List(Of String) From {f.Text}
        Dim message As Reflection.FieldInfo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If message IsNot Nothing Then parts.Add(CStr(message.GetValue(f)))
        For Each c As Control In All(f)
            If TypeOf c Is Label Then parts.Add(c.Text)
        Next
        Return String.Join(" | ", parts)
    End Function

    ''' <summary>Every control under the given one.</summary>
    Public Function All(ByVal parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each c As Control In parent.Controls
            found.Add(c)
            found.AddRange(All(c))
        Next
        Return found
    End Function

    ' --- answers ---

    ''' <summary>Clicks the button with this caption (a message box's OK, Yes, No, Cancel ...).</summary>
    Public Function Click(ByVal caption As String) As Action(Of Form)
        Return Sub(f) All(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = caption).PerformClick()
    End Function

    ''' <summary>Types into an InputBox (or any form's first text box) and clicks OK.</summary>
    Public Function Enter_text(ByVal text As String, Optional ByVal caption As String = "OK") As Action(Of Form)
        Return Sub(f)
                   All(f).OfType(Of TextBox)().First().Text = text
                   Click(caption)(f)
               End Sub
    End Function

    ''' <summary>Ticks the form's check box, then clicks the button.</summary>
    Public Function Tick_and(ByVal caption As String) As Action(Of Form)
        Return Sub(f)
                   All(f).OfType(Of CheckBox)().First().Checked = True
                   Click(caption)(f)
               End Sub
    End Function

    ''' <summary>Checks that the dialog shows this text, then clicks the button.</summary>
    Public Function Says(ByVal text As String, Optional ByVal caption As String = "OK") As Action(Of Form)
        Return Sub(f)
                   Assert.Contains(text, Describe(f))
                   Click(caption)(f)
               End Sub
    End Function

    ''' <summary>Answers an open-file dialog with this file.</summary>
    Public Function Pick_file(ByVal file As String) As Action(Of Form)
        Return Sub(f)
                   All(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   Click("Open")(f)
               End Sub
    End Function

    ''' <summary>Raises a link label's or menu item's click, or a list's item activation (double
    ''' click or Enter), as a user does.</summary>
    Public Sub Activate(ByVal target As Object)
        If TypeOf target Is LinkLabel Then
            Dim link As LinkLabel = CType(target, LinkLabel)
            Dim raise As Reflection.MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            raise.Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        ElseIf TypeOf target Is ListView Then
            GetType(ListView).GetMethod("OnItemActivate", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, New Object() {EventArgs.Empty})
        Else
            CType(target, ToolStripItem).PerformClick()
        End If
    End Sub

    ' --- the program's ways in ---

    ''' <summary>The main window started in a fresh folder: the splash and the welcome screen of the
    ''' first start are answered.</summary>
    Public Function Start_fresh() As Data_Tracking_App.Applist
        Return Start_main(Click("Continue to Apps"), Click("Continue"))
    End Function

    ''' <summary>Opens Personal Address History from the main window (its notice answered), then
    ''' the records form from the stage button "010-Current Address". The job runs there before
    ''' the form is closed; the job's own dialogs take the answers.</summary>
    Public Sub In_records_form(ByVal main As Data_Tracking_App.Applist, ByVal job As Action(Of Data_Tracking_App.dts1), ByVal ParamArray answers() As Action(Of Form))
        Dim all_answers As New List(Of Action(Of Form)) From {
            Sub(f)
                job(CType(f, Data_Tracking_App.dts1))
                f.Close()
            End Sub}
        all_answers.AddRange(answers)
        In_tracker(main, main.Button16, Sub(f)
                                            Stage_button(f, "010-Current Address").PerformClick()
                                            f.Close()
                                        End Sub, all_answers.ToArray())
    End Sub

    ''' <summary>Clicks a tracker's button on the main window: its notice (if one is still shown)
    ''' is ticked off, the stages screen goes to on_stages, then the other answers follow.</summary>
    Public Sub In_tracker(ByVal main As Data_Tracking_App.Applist, ByVal button As Button, ByVal on_stages As Action(Of Form), ByVal ParamArray answers() As Action(Of Form))
        Dim all_answers As New List(Of Action(Of Form))
        If Not (File.Exists(main.dirv3 & "settings/enc_disp_off.txt") And File.Exists(main.dirv3 & "settings/file_disp_off.txt")) Then
            all_answers.Add(Tick_and("OK"))
        End If
        all_answers.Add(on_stages)
        all_answers.AddRange(answers)
        Run(Sub() button.PerformClick(), all_answers.ToArray())
    End Sub

    Public Function Stage_button(ByVal stages As Form, ByVal stage As String) As Button
        Return All(stages).OfType(Of Button)().First(Function(b) b.Name = stage)
    End Function

    ''' <summary>The record form's field boxes, in order.</summary>
    Public Function Fields(ByVal d As Data_Tracking_App.dts1) As List(Of TextBox)
        Return d.Panel1.Controls(0).Controls.OfType(Of TextBox)().ToList()
    End Function

    ''' <summary>Fills the record form's first fields with these values.</summary>
    Public Sub Fill(ByVal d As Data_Tracking_App.dts1, ByVal ParamArray values() As String)
        For i As Integer = 0 To values.Length - 1
            Fields(d)(i).Text = values(i)
        Next
    End Sub
End Module

''' <summary>Each test starts in its own scratch folder with fresh forms.</summary>
Public MustInherit Class Scratch_test
    Implements IDisposable

    Protected Const dir As String = "C:/EvraNo Data Tracking Apps/"
    Protected Const dirv3 As String = dir & "EvraNo Data Tracking Apps v3/"
    Protected Const print As String = dirv3 & "print/"
    Protected ReadOnly scratch As String = Ui.NewScratch()

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Reset_forms()
    End Sub
End Class

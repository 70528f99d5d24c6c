<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs a test as the program runs: one UI thread, its own working directory, dialogs answered.</summary>
Module Ui

    ''' <summary>Runs body on a new thread, so that the default form instances are new, in a new working
    ''' directory that holds a folder named progwag\dane, so that Form1_Load shows no box.</summary>
    Sub Run(ByVal body As Action)
        Dim dir = Path.Combine(Path.GetTempPath(), "waga-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "progwag\dane"))
        Directory.SetCurrentDirectory(dir)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          AddHandler Application.ThreadException, Sub(s, e) failure = e.Exception
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                          For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                              f.Dispose()
                                          Next
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        If Not t.Join(120000) Then Throw New TimeoutException("the test's window did not close")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ''' <summary>Lets the window's events run until done() holds, 10 seconds at the most.</summary>
    Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim until = Now.AddSeconds(10)
        Do Until done() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Form1's default instance, shown as the program shows it.</summary>
    Function Open() As Form1
        App.Forms.Form1.Show()
        Return App.Forms.Form1
    End Function

    ''' <summary>Runs act and answers the modal forms that it opens, in order, one reply each, once the window
    ''' manager has activated them. Returns what each showed: a form's title, and a message box's text after it.</summary>
    Function Answer(ByVal act As Action, ByVal ParamArray replies() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim last As Form = Nothing, active As Form = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim top = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If top Is Nothing OrElse top Is last OrElse Form.ActiveForm IsNot top Then Return
                                   ' One tick more, so that the form's Activated handlers have run.
                                   If active IsNot top Then
                                       active = top
                                       Return
                                   End If
                                   last = top
                                   active = Nothing
                                   Dim text = top.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   seen.Add(top.Text & If(text Is Nothing, "", "|" & CStr(text.GetValue(top))))
                                   If seen.Count > replies.Length Then
                                       top.DialogResult = DialogResult.Cancel
                                   Else
                                       top.BeginInvoke(replies(seen.Count - 1), top)
                                   End If
                               End Sub
        timer.Start()
        act()
        timer.Dispose()
        Return seen
    End Function

    ''' <summary>The reply that presses a message box's default button: OK, or Yes.</summary>
    Public ReadOnly Accept As Action(Of Form) = Sub(f) CType(f.AcceptButton, IButtonControl).PerformClick()

    Public ReadOnly Ok As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    Public ReadOnly Cancel As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    ''' <summary>The reply to Finput_text: types the text and presses OK.</summary>
    Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   CType(f, Finput_text).TBentry.Text = text
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ''' <summary>Writes pomiary.txt; the rows' fields are separated by "|".</summary>
    Sub WriteRows(ByVal ParamArray rows() As String)
        File.WriteAllLines(DATA_DIR & FILE_WEIGHT, rows.Select(Function(r) r.Replace("|", vbTab)), Text.Encoding.Default)
    End Sub

    ''' <summary>The rows of Form1.LVdata, fields separated by "|".</summary>
    Function Rows() As String()
        Return App.Forms.Form1.LVdata.Items.Cast(Of ListViewItem).Select(
            Function(r) String.Join("|", r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(c) c.Text))).ToArray()
    End Function

    Function FileLines(ByVal name As String) As String()
        Return File.ReadAllLines(name, Text.Encoding.Default).Select(Function(l) l.Replace(vbTab, "|")).ToArray()
    End Function
End Module

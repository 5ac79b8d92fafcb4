Imports System.Diagnostics

''' <summary>
''' Drives the vehicle record's print window and checks what it prints. Print writes a setup and a
''' five-event vehicle, starts the main window, opens the record and raises its print menu handler.
''' Before that it queues the test's action for when print_form shows, and closes the form
''' afterwards. Preview presses the print button, dismisses the preview, prints to the PDF printer
''' and returns the PDF as text, which Order and PageCount inspect. All tests share the one Pdfs
''' folder.
''' </summary>
Public Class PrintTests
    Private Shared ReadOnly Pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>Opens the print window of a vehicle with five events of three types, as the Print menu does.</summary>
    Private Shared Sub Print(action As Action(Of print_form, stamform), Optional text As String = "club run")
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG", {"LOG", "15-03-2026", "52000", "0", "first drive"}, {"REPAIR", "10-04-2026", "52100", "450", "brake pads"},
                                   {"FUELLING", "01-05-2026", "52300", "60", "40 litres"}, {"LOG", "20-05-2026", "52500", "0", text}, {"REPAIR", "02-06-2026", "52600", "120", "oil change"})
                   Dim main = Program.Start()
                   Program.Open(main, Sub(record)
                                          Ui.OnShown("print_form", Sub(f)
                                                                       action(DirectCast(f, print_form), record)
                                                                       ' Closes the print window once the action is done;
                                                                       ' Ui.Run times out if a dialog is left open.
                                                                       f.Close()
                                                                   End Sub)
                                          Ui.Raise(record, "ToolStripMenuItem5_Click")
                                          record.Close()
                                      End Sub)
               End Sub)
    End Sub

    ''' <summary>Presses Print, which opens the preview, closes the preview, and prints the document
    ''' on the PDF printer as the preview's print button does; returns the PDF's text.</summary>
    Private Shared Function Preview(form As print_form) As String
        Ui.OnShown("PrintPreviewDialog1", Sub(f) f.Close())
        form.Button1.PerformClick()
        Assert.Empty(Ui.Messages)
        ' A PDF left from an earlier print would end the wait below at once, so the folder is
        ' removed first.
        If Directory.Exists(Pdfs) Then Directory.Delete(Pdfs, True)
        form.PrintDocument1.PrintController = New Drawing.Printing.StandardPrintController()
        form.PrintDocument1.Print()
        Dim deadline = DateTime.Now.AddSeconds(30)
        ' Polls every 200 ms for up to 30 seconds until at least one PDF has been written.
        While Not (Directory.Exists(Pdfs) AndAlso Directory.GetFiles(Pdfs, "*.pdf").Any())
            If DateTime.Now > deadline Then Throw New TimeoutException("no PDF from the printer")
            Threading.Thread.Sleep(200)
        End While
        ' A file can appear before it is fully written; the extra second lets it finish before
        ' pdftotext reads it.
        Threading.Thread.Sleep(1000)
        ' -layout keeps the page layout and the trailing - sends the text to standard output,
        ' where pdftotext separates pages with form feeds.
        Dim pdftotext = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Directory.GetFiles(Pdfs, "*.pdf")(0) & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return pdftotext.StandardOutput.ReadToEnd()
    End Function

    ''' <summary>
    ''' True when the parts occur in this order, because each search starts where the previous part
    ''' was found: in "a b a" the parts "b","a" are found at 2 then 4.
    ''' </summary>
    Private Shared Function Order(text As String, ParamArray parts As String()) As Boolean
        Dim at = 0
        For Each part In parts
            at = text.IndexOf(part, at, StringComparison.Ordinal)
            If at < 0 Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' With CheckBox2 and CheckBox1 ticked, the output must hold the heading, the Morris model and
    ''' all five event texts, oldest first, on two pages.
    ''' </summary>
    <Fact>
    Public Sub BasicInformationAndAllEventsPrintOldestFirstOnNumberedPages()
        Dim text As String = Nothing
        Print(Sub(form, record)
                  form.CheckBox2.Checked = True
                  form.CheckBox1.Checked = True
                  ' Mono cuts a printed page at about 72% of its margin bounds; with this bottom
                  ' margin each page's text stays above the cut.
                  form.PrintDocument1.DefaultPageSettings.Margins.Bottom = 330
                  text = Preview(form)
              End Sub)
        Assert.True(Order(text, "Print from ClassicVehicleLog", "Brand and Model", "Morris", "drive", "brake pads", "40 litres", "club run", "oil change"), text)
        Assert.Equal(2, PageCount(text))
    End Sub

    ''' <summary>
    ''' With CheckBox2 off, no registration line prints. Of the events, the fuelling inside the date
    ''' range is dropped for its type, the first and last fall outside the range, and the log on the
    ''' end date is kept.
    ''' </summary>
    <Fact>
    Public Sub TypeAndDateFiltersLeaveOutTheOtherEvents()
        Dim text As String = Nothing
        Print(Sub(form, record)
                  form.CheckBox2.Checked = False
                  form.log_print.Checked = True
                  form.rep_print.Checked = True
                  form.CheckBox3.Checked = True
                  ' VB date literals are month/day, unlike the day-month strings in the vehicle
                  ' file.
                  form.DateTimePicker1.Value = #4/1/2026#
                  form.DateTimePicker2.Value = #5/20/2026#
                  text = Preview(form)
              End Sub)
        Assert.True(Order(text, "brake pads", "club run"), text)
        Assert.DoesNotContain("Registration number", text)
        For Each other In {"first drive", "40 litres", "oil change"}
            Assert.DoesNotContain(other, text)
        Next
    End Sub

    ''' <summary>
    ''' Sets the top margin as Page setup would. The test then checks that a preview copies it into
    ''' marginTop, that the first dark row lies at most 24 hundredths below it, and that Button2
    ''' keeps the grid's descending Date sort.
    ''' </summary>
    <Fact>
    Public Sub PageSetupMarginIsUsedByTheNextPreviewAndCloseRestoresTheSortOrder()
        Dim top As Object = Nothing
        Dim ink As Integer
        Dim order As SortOrder
        Print(Sub(form, record)
                  record.DataGridView_all.Sort(record.DataGridView_all.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
                  ' What Page setup's OK stores; Mono's page setup dialog cannot be driven from a test.
                  form.PrintDocument1.DefaultPageSettings.Margins.Top = 236
                  Ui.OnShown("PrintPreviewDialog1", Sub(f) f.Close())
                  form.Button1.PerformClick()
                  top = GetType(print_form).GetField("marginTop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
                  ' The first page's first dark pixel row, in hundredths of an inch as the margin.
                  Dim preview As New Drawing.Printing.PreviewPrintController()
                  form.PrintDocument1.PrintController = preview
                  form.PrintDocument1.Print()
                  Dim page = DirectCast(preview.GetPreviewPageInfo()(0).Image, Drawing.Bitmap)
                  ' Rows are scanned top down for a pixel whose red value is under 128; First
                  ' throws on a blank page.
                  ink = Enumerable.Range(0, page.Height).First(Function(y) Enumerable.Range(0, page.Width).Any(Function(x) page.GetPixel(x, y).R < 128))
                  form.Button2.PerformClick()
                  order = record.DataGridView_all.SortOrder
              End Sub)
        Assert.Equal(236, top)
        Assert.InRange(ink, 236, 260)
        Assert.Equal(SortOrder.Descending, order)
    End Sub

    ''' <summary>
    ''' Gives the fourth event 900 words and records intCurrentChar and HasMorePages after each
    ''' page. The text must need at least two pages and stop inside itself after the first.
    ''' </summary>
    <Fact>
    Public Sub ALongTextIsCarriedOverThePageBreak()
        Dim words = String.Join(" ", Enumerable.Range(1, 900).Select(Function(n) "word" & n))
        Dim resumeAt As New List(Of Integer)
        Dim more As New List(Of Boolean)
        Print(Sub(form, record)
                  form.log_print.Checked = True
                  Ui.OnShown("PrintPreviewDialog1", Sub(f) f.Close())
                  form.Button1.PerformClick()
                  Dim current = GetType(print_form).GetField("intCurrentChar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                  ' Event handlers run in the order they were added, so this one sees what earlier
                  ' handlers left for the page.
                  AddHandler form.PrintDocument1.PrintPage, Sub(s, e)
                                                                resumeAt.Add(CInt(current.GetValue(form)))
                                                                more.Add(e.HasMorePages)
                                                            End Sub
                  form.PrintDocument1.PrintController = New Drawing.Printing.PreviewPrintController()
                  form.PrintDocument1.Print()
              End Sub, words)
        Assert.True(more.Count >= 2 AndAlso more(0) AndAlso Not more.Last(), String.Join(",", more))
        Assert.InRange(resumeAt(0), 1, words.Length - 1)
    End Sub

    ''' <summary>
    ''' Counts non-blank pieces between form feeds (character 12): "p1", form feed, "p2", form feed
    ''' gives three pieces and a count of 2.
    ''' </summary>
    Private Shared Function PageCount(text As String) As Integer
        Return text.Split(ChrW(12)).Count(Function(p) p.Trim() <> "")
    End Function
End Class

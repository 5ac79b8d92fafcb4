''' <summary>
''' Drives the vehicle record window (stamform) and the event, detail and picture dialogs through
''' their event handlers, then checks the grids, counters, messages and the vehicle's MG.xml file.
''' Record builds a fresh data folder with one vehicle, MG, seeded with events given as type, date,
''' mileage, price and text arrays. It then opens that vehicle's record, runs the action inside it
''' and closes it. Every dialog callback is registered through Ui.OnShown before the handler that
''' opens the dialog is raised, because the dialog is filled and its buttons pressed inside that
''' callback. The shared data field lets the assertions read MG.xml after Ui.Run returns.
''' </summary>
Public Class EventFormTests
    ''' <summary>
    ''' Set by Record and read after Ui.Run, so the assertions open MG.xml in the same data folder
    ''' the record used.
    ''' </summary>
    Private Shared data As String

    ''' <summary>Opens the vehicle record of a new vehicle with the given events and runs the action in it.</summary>
    Private Shared Sub Record(action As Action(Of stamform), ParamArray events As String()())
        ' Program.Setup returns the data folder path, and Program.Vehicle writes MG.xml into it.
        data = Program.Setup("English/US", "DEMO")
        Program.Vehicle(data, "MG", events)
        Dim main = Program.Start()
        ' The record is closed after the action, so no record window is left open when the test
        ' ends.
        Program.Open(main, Sub(record)
                               action(record)
                               record.Close()
                           End Sub)
    End Sub

    ''' <summary>Fills in the event dialog and saves; the dialog closes afterwards.</summary>
    Private Shared Sub Fill(type As Integer, day As Date, km As String, price As String, text As String)
        Ui.OnShown("EventForm", Sub(f)
                                    Dim ev = DirectCast(f, EventForm)
                                    ' type is an index into the event type list; the tests use 0
                                    ' for a log entry and 4 for the entry that is stored as
                                    ' MISSING_TO_DO.
                                    ev.ev_type.SelectedIndex = type
                                    ev.ev_date.Value = day
                                    ev.ev_km.Text = km
                                    ev.ev_price.Text = price
                                    ev.ev_text.Text = text
                                    ev.command1.PerformClick()
                                    ' Close is pressed even when saving is refused, as in the
                                    ' duplicate-key test, so the dialog never stays open.
                                    ev.command2.PerformClick()
                                End Sub)
    End Sub

    ''' <summary>Picks the first row of the Log grid and runs a context menu item on it.</summary>
    Private Shared Sub Pick(record As stamform, item As String)
        ' Tab 0 is selected first, so the Log grid is the one shown when its cell click is raised.
        record.TabControl2.SelectedIndex = 0
        ' Row 0, column 1 is the first data row, so the menu item raised next acts on the first
        ' event in the Log grid.
        Ui.Raise(record, "DataGridView_log_CellClick", New DataGridViewCellEventArgs(1, 0))
        ' Closes ContextMenuStrip1 in case the cell click opened it; the menu item's handler is
        ' then raised directly.
        record.ContextMenuStrip1.Close()
        Ui.Raise(record, item)
    End Sub

    ''' <summary>
    ''' Turns a grid into text: rows are joined by ';' and cells by '|', each cell's formatted value
    ''' is trimmed, and the empty new-row placeholder is left out, so one row reads like
    ''' date|52300|oil change|120.00.
    ''' </summary>
    Private Shared Function Grid(g As DataGridView) As String
        Return String.Join(";", g.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue).Trim()))))
    End Function

    <Fact>
    Public Sub NewEventsShowInTheirGridsWithCostsAndMileage()
        Dim seen As String = Nothing
        Ui.Run(Sub()
                   Record(Sub(r)
                              ' Adds two events through Button5: a log entry with mileage 52300
                              ' and price 120, and a type 4 entry with no mileage and no price.
                              Fill(0, #6/15/2026#, "52300", "120", "oil change")
                              Ui.Raise(r, "Button5_Click")
                              Fill(4, #1/1/2026#, "", "", "find a horn")
                              Ui.Raise(r, "Button5_Click")
                              ' stamform_Activated is raised before reading, as after every change
                              ' in these tests, so the grids and totals reflect the saved events.
                              Ui.Raise(r, "stamform_Activated")
                              ' Joins five readings with '#': the Log grid, the mangler grid, the
                              ' row count of DataGridView_all, mineomkst through Val, and maxkm.
                              seen = Grid(r.DataGridView_log) & "#" & Grid(r.DataGridView_mangler) & "#" & r.DataGridView_all.Rows.Count & "#" & Val(r.mineomkst.Text) & "#" & r.maxkm.Text
                          End Sub)
               End Sub)
        ' DataGridView_all has 2 rows for the two events, the cost stays 120 because the second
        ' event has no price, and maxkm is the only mileage given, 52300.
        Assert.Equal("2026-06-15|52300|oil change|120.00#find a horn#2#120#52300", seen)
        Assert.Equal({"The event has been saved", "The event has been saved"}, Ui.Messages)
        ' An event saved without date or mileage gets a placeholder date and '?' for the mileage
        ' in its STAMP.
        Assert.Contains("<EVENTTYPE STAMP=""MISSING_TO_DO-01-01-0001 ?"" />", File.ReadAllText(Path.Combine(data, "MG.xml")))
    End Sub

    <Fact>
    Public Sub ChangeRenamesTheKeyAndUpdatesTheFields()
        Dim seen As String = Nothing
        Ui.Run(Sub()
                   Record(Sub(r)
                              ' The dialog opened by ToolStripMenuItem1 is refilled with a new
                              ' date, mileage 52400 and price 90 for the seeded event.
                              Fill(0, #6/20/2026#, "52400", "90", "new oil")
                              Pick(r, "ToolStripMenuItem1_Click")
                              Ui.Raise(r, "stamform_Activated")
                              seen = Grid(r.DataGridView_log)
                          End Sub, {"LOG", "15-06-2026", "52300", "120", "oil change"})
               End Sub)
        Assert.Equal("2026-06-20|52400|new oil|90.00", seen)
        Dim xml = File.ReadAllText(Path.Combine(data, "MG.xml"))
        ' The STAMP key is rebuilt from the new date and mileage, and the old mileage 52300 must
        ' be gone from the whole file, so the change replaces the event rather than adding a
        ' second one.
        Assert.Contains("LOG-20-06-2026 52400", xml)
        Assert.DoesNotContain("52300", xml)
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesOnlyAfterYes()
        Dim seen As New List(Of String)
        Ui.Run(Sub()
                   Record(Sub(r)
                              ' The first pass answers No and must leave the event; the second
                              ' answers Yes and must remove it.
                              For Each reply In {"No", "Yes"}
                                  Ui.OnShown("EventForm", Sub(f)
                                                              ' The reply is set before command3 is pressed, so
                                                              ' the confirmation question gets it.
                                                              Ui.Answer(reply)
                                                              DirectCast(f, EventForm).command3.PerformClick()
                                                              ' The dialog is closed in both passes, whether or
                                                              ' not the delete went through.
                                                              f.Close()
                                                          End Sub)
                                  Pick(r, "ToolStripMenuItem3_Click")
                                  Ui.Raise(r, "stamform_Activated")
                                  seen.Add(Grid(r.DataGridView_log))
                              Next
                          End Sub, {"LOG", "15-06-2026", "52300", "120", "oil change"})
               End Sub)
        ' After the deletion the Log grid still shows one row of empty cells with a price of 0,
        ' which reads as '|||0'.
        Assert.Equal({"2026-06-15|52300|oil change|120.00", "|||0"}, seen)
        Assert.DoesNotContain("LOG-15-06-2026", File.ReadAllText(Path.Combine(data, "MG.xml")))
    End Sub

    <Fact>
    Public Sub DetailLinesAreAddedUpdatedAndDeletedWithTheCounter()
        Dim counts As New List(Of String)
        Dim lines As String = Nothing
        Ui.Run(Sub()
                   Record(Sub(r)
                              Ui.OnShown("EventForm", Sub(f)
                                                          Dim ev = DirectCast(f, EventForm)
                                                          ' The detail dialog callback is nested inside the
                                                          ' event dialog callback, so ev.antal_det can be read
                                                          ' after each step.
                                                          Ui.OnShown("DetailForm", Sub(d)
                                                                                       Dim detail = DirectCast(d, DetailForm)
                                                                                       ' Two valid lines with quantity 4 are added, and
                                                                                       ' antal_det reads 1 and then 2.
                                                                                       For Each line In {"bolts", "nuts"}
                                                                                           detail.det_text.Text = line
                                                                                           detail.det_antal.Text = "4"
                                                                                           detail.command5.PerformClick()
                                                                                           counts.Add(ev.antal_det.Text)
                                                                                       Next
                                                                                       ' Three refused adds follow: empty text, quantity
                                                                                       ' 1.5 with a decimal point, and price 9,5 with a
                                                                                       ' comma. Each refused add produces one of the
                                                                                       ' messages asserted at the end and adds no line.
                                                                                       detail.det_text.Text = ""
                                                                                       detail.command5.PerformClick()
                                                                                       detail.det_text.Text = "x"
                                                                                       detail.det_antal.Text = "1.5"
                                                                                       detail.command5.PerformClick()
                                                                                       detail.det_antal.Text = ""
                                                                                       detail.det_pris.Text = "9,5"
                                                                                       detail.command5.PerformClick()
                                                                                       ' Selecting index 1 (nuts) and pressing command1
                                                                                       ' rewrites that line as washers with the price
                                                                                       ' cleared.
                                                                                       detail.list2.SelectedIndex = 1
                                                                                       detail.det_text.Text = "washers"
                                                                                       detail.det_pris.Text = ""
                                                                                       detail.command1.PerformClick()
                                                                                       ' Index 0 (bolts) is deleted with a Yes answer, so
                                                                                       ' the counter drops back to 1 and only the washers
                                                                                       ' entry remains.
                                                                                       detail.list2.SelectedIndex = 0
                                                                                       Ui.Answer("Yes")
                                                                                       detail.command3.PerformClick()
                                                                                       counts.Add(ev.antal_det.Text)
                                                                                       ' The single remaining list entry is recorded;
                                                                                       ' command4 leaves det_text empty, as the empty part
                                                                                       ' after '#' in the expected value shows.
                                                                                       lines = String.Join(";", detail.list2.Items.Cast(Of String)())
                                                                                       detail.det_text.Text = "left"
                                                                                       detail.command4.PerformClick()
                                                                                       lines &= "#" & detail.det_text.Text
                                                                                       detail.command2.PerformClick()
                                                                                   End Sub)
                                                          ' command4 on the event dialog opens the detail
                                                          ' dialog, and command2 closes the event dialog once
                                                          ' that returns.
                                                          ev.command4.PerformClick()
                                                          ev.command2.PerformClick()
                                                      End Sub)
                              Pick(r, "ToolStripMenuItem1_Click")
                          End Sub, {"LOG", "15-06-2026", "52300", "120", "brakes"})
               End Sub)
        ' The counts are taken after each of the two adds and after the delete.
        Assert.Equal({"1", "2", "1"}, counts)
        Assert.Equal("washers   ¤2#", lines)
        Assert.Contains("You have type in a text for a detail-line to be able to add", Ui.Messages)
        Assert.Contains("Error in quantity. Must be a whole number without decimalpoint.", Ui.Messages)
        Assert.Contains("Error in price. Must be a whole number without decimalpoint and thousand-separators.", Ui.Messages)
    End Sub

    <Fact>
    Public Sub PicturesAreAddedAndRemovedWithTheCounter()
        Dim counts As New List(Of String)
        Ui.Run(Sub()
                   Record(Sub(r)
                              Ui.OnShown("EventForm", Sub(f)
                                                          Dim ev = DirectCast(f, EventForm)
                                                          Ui.OnShown("urlform", Sub(u)
                                                                                    Dim pictures = DirectCast(u, urlform)
                                                                                    ' The first command5 press has an empty eventurl,
                                                                                    ' which gives the 'select a picture' message
                                                                                    ' asserted as the first message.
                                                                                    pictures.command5.PerformClick()
                                                                                    For Each name In {"front.jpg", "back.jpg"}
                                                                                        pictures.eventurl.Text = name
                                                                                        pictures.command5.PerformClick()
                                                                                        counts.Add(ev.antal_urls.Text)
                                                                                    Next
                                                                                    pictures.list2.SelectedIndex = 0
                                                                                    Ui.Answer("Yes")
                                                                                    ' Deleting index 0 with a Yes answer removes
                                                                                    ' front.jpg, which leaves the counter at 1 and only
                                                                                    ' back.jpg in the list.
                                                                                    pictures.command7.PerformClick()
                                                                                    counts.Add(ev.antal_urls.Text & ":" & String.Join(",", pictures.list2.Items.Cast(Of String)()))
                                                                                    pictures.command1.PerformClick()
                                                                                End Sub)
                                                          ' command5 on the event dialog opens the picture
                                                          ' dialog, and command2 closes the event dialog
                                                          ' afterwards.
                                                          ev.command5.PerformClick()
                                                          ev.command2.PerformClick()
                                                      End Sub)
                              Pick(r, "ToolStripMenuItem1_Click")
                          End Sub, {"LOG", "15-06-2026", "52300", "120", "trip"})
               End Sub)
        Assert.Equal({"1", "2", "1:back.jpg"}, counts)
        Assert.Equal("You have to select a picture, before it can be added !", Ui.Messages(0))
    End Sub

    <Fact>
    Public Sub SameKeyTwiceAndAMileageThatIsNotANumberAreRefused()
        Ui.Run(Sub()
                   Record(Sub(r)
                              ' Same type, date and mileage as the seeded event, so the key
                              ' already exists and saving is refused.
                              Fill(0, #6/15/2026#, "52300", "1", "again")
                              Ui.Raise(r, "Button5_Click")
                              ' '12a' is not a whole number, so the mileage check refuses it
                              ' before any key is built.
                              Fill(0, #6/16/2026#, "12a", "1", "typo")
                              Ui.Raise(r, "Button5_Click")
                          End Sub, {"LOG", "15-06-2026", "52300", "120", "oil change"})
               End Sub)
        Assert.Equal({"There is already an event of that type on same date and mileage", "Error in mileage. Must be a whole number without decimalpoint."}, Ui.Messages)
        Dim xml = File.ReadAllText(Path.Combine(data, "MG.xml"))
        ' Neither refused event text may reach MG.xml.
        Assert.DoesNotContain("again", xml)
        Assert.DoesNotContain("typo", xml)
    End Sub
End Class

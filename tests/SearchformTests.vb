Imports ClassicVehicleLogGUI.Module1

''' <summary>
''' Tests the search window of a vehicle record and Module1's search_all. Search writes a vehicle
''' with three events, two containing "oil", and opens its record. It queues the action, followed by
''' a press of command2, for when searchform shows, then raises the record's search menu handler.
''' The last test calls search_all directly on an MSXML document, whose place between calls is kept
''' in Module1's shared find_cnt.
''' </summary>
Public Class SearchformTests
    ''' <summary>Opens the record of a vehicle with three events, two of them about oil, and its search window.</summary>
    Private Shared Sub Search(action As Action(Of searchform))
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG", {"LOG", "15-06-2026", "52300", "120", "Oil change"}, {"REPAIR", "20-06-2026", "52400", "80", "brakes"}, {"LOG", "01-07-2026", "52900", "0", "more oil"})
                   Dim main = Program.Start()
                   Program.Open(main, Sub(record)
                                          Ui.OnShown("searchform", Sub(f)
                                                                       action(DirectCast(f, searchform))
                                                                       DirectCast(f, searchform).command2.PerformClick()
                                                                   End Sub)
                                          Ui.Raise(record, "SogToolStripMenuItem_Click")
                                          record.Close()
                                      End Sub)
               End Sub)
    End Sub

    <Fact>
    Public Sub SearchFindsEachHitInTurnThenSaysNothingMore()
        Dim hits As New List(Of String)
        Search(Sub(s)
                   s.search_text.Text = "oil"
                   For n = 1 To 3
                       s.command1.PerformClick()
                       hits.Add(s.found_text.Text & "|" & s.found_type.Text & "|" & s.found_date.Text & "|" & s.found_km.Text)
                   Next
                   s.command1.PerformClick()
                   hits.Add(s.found_text.Text)
               End Sub)
        ' The third press finds nothing more, clears the fields and shows the one message; the
        ' fourth starts again from the first event.
        Assert.Equal({"Oil change|LOG|15-06-2026|52300", "more oil|LOG|01-07-2026|52900", "|||", "Oil change"}, hits)
        Assert.Equal({"The text was not found (any more)"}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub AWordNoEventHoldsIsNotFoundAndAnEmptyTextIsRefused()
        Search(Sub(s)
                   s.search_text.Text = "gearbox"
                   s.command1.PerformClick()
                   ' A text of one space counts as no text.
                   s.search_text.Text = " "
                   s.command1.PerformClick()
               End Sub)
        Assert.Equal({"The text was not found (any more)", "You have to type in a text to search for"}, Ui.Messages)
    End Sub

    <Fact>
    Public Sub SearchAllKeepsItsPlaceLeavesOutStamAndIgnoresCase()
        Dim data = Program.DataFolder()
        Program.Vehicle(data, "T", {"LOG", "15-06-2026", "52300", "1", "OIL"}, {"LOG", "16-06-2026", "52400", "1", "Oil"})
        xmldoc = New MSXML2.DOMDocument
        xmldoc.load(Path.Combine(data, "T.xml"))
        find_cnt = 0
        ' Case is ignored, as "oil" finds "OIL", so Morris is missed only because the STAM event
        ' is skipped; "?" means no hit.
        Assert.Equal("?", search_all("/ROOT/EVENT", "morris"))
        Assert.Equal("OIL", search_all("/ROOT/EVENT", "oil"))
        ' find_attrib holds the hit event's EVENTTYPE STAMP.
        Assert.Equal("LOG-15-06-2026 52300", find_attrib)
        Assert.Equal("Oil", search_all("/ROOT/EVENT", "oil"))
        ' find_cnt is past both events now; setting it back to 0 starts the search over.
        Assert.Equal("?", search_all("/ROOT/EVENT", "oil"))
        find_cnt = 0
        Assert.Equal("OIL", search_all("/ROOT/EVENT", "oil"))
    End Sub
End Class

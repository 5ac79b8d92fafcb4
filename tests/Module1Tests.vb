Imports ClassicVehicleLogGUI.Module1

''' <summary>The rules in Module1 that the windows rest on, on a vehicle document in xmldoc.</summary>
Public Class Module1Tests
    ''' <summary>
    ''' Writes vehicle T with the given events to a fresh folder and loads it into the shared
    ''' xmldoc, which the Module1 calls below work on.
    ''' </summary>
    Private Shared Sub Load(ParamArray events As String()())
        Dim data = Program.DataFolder()
        Program.Vehicle(data, "T", events)
        xmldoc = New MSXML2.DOMDocument
        Assert.True(xmldoc.load(Path.Combine(data, "T.xml")))
    End Sub

    ''' <summary>
    ''' Lists the STAMP attribute of each EVENTTYPE in document order, comma-separated, so a test
    ''' can see where an event was inserted.
    ''' </summary>
    Private Shared Function Keys() As String
        Dim list = xmldoc.selectNodes("/ROOT/EVENT/EVENTTYPE")
        Return String.Join(",", Enumerable.Range(0, list.length).Select(Function(n) CStr(CType(list.item(n), MSXML2.IXMLDOMElement).getAttribute("STAMP"))))
    End Function

    ''' <summary>
    ''' Fills in the vehicle schema for searchnodes: EVENT elements under ROOT, keyed by the STAMP
    ''' attribute of EVENTTYPE. mode picks the operation, and these tests use I, F, U, Z and D.
    ''' </summary>
    Private Shared Function Search(key As String, type As String, subnode As String, mode As String, Optional text As String = "", Optional newKey As String = "") As String
        Return searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", key, "STAMP", type, subnode, mode, text, newKey)
    End Function

    <Fact>
    Public Sub SearchnodesInsertsAtTheDatePlaceAndRefusesAnExistingKey()
        Load({"LOG", "01-05-2026", "100", "1", "a"}, {"LOG", "01-07-2026", "300", "1", "b"})
        ' Insert mode returns NOTFOUND when the key was new and has been added; the mileage-200
        ' event lands between the 100 and 300 events by date, and the 400 one goes at the end.
        Assert.Equal("NOTFOUND", Search("LOG-01-06-2026 200", "LOG", "", "I"))
        Assert.Equal("NOTFOUND", Search("LOG-01-08-2026 400", "LOG", "", "I"))
        Assert.Equal("STAM,LOG-01-05-2026 100,LOG-01-06-2026 200,LOG-01-07-2026 300,LOG-01-08-2026 400", Keys())
        ' A second insert of the same key returns FOUND and adds nothing, so there are still 5
        ' events: STAM plus four.
        Assert.Equal("FOUND", Search("LOG-01-06-2026 200", "LOG", "", "I"))
        Assert.Equal(5, xmldoc.selectNodes("/ROOT/EVENT").length)
    End Sub

    <Fact>
    Public Sub SearchnodesUpdatesReadsRenamesAndDeletes()
        Load({"LOG", "01-05-2026", "100", "1", "a"})
        ' F on a subnode that does not exist yet returns '??'; U writes the subnode and returns
        ' the text written.
        Assert.Equal("??", Search("LOG-01-05-2026 100", "LOG", "URLPATH1", "F"))
        Assert.Equal("pic.jpg", Search("LOG-01-05-2026 100", "LOG", "URLPATH1", "U", "pic.jpg"))
        Assert.Equal("new text", Search("LOG-01-05-2026 100", "LOG", "TEXT", "U", "new text"))
        Assert.Equal("new text", Search("LOG-01-05-2026 100", "LOG", "TEXT", "F"))
        ' Z renames the key to newKey and returns FOUND; the old key is then NOTFOUND, and
        ' URLPATH1 moves with the event.
        Assert.Equal("FOUND", Search("LOG-01-05-2026 100", "LOG", "", "Z", "", "LOG-02-05-2026 150"))
        Assert.Equal("NOTFOUND", Search("LOG-01-05-2026 100", "LOG", "", "F"))
        Assert.Equal("pic.jpg", Search("LOG-02-05-2026 150", "LOG", "URLPATH1", "F"))
        ' D on an unknown key returns '?'; on an existing key it returns FOUND and leaves only
        ' STAM.
        Assert.Equal("?", Search("LOG-09-09-2026 1", "LOG", "TEXT", "D"))
        Assert.Equal("FOUND", Search("LOG-02-05-2026 150", "LOG", "", "D"))
        Assert.Equal("STAM", Keys())
    End Sub

    <Fact>
    Public Sub FindNodeTextSumsFromADateAndTakesTheHighest()
        Load({"LOG", "01-05-2025", "100", "10", "a"}, {"REPAIR", "01-05-2026", "200", "20", "b"}, {"LOG", "01-06-2026", "300", "30", "c"}, {"LOG", "01-03-2026", "250", "0", "d"})
        ' SUM adds PRICE over all events, 10+20+30+0 = 60. FROM plus a date skips the earlier-year
        ' event priced 10, giving 20+30+0 = 50. Restricting the type to LOG gives 10+30+0 = 40.
        Assert.Equal("60", CStr(FindNodeText("/ROOT/EVENT", "?", "PRICE", "SUM")))
        Assert.Equal("50", CStr(FindNodeText("/ROOT/EVENT", "?", "PRICE", "FROM01-01-2026")))
        Assert.Equal("40", CStr(FindNodeText("/ROOT/EVENT", "LOG", "PRICE", "SUM")))
        ' '?' as the type lets every event count, while LOG or STAM narrows the search; a subnode
        ' the event lacks, such as REGNO, gives an empty string.
        Assert.Equal("300", FindNodeText("/ROOT/EVENT", "?", "MILAGE", "MAX"))
        Assert.Equal("01-06-2026", FindNodeText("/ROOT/EVENT", "?", "DATE", "MAX"))
        Assert.Equal("300", FindNodeText("/ROOT/EVENT", "LOG", "MILAGE", "NYESTE"))
        Assert.Equal("Morris", FindNodeText("/ROOT/EVENT", "STAM", "MARK_MODEL", "?"))
        Assert.Equal("", FindNodeText("/ROOT/EVENT", "STAM", "REGNO", "?"))
    End Sub

    <Fact>
    Public Sub FindDetailWalksTheDetailLinesOfOneEvent()
        Load({"REPAIR", "01-05-2026", "100", "1", "a"})
        Dim key = "REPAIR-01-05-2026 100"
        ' U with empty text creates DETAIL_LINES; detail texts 1 and 3 are then written, so number
        ' 2 is unused.
        Search(key, "REPAIR", "DETAIL_LINES", "U")
        InsertNewSubx("/ROOT/EVENT", "REPAIR", "DETAIL_TEXT_1", key, "", "bolts")
        InsertNewSubx("/ROOT/EVENT", "REPAIR", "DETAIL_TEXT_3", key, "", "nuts")
        ' F returns the first line number and N the next number after the one given, with '?' once
        ' there is none; S reads a line's text.
        Assert.Equal("1", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "?", "F"))
        Assert.Equal("3", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "1", "N"))
        Assert.Equal("?", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "3", "N"))
        Assert.Equal("nuts", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "DETAIL_TEXT_3", "S"))
        FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "washers", "DETAIL_TEXT_3", "U")
        Assert.Equal("washers", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "DETAIL_TEXT_3", "S"))
        FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "DETAIL_TEXT_1", "D")
        Assert.Equal("3", FindDetail("/ROOT/EVENT", "REPAIR", "?", key, "", "?", "F"))
        Assert.Equal("3", FindFreeDetail("/ROOT/EVENT", "REPAIR", "?", key, "", ""))
    End Sub

    <Fact>
    Public Sub EventTranslateMapsBetweenDanishAndTheStoredNames()
        ' Event_Translate depends on MY_Language: under Danish, FRAXML turns a stored name into
        ' the form label and FRAFORM turns a label back into the stored name, while under English
        ' these names pass through unchanged.
        MY_Language = "Dansk/Danish"
        Assert.Equal("REP/SERVICE", Event_Translate("REPAIR", "FRAXML"))
        Assert.Equal("MISSING_TO_DO", Event_Translate("MANGLER", "FRAFORM"))
        MY_Language = "English/US"
        Assert.Equal("REPAIR", Event_Translate("REPAIR", "FRAXML"))
        Assert.Equal("MOT", Event_Translate("MOT", "FRAFORM"))
    End Sub

    <Fact>
    Public Sub HandlRegKeyStartsTheDemoOnFirstRunAndIgnoresOtherKeys()
        ' Removes the registry key so handl_reg_key sees a first run; the False argument stops
        ' DeleteSubKeyTree from throwing when the key is absent.
        Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\\bravivo\\ClassicVehicleLog", False)
        MY_licenseKey = "DEMO"
        Assert.Equal(0, handl_reg_key())
        Dim key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\bravivo\\ClassicVehicleLog")
        ' The stored install_id2 is derived from the current year; a second call and a non-DEMO
        ' key both still return 0.
        Assert.Equal(CStr(Now.Year * 5768), CStr(key.GetValue("install_id2")))
        Assert.Equal(0, handl_reg_key())
        key.Close()
        MY_licenseKey = "1234"
        Assert.Equal(0, handl_reg_key())
    End Sub
End Class

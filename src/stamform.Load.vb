Partial Public Class stamform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This fills the form from one vehicle's XML file. It reads the STAM master data into the
    ''' fields, derives costs, mileage and periodic-task progress, and splits all other events into
    ''' one DataTable per type plus a combined table. It then localizes the text and binds, sizes
    ''' and sorts the grids.
    ''' </summary>
    Private Sub stamform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Built from MY_folder and VehichleName just before the load and passed only to
        ' xmldoc.load. Nothing else in the method reads it.
        Dim my_would_be_file As String
        ' Holds the mileage part of an event's STAMP, taken from the first space onward, so it
        ' keeps that space. It fills the mileage column of both the per-type table and dt_all.
        Dim event_time As String
        ' Holds the text of the event's TEXT child and is reset to blank for each event. Most
        ' tables store it left-trimmed; HISTORY rows and dt_all trim it at both ends.
        Dim event_text As String
        ' Holds the PRICE child's raw text, which is never stored as is. Each row gets
        ' Format(Val(event_price), "##0.00"), and the Decimal Pris column turns that string back
        ' into a number.
        Dim event_price As String


        ' Index over the current event's child nodes, from 0 to nodelist.length - 1. An event with
        ' no children skips the loop entirely.
        Dim ii As Integer
        ' Receives Event_Translate for the event's EVENTID with "FRAXML" and becomes the Type
        ' column of the combined table. It is set only when a STAMP is found, which is the same
        ' condition that lets the row be added.
        Dim fil1 As String


        dt_all.Rows.Clear()
        ' The tables outlive a single load. Their rows are cleared on every load, but columns are
        ' added only the first time, so a reload does not duplicate them.
        If dt_all.Columns.Count < 1 Then
            ' dt_all has a leading Type column that the per-type tables lack. Every column index
            ' in DataGridView_all is therefore one higher than the matching index in the other
            ' grids. The mileage is Columns(2) there but Columns(1) elsewhere, and the price is
            ' Columns(4) against Columns(3).
            dt_all.Columns.Add("Type")
            dt_all.Columns.Add("Date")
            dt_all.Columns.Add("KM-stand")
            dt_all.Columns.Add("Tekst")
            ' Pris is Decimal, so the formatted price strings added later are converted to numbers
            ' when they are stored.
            dt_all.Columns.Add("Pris").DataType = GetType(Decimal)

        End If

        ' The dated per-type tables share the column order Date, KMstand, Tekst, Pris. The row
        ' arrays in the event loop pass worker_date, event_time, the text and the formatted price
        ' in exactly that order. dt_log receives the events whose EVENTID is LOG.
        dt_log.Rows.Clear()
        If dt_log.Columns.Count < 1 Then
            dt_log.Columns.Add("Date")
            dt_log.Columns.Add("KMstand")
            dt_log.Columns.Add("Tekst")
            dt_log.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Receives SEASON_BEGIN events. It has the same four columns as dt_log, so its row array
        ' has the same shape.
        dt_season_start.Rows.Clear()
        If dt_season_start.Columns.Count < 1 Then
            dt_season_start.Columns.Add("Date")
            dt_season_start.Columns.Add("KMstand")
            dt_season_start.Columns.Add("Tekst")
            dt_season_start.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Receives SEASON_END events, with the same four columns as dt_log.
        dt_season_slut.Rows.Clear()
        If dt_season_slut.Columns.Count < 1 Then
            dt_season_slut.Columns.Add("Date")
            dt_season_slut.Columns.Add("KMstand")
            dt_season_slut.Columns.Add("Tekst")
            dt_season_slut.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Single-column table for MISSING_TO_DO events, which store only their left-trimmed text.
        ' Their mileage still reaches the combined table, but their date is blanked before that
        ' row is added.
        dt_mangler.Rows.Clear()
        If dt_mangler.Columns.Count < 1 Then
            dt_mangler.Columns.Add("Tekst")

        End If

        ' Receives FUELLING events, with the same four columns as dt_log.
        dt_tankning.Rows.Clear()
        If dt_tankning.Columns.Count < 1 Then
            dt_tankning.Columns.Add("Date")
            dt_tankning.Columns.Add("KMstand")
            dt_tankning.Columns.Add("Tekst")
            dt_tankning.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Receives ARRANGEMENT events, with the same four columns as dt_log.
        dt_arrangement.Rows.Clear()
        If dt_arrangement.Columns.Count < 1 Then
            dt_arrangement.Columns.Add("Date")
            dt_arrangement.Columns.Add("KMstand")
            dt_arrangement.Columns.Add("Tekst")
            dt_arrangement.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Single-column table for CONTACT_INFO events, filled the same way as dt_mangler.
        dt_kontakt.Rows.Clear()
        If dt_kontakt.Columns.Count < 1 Then
            dt_kontakt.Columns.Add("Tekst")

        End If

        ' Receives MOT events, with the same four columns as dt_log.
        dt_syn.Rows.Clear()
        If dt_syn.Columns.Count < 1 Then
            dt_syn.Columns.Add("Date")
            dt_syn.Columns.Add("KMstand")
            dt_syn.Columns.Add("Tekst")
            dt_syn.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' Single-column table for HISTORY events. Unlike dt_mangler and dt_kontakt, its text is
        ' trimmed at both ends before it is stored.
        dt_historie.Rows.Clear()
        If dt_historie.Columns.Count < 1 Then
            dt_historie.Columns.Add("Tekst")
        End If

        ' Receives REPAIR events, with the same four columns as dt_log.
        dt_rep.Rows.Clear()
        If dt_rep.Columns.Count < 1 Then
            dt_rep.Columns.Add("Date")
            dt_rep.Columns.Add("KMstand")
            dt_rep.Columns.Add("Tekst")
            dt_rep.Columns.Add("Pris").DataType = GetType(Decimal)
        End If

        ' The vehicle file is looked up as <MY_folder>\<VehichleName>.
        my_would_be_file = MY_folder + "\" + VehichleName

        ' ReleaseObjects runs before xmldoc is replaced. A fresh DOMDocument is then created for
        ' every load, so the document read below holds only the current vehicle file and nothing
        ' parsed from an earlier one.
        ReleaseObjects()
        xmldoc = New MSXML2.DOMDocument
        ' MSXML is told not to resolve external DTDs or entities while loading the vehicle file.
        xmldoc.resolveExternals = False

        ' The event count starts at 0 here, so it stays 0 when the file cannot be loaded.
        ' Otherwise it ends as the number of real rows added to dt_all; the blank placeholder row
        ' added after the loop is not counted.
        MY_antalevents = 0

        ' load returns False when the file is missing or is not well-formed XML. In that case only
        ' the "Unknown file" message is shown, and the tables stay empty because they were cleared
        ' above.
        If xmldoc.load(my_would_be_file) Then
            ' Xml file has been loaded OK.

        If Mid(MY_Language, 1, 2) = "Da" Then
            ' Only the first two characters of MY_Language are compared, and only "Da" selects
            ' Danish. Any other value takes the English branch. The same test chooses the language
            ' of every caption, tooltip, header and message set further down.
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If
        ' Every STAM field is read with the same path, the EVENTID "STAM" and the child element's
        ' name. The last argument is "?" for plain fields and a keyword for the derived figures
        ' further down.
        markmodel.Text = FindNodeText("/ROOT/EVENT", "STAM", "MARK_MODEL", "?")
        ' A stored "K" leaves RadioButton1 checked and an "M" leaves RadioButton2 checked.
        ' Checking the other button first means the final assignment always changes state, so its
        ' CheckedChanged handler runs. Any other stored value leaves the default that the language
        ' chose just above.
        If FindNodeText("/ROOT/EVENT", "STAM", "KM_OR_MILES", "?") = "K" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = True
        End If
        If FindNodeText("/ROOT/EVENT", "STAM", "KM_OR_MILES", "?") = "M" Then
            RadioButton1.Checked = True
            RadioButton2.Checked = True
        End If

        ' Fields are copied as text without any check. Fields read later through Val, such as
        ' kmvkob and the alert intervals and mileages, count as 0 when they hold "?" or any text
        ' that does not start with a number.
        Regno.Text = FindNodeText("/ROOT/EVENT", "STAM", "REGNO", "?")
        Chasno.Text = FindNodeText("/ROOT/EVENT", "STAM", "CHASNO", "?")
        motorno.Text = FindNodeText("/ROOT/EVENT", "STAM", "MOTORNO", "?")
        Gearboxno.Text = FindNodeText("/ROOT/EVENT", "STAM", "GEARBOXNO", "?")
        forsikname.Text = FindNodeText("/ROOT/EVENT", "STAM", "INSURANCE_NAME", "?")
        policeno.Text = FindNodeText("/ROOT/EVENT", "STAM", "INSURANCE_NO", "?")
        ' dato_stringen is reused for every stored date: DATE_BOUGTH here, then FIRST_REG_DATO,
        ' ALERTLASTDATE1 and ALERTLASTDATE2. Each one is tested for blank and parsed the same way.
        Dim dato_stringen As String = FindNodeText("/ROOT/EVENT", "STAM", "DATE_BOUGTH", "?")
        ' A blank stored date makes the picker show today's date.
        If LTrim(RTrim(dato_stringen)) = "" Then
            kobdato.Value = Now
        Else

            ' Stored dates are read with Danish day-month-year ordering, whatever culture the
            ' machine runs under.
            kobdato.Value = DateTime.Parse(dato_stringen, System.Globalization.CultureInfo.CreateSpecificCulture("da-DK"))
        End If

        ' kmvkob is subtracted from maxkm further down to give minekm, so it has to hold a number
        ' for that figure to mean anything.
        kmvkob.Text = FindNodeText("/ROOT/EVENT", "STAM", "MILAGE_WHEN_BOUGHT", "?")
        kobspris.Text = FindNodeText("/ROOT/EVENT", "STAM", "PRICE_WHEN_BOUGHT", "?")
        ' forstreg gets the same blank-or-parse treatment as kobdato, with the same fallback to
        ' today.
        dato_stringen = FindNodeText("/ROOT/EVENT", "STAM", "FIRST_REG_DATO", "?")
        If LTrim(RTrim(dato_stringen)) = "" Then
            forstreg.Value = Now
        Else

            forstreg.Value = DateTime.Parse(dato_stringen, System.Globalization.CultureInfo.CreateSpecificCulture("da-DK"))
        End If

        ' welcome1 holds a picture file name, according to the tooltips attached to it in both
        ' language branches below.
        welcome1.Text = FindNodeText("/ROOT/EVENT", "STAM", "WELCOME", "?")
        keyno1.Text = FindNodeText("/ROOT/EVENT", "STAM", "KEYNO1", "?")
        keyno2.Text = FindNodeText("/ROOT/EVENT", "STAM", "KEYNO2", "?")
        keyno3.Text = FindNodeText("/ROOT/EVENT", "STAM", "KEYNO3", "?")
        ' gem_key1 to gem_key3 keep the key numbers exactly as read from the file. They stay
        ' separate from the three text boxes, which the tooltips below invite the user to type
        ' into.
        gem_key1 = keyno1.Text
        gem_key2 = keyno2.Text
        gem_key3 = keyno3.Text
        enginetype.Text = FindNodeText("/ROOT/EVENT", "STAM", "ENGINETYPE", "?")
        enginesize.Text = FindNodeText("/ROOT/EVENT", "STAM", "ENGINESIZE", "?")
        performance.Text = FindNodeText("/ROOT/EVENT", "STAM", "PERFORMANCE", "?")
        tyresize.Text = FindNodeText("/ROOT/EVENT", "STAM", "TYRESIZE", "?")
        weigth1.Text = FindNodeText("/ROOT/EVENT", "STAM", "WEIGTH1", "?")
        weigth2.Text = FindNodeText("/ROOT/EVENT", "STAM", "WEIGTH2", "?")
        ' These are the first periodic task's description, month interval and mileage interval.
        ' They drive Label43, Label44, ProgressBar1 and ProgressBar2 below.
        alertwhat1.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTWHAT1", "?")
        alertmonths1.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTMONTHS1", "?")
        alertmilage1.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTMILAGE1", "?")


        ' alertlastdate1 becomes the month bar's starting point. When it is blank it falls back to
        ' today, so the current month equals the bar's Minimum and ProgressBar2 starts empty.
        dato_stringen = FindNodeText("/ROOT/EVENT", "STAM", "ALERTLASTDATE1", "?")
        If LTrim(RTrim(dato_stringen)) = "" Then
            alertlastdate1.Value = Now
        Else

            alertlastdate1.Value = DateTime.Parse(dato_stringen, System.Globalization.CultureInfo.CreateSpecificCulture("da-DK"))
        End If


        ' alertlastmilage1 becomes ProgressBar1's Minimum. A "?" here makes that Minimum 0.
        alertlastmilage1.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTLASTMILAGE1", "?")
        ' The second periodic task mirrors the first and drives Label45, Label46, ProgressBar3 and
        ' ProgressBar4.
        alertwhat2.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTWHAT2", "?")
        alertmonths2.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTMONTHS2", "?")
        alertmilage2.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTMILAGE2", "?")


        ' A blank ALERTLASTDATE2 likewise leaves ProgressBar4 empty, because the date defaults to
        ' today and the current month then equals the bar's Minimum.
        dato_stringen = FindNodeText("/ROOT/EVENT", "STAM", "ALERTLASTDATE2", "?")
        If LTrim(RTrim(dato_stringen)) = "" Then
            alertlastdate2.Value = Now
        Else

            alertlastdate2.Value = DateTime.Parse(dato_stringen, System.Globalization.CultureInfo.CreateSpecificCulture("da-DK"))
        End If

        ' alertlastmilage2 becomes ProgressBar3's Minimum.
        alertlastmilage2.Text = FindNodeText("/ROOT/EVENT", "STAM", "ALERTLASTMILAGE2", "?")

        ' All these placeholders are replaced before the method ends. mineomkst is replaced two
        ' lines down, and minekm and omkperkm after the progress bars.
        minekm.Text = "?"
        mineomkst.Text = "?"
        omkperkm.Text = "?"

        ' aktvurd is still a plain STAM field. The figures that follow come from calls that pass
        ' "?" instead of "STAM" as the event id.
        aktvurd.Text = FindNodeText("/ROOT/EVENT", "STAM", "ACT_VALUE", "?")
        ' Unlike the STAM reads, this call passes "?" as the event id and "SUM" as the last
        ' argument. The tooltip attached to mineomkst below describes the value as a summary of
        ' the costs.
        mineomkst.Text = FindNodeText("/ROOT/EVENT", "?", "PRICE", "SUM")
        ' This must run after kobdato is filled, because the cut-off is the purchase date. For
        ' example, a purchase on day 15 of month 3 of year 2010 gives the key "FROM15-03-2010".
        personomkst.Text = FindNodeText("/ROOT/EVENT", "?", "PRICE", "FROM" + kobdato.Value.ToString("dd-MM-yyyy"))
        ' maxkm must be filled before kmseason, the two mileage bars and minekm, because all of
        ' them read it. It comes from the MILAGE children, fetched with the keyword "NYESTE".
        maxkm.Text = FindNodeText("/ROOT/EVENT", "?", "MILAGE", "NYESTE")
        Dim new_text As String
        ' new_text receives the DATE value fetched with "MAX". After parsing, the DateTime is
        ' stored in maxdate.Text through Visual Basic's implicit conversion to a string, which
        ' formats it with the current culture rather than da-DK.
        new_text = FindNodeText("/ROOT/EVENT", "?", "DATE", "MAX")
        If LTrim(RTrim(new_text)) <> "" Then
            ' When no event has a date, maxdate keeps whatever value it already had.
            maxdate.Text() = DateTime.Parse(new_text, System.Globalization.CultureInfo.CreateSpecificCulture("da-DK"))
        End If


        ' Cleared first, so a value from an earlier load does not survive when this file has no
        ' usable season start.
        kmseason.Text = ""
        ' Season mileage is the highest recorded mileage minus the highest SEASON_BEGIN mileage.
        ' For example, 52300 - 48000 = 4300. It stays blank when no season start has a positive
        ' mileage.
        If Val(FindNodeText("/ROOT/EVENT", "SEASON_BEGIN", "MILAGE", "MAX")) > 0 Then
            ' Val(maxkm.Text) is 0 when maxkm holds "?". The result can then be negative, for
            ' example 0 - 48000 = -48000. The Double result is stored as text.
            kmseason.Text = Val(maxkm.Text) - Val(FindNodeText("/ROOT/EVENT", "SEASON_BEGIN", "MILAGE", "MAX"))
        End If

        If km_or_miles = "M" Then
        End If

        ' Both labels of a task show its description. They are hidden together with that task's
        ' bars when the description is empty.
        Label43.Text = alertwhat1.Text
        Label44.Text = alertwhat1.Text
        Label45.Text = alertwhat2.Text
        Label46.Text = alertwhat2.Text
        ' The bar spans from the last service mileage to the mileage at which the next service is
        ' due. For example, last 40000 and interval 5000 give a range of 40000..45000. A highest
        ' mileage of 43000 then fills 60% of the bar. Val turns "?" or other non-numeric text into
        ' 0.
        ProgressBar1.Minimum = Val(alertlastmilage1.Text)
        ' Minimum is set before Maximum, and ProgressBar raises Maximum when a new Minimum exceeds
        ' it, so the range is never inverted. A blank or zero interval gives Maximum = Minimum,
        ' and the clamp below then pins the bar to that single value.
        ProgressBar1.Maximum = Val(alertlastmilage1.Text) + Val(alertmilage1.Text)
        ProgressBar3.Minimum = Val(alertlastmilage2.Text)
        ' The second task uses the same range rule. For example, a last mileage of 30000 and an
        ' interval of 10000 give 30000..40000.
        ProgressBar3.Maximum = Val(alertlastmilage2.Text) + Val(alertmilage2.Text)


        ' ProgressBar.Value must lie between Minimum and Maximum or the bar throws. The value is
        ' therefore clamped at both ends. A highest mileage of 0, meaning nothing recorded, pins
        ' the bar to the start.
        If Val(maxkm.Text) = 0 Or Val(maxkm.Text) < ProgressBar1.Minimum Then
            ' Both a maxkm of 0 and a maxkm below the last service mileage land on Minimum, so a
            ' reading older than the last service never shows progress. Val returns a Double, and
            ' assigning it to Value converts it to the Integer the property holds.
            ProgressBar1.Value = ProgressBar1.Minimum

        Else
            If Val(maxkm.Text) > ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ' Only a mileage inside the range is shown as it is. For example, 43000 in the
                ' range 40000..45000.
                ProgressBar1.Value = Val(maxkm.Text)
            End If
        End If

        ' The second task's mileage bar is clamped against ProgressBar3's range in the same way.
        If Val(maxkm.Text) = 0 Or Val(maxkm.Text) < ProgressBar3.Minimum Then
            ProgressBar3.Value = ProgressBar3.Minimum

        Else
            If Val(maxkm.Text) > Val(ProgressBar3.Maximum) Then
                ProgressBar3.Value = ProgressBar3.Maximum
            Else
                ProgressBar3.Value = Val(maxkm.Text)
            End If
        End If

        ' Holds the current month count, year * 12 + month, which is compared against the first
        ' task's month range.
        Dim co_date_month As Double
        ' Dates are turned into a running month count, year * 12 + month, so that month intervals
        ' can be added. For example, year 2000 and month 3 give 24003. The day of the month is
        ' ignored, so progress moves in whole calendar months.
        co_date_month = Val(Mid(Format(Now, "dd-MM-yyyy"), 7, 4)) * 12
        ' Format with "dd-MM-yyyy" gives ten characters with literal hyphens. Mid at position 7
        ' for 4 characters therefore gives the year, and Mid at position 4 for 2 gives the month.
        ' For example, "15-03-2010" gives 2010 * 12 + 3 = 24123.
        co_date_month += Val(Mid(Format(Now, "dd-MM-yyyy"), 4, 2))

        Dim dated_month1 As Double
        ' The same character positions are read from alertlastdate1. Its ToString with the same
        ' custom format also gives dd-MM-yyyy, so positions 7 and 4 hold the year and month there
        ' too.
        dated_month1 = Val(Mid(alertlastdate1.Value.ToString("dd-MM-yyyy"), 7, 4)) * 12
        dated_month1 = dated_month1 + Val(Mid(alertlastdate1.Value.ToString("dd-MM-yyyy"), 4, 2))

        ' The month bar spans from the month count of the last date to that count plus
        ' alertmonths1. A blank interval gives an empty range, as with the mileage bars.
        ProgressBar2.Minimum = dated_month1
        ' A 12-month interval on a last date of month count 24003 gives a range of 24003..24015.
        ' The current month count is clamped into that range the same way as the mileage bars.
        ProgressBar2.Maximum = ProgressBar2.Minimum + Val(alertmonths1.Text)

        ' The current month is clamped into the range: before the last date it sits at Minimum,
        ' past the due month at Maximum. For example, a last date of 24003, an interval of 12 and
        ' a current month of 24020 give Value 24015, a full bar.
        If co_date_month = 0 Or co_date_month < ProgressBar2.Minimum Then
            ProgressBar2.Value = ProgressBar2.Minimum

        Else
            If co_date_month > Val(ProgressBar2.Maximum) Then
                ProgressBar2.Value = ProgressBar2.Maximum
            Else
                ' Inside the range the bar moves one step per calendar month. In the last date's
                ' own month the value equals Minimum and the bar is empty.
                ProgressBar2.Value = co_date_month
            End If
        End If

        ' This repeats the month arithmetic for the second periodic task, which has its own last
        ' date and interval.
        Dim co_date_month2 As Double
        ' Recomputes the same current month count as co_date_month, from a separate reading of
        ' Now.
        co_date_month2 = Val(Mid(Format(Now, "dd-MM-yyyy"), 7, 4)) * 12
        co_date_month2 += Val(Mid(Format(Now, "dd-MM-yyyy"), 4, 2))

        Dim dated_month2 As Double
        ' Month count of alertlastdate2, taken from the same character positions.
        dated_month2 = Val(Mid(alertlastdate2.Value.ToString("dd-MM-yyyy"), 7, 4)) * 12
        dated_month2 = dated_month2 + Val(Mid(alertlastdate2.Value.ToString("dd-MM-yyyy"), 4, 2))

        ProgressBar4.Minimum = dated_month2
        ' ProgressBar4 spans from that count to the count plus alertmonths2.
        ProgressBar4.Maximum = ProgressBar4.Minimum + Val(alertmonths2.Text)

        ' The current month is clamped into ProgressBar4's range exactly as for ProgressBar2.
        If co_date_month2 = 0 Or co_date_month2 < ProgressBar4.Minimum Then
            ProgressBar4.Value = ProgressBar4.Minimum

        Else
            If co_date_month2 > Val(ProgressBar4.Maximum) Then
                ProgressBar4.Value = ProgressBar4.Maximum
            Else
                ProgressBar4.Value = co_date_month2
            End If
        End If


        ' All task labels and bars are made visible first. A task that was hidden on an earlier
        ' load therefore reappears once the current file gives it a description.
        Label43.Visible = True
        Label44.Visible = True
        ProgressBar1.Visible = True
        ProgressBar2.Visible = True
        Label45.Visible = True
        Label46.Visible = True
        ProgressBar3.Visible = True
        ProgressBar4.Visible = True

        ' Both periodic tasks are computed above even when unused. A task with an empty
        ' description simply has its labels and bars hidden.
        If alertwhat1.Text = "" Then
            ' Only visibility changes here. The hidden bars keep the ranges and values computed
            ' above.
            Label43.Visible = False
            Label44.Visible = False
            ProgressBar1.Visible = False
            ProgressBar2.Visible = False
        End If

        ' The second task is hidden independently of the first, so either task can be shown on its
        ' own.
        If alertwhat2.Text = "" Then
            Label45.Visible = False
            Label46.Visible = False
            ProgressBar3.Visible = False
            ProgressBar4.Visible = False
        End If

        ' Own mileage is the highest recorded mileage minus the mileage at purchase. For example,
        ' 52300 - 40000 = 12300. It relies on maxkm being filled above.
        minekm.Text = Val(maxkm.Text)
        ' minekm is first set to Val(maxkm.Text), so "?" or other non-numeric text becomes 0
        ' before the subtraction. When kmvkob holds "?", the distance equals the highest mileage.
        minekm.Text = Val(minekm.Text) - Val(kmvkob.Text)

        If km_or_miles = "M" Then
        End If

        ' omkperkm starts as a single space, so it stays visually blank when the distance is 0 or
        ' negative.
        omkperkm.Text = " "
        ' The cost per km is only computed for a positive distance, which avoids dividing by zero.
        ' For example, costs of 6150 over 12300 km give 0.50.
        If Val(minekm.Text) > 0 Then
            ' The cost figure used is personomkst, the costs counted from the purchase date, not
            ' the total in mineomkst. Costs entered before the purchase therefore do not raise the
            ' cost per km.
            omkperkm.Text = Format((Val(personomkst.Text) / Val(minekm.Text)), "##0.00")
        End If

        ' A negative distance, meaning the purchase mileage is above the highest recorded one, is
        ' shown as blank.
        If Val(minekm.Text) < 0 Then
            ' This test runs after the cost per km. A negative distance first skips the division
            ' and then blanks minekm, while a distance of exactly 0 stays visible as 0.
            minekm.Text = " "
        End If

        objnodelist = xmldoc.selectNodes("/ROOT/EVENT")
        objxmldomnode = objnodelist.nextNode
        While objxmldomnode Is Nothing = False
            If objxmldomnode.getAttribute("EVENTID") <> "STAM" Then
            End If

            objxmldomnode = objnodelist.nextNode
        End While

        ' The flags are reset on each load and set to 1 once at least one event of that type has
        ' been added.
        is_there_historie = 0
        is_there_mangler = 0
        is_there_kontakt = 0
        is_there_tankning = 0
        is_there_log = 0
        is_there_rep = 0
        is_there_season_slut = 0
        is_there_season_start = 0
        is_there_arrangement = 0
        is_there_syn = 0
        ' The event list is selected again so that nextNode starts from the first EVENT element.
        ' nextNode returns the nodes in document order and then Nothing after the last one, which
        ' ends the While loop.
        objnodelist = xmldoc.selectNodes("/ROOT/EVENT")
        objxmldomnode = objnodelist.nextNode

        While objxmldomnode Is Nothing = False
            ' The STAM event holds the vehicle's master data, which is read separately through
            ' FindNodeText. It is therefore not listed as an event.
            If objxmldomnode.getAttribute("EVENTID") <> "STAM" Then
                ' Each event starts blank, so a missing child never shows the previous event's value.
                worker = ""
                event_price = ""
                event_text = ""

                ' An event without child nodes keeps worker blank, so it is not stored in any
                ' table and not counted.
                If objxmldomnode.hasChildNodes Then

                    ' childNodes also includes text and whitespace nodes. Their nodeName matches
                    ' none of the tests below, so they are passed over.
                    nodelist = objxmldomnode.childNodes


                    ' Only the EVENTTYPE, PRICE and TEXT children are read. Any other child
                    ' element is ignored.
                    For ii = 0 To nodelist.length - 1
                        ' The item is fetched from the same childNodes collection whose length
                        ' bounds the loop.
                        xxnode = objxmldomnode.childNodes.item(ii)
                        If xxnode.nodeName = "EVENTTYPE" Then
                            ' Only an EVENTTYPE child with a non-empty STAMP attribute supplies
                            ' the type, date and mileage for an event.
                            workerx = xxnode.getAttribute("STAMP")
                            ' When an event has more than one EVENTTYPE child with a STAMP, the
                            ' last one seen supplies the date, the mileage and the worker text.
                            If workerx <> "" Then
                                ' event_id decides the target table further down. It is not reset
                                ' per event, but it is read only when worker is non-blank, and
                                ' that requires this line to have run for the same event.
                                event_id = objxmldomnode.getAttribute("EVENTID")
                                fil1 = Event_Translate(objxmldomnode.getAttribute("EVENTID"), "FRAXML")
                                ' The stamp is expected as <prefix>-dd-MM-yyyy <mileage>. This
                                ' takes the text from just after the first hyphen up to and
                                ' including the first space, giving "dd-MM-yyyy " with a trailing
                                ' space.
                                worker_date = Mid(workerx, InStr(workerx, "-") + 1, InStr(workerx, " ") - InStr(workerx, "-"))
                                ' The date is reordered to yyyy-MM-dd. The Date columns are
                                ' untyped text, so only this order makes the descending text sort
                                ' further down list the newest event first.
                                worker_date = Mid(worker_date, 7, 4) & "-" & Mid(worker_date, 4, 2) & "-" & Mid(worker_date, 1, 2)
                                ' The mileage is everything from the first space onward, so it
                                ' keeps a leading space. That value goes into the KMstand/KM-stand
                                ' column.
                                event_time = Mid(workerx, InStr(workerx, " "))

                                ' For example, the STAMP "X-15-03-2010 52300" has its first hyphen
                                ' at position 2 and its first space at 13. The date part is then
                                ' Mid(workerx, 3, 11) = "15-03-2010 ", reordered to "2010-03-15",
                                ' and event_time is " 52300". A STAMP without a space gives Mid a
                                ' negative length, and Mid throws.
                                If Mid(MY_Language, 1, 2) = "Da" Then
                                    ' worker joins the translated event name, the raw date part,
                                    ' the mileage and, after a run of spaces and "¤", the whole
                                    ' STAMP. Within this method it serves only as the non-blank
                                    ' test that lets the event be stored.
                                    worker = Event_Translate(objxmldomnode.getAttribute("EVENTID"), "FRAXML") & "  ved dato " & Mid(workerx, InStr(workerx, "-") + 1, InStr(workerx, " ") - InStr(workerx, "-")) & "  Km  " & Mid(workerx, InStr(workerx, " ")) & "                                      ¤" & workerx
                                    ' The unit word follows km_or_miles, not the radio buttons
                                    ' that were set from the file above.
                                    If km_or_miles = "M" Then
                                        worker = Event_Translate(objxmldomnode.getAttribute("EVENTID"), "FRAXML") & "  ved dato " & Mid(workerx, InStr(workerx, "-") + 1, InStr(workerx, " ") - InStr(workerx, "-")) & "  Miles  " & Mid(workerx, InStr(workerx, " ")) & "                                      ¤" & workerx
                                    End If
                                Else
                                    ' The English wording has the same layout and the same
                                    ' trailing "¤" plus STAMP.
                                    worker = Event_Translate(objxmldomnode.getAttribute("EVENTID"), "FRAXML") & "  at date " & Mid(workerx, InStr(workerx, "-") + 1, InStr(workerx, " ") - InStr(workerx, "-")) & "  Km  " & Mid(workerx, InStr(workerx, " ")) & "                                      ¤" & workerx
                                    If km_or_miles = "M" Then
                                        worker = Event_Translate(objxmldomnode.getAttribute("EVENTID"), "FRAXML") & "  at date dato " & Mid(workerx, InStr(workerx, "-") + 1, InStr(workerx, " ") - InStr(workerx, "-")) & "  Miles  " & Mid(workerx, InStr(workerx, " ")) & "                                      ¤" & workerx
                                    End If
                                End If

                            End If
                        End If

                        'hvad er der skrevet i teksten ?

                        If xxnode.nodeName = "PRICE" Then
                            event_price = xxnode.text
                        End If

                        If xxnode.nodeName = "TEXT" Then
                            event_text = xxnode.text
                        End If

                    Next

                End If

                    ' EVENTID decides which single tab the event lands in. An EVENTID not listed
                    ' below still reaches the combined table.
                    If worker <> "" Then
                        ' worker is non-blank only when a STAMP was found, so events without one
                        ' are neither listed nor counted. The EVENTID tests are separate Ifs, but
                        ' the ids differ, so at most one per-type table matches.
                        If event_id = "LOG" Then
                            ' Val stops at the first non-numeric character, so a missing or
                            ' non-numeric price shows as 0.00.
                            dt_log.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_log = 1
                        End If

                        ' REPAIR events go to dt_rep.
                        If event_id = "REPAIR" Then
                            dt_rep.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_rep = 1
                        End If

                        ' SEASON_BEGIN events go to dt_season_start. The season mileage computed
                        ' above reads the same event type.
                        If event_id = "SEASON_BEGIN" Then
                            dt_season_start.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_season_start = 1
                        End If

                        ' SEASON_END events go to dt_season_slut.
                        If event_id = "SEASON_END" Then
                            dt_season_slut.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_season_slut = 1
                        End If
                        ' MISSING_TO_DO, CONTACT_INFO and HISTORY events carry only text. Their
                        ' date is blanked, so their row in the combined table has no date and
                        ' falls to the bottom of the descending sort.
                        If event_id = "MISSING_TO_DO" Then
                            dt_mangler.Rows.Add(New Object() {Mid(LTrim(event_text), 1)})
                            ' worker_date is blanked only after the event's own table has been
                            ' filled, because the combined row added after these tests reads
                            ' worker_date.
                            worker_date = ""
                            is_there_mangler = 1
                        End If

                        ' FUELLING events go to dt_tankning.
                        If event_id = "FUELLING" Then
                            dt_tankning.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_tankning = 1
                        End If

                        ' ARRANGEMENT events go to dt_arrangement.
                        If event_id = "ARRANGEMENT" Then
                            dt_arrangement.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_arrangement = 1
                        End If

                        If event_id = "CONTACT_INFO" Then
                            ' CONTACT_INFO, like MISSING_TO_DO, keeps only its left-trimmed text
                            ' and loses its date in the combined table.
                            dt_kontakt.Rows.Add(New Object() {Mid(LTrim(event_text), 1)})
                            worker_date = ""
                            is_there_kontakt = 1
                        End If
                        If event_id = "HISTORY" Then

                            ' HISTORY text is trimmed at both ends, unlike the other two
                            ' single-column tables.
                            dt_historie.Rows.Add(New Object() {Mid(LTrim(RTrim(event_text)), 1)})
                            worker_date = ""
                            is_there_historie = 1
                        End If

                        ' MOT events go to dt_syn.
                        If event_id = "MOT" Then
                            dt_syn.Rows.Add(New Object() {worker_date, event_time, Mid(LTrim(event_text), 1), Format(Val(event_price), "##0.00")})
                            is_there_syn = 1
                        End If

                        ' Every dated or undated event also goes into the combined table. The
                        ' first column holds the name returned by Event_Translate for the EVENTID.
                        dt_all.Rows.Add(New Object() {fil1, worker_date, event_time, LTrim(RTrim(event_text)), Format(Val(event_price), "##0.00")})

                        ' This counts the events added to the tables, reset to 0 before the file
                        ' is read.
                        MY_antalevents = MY_antalevents + 1

                        DataGridView_log.Refresh()

                    End If

            End If
            objxmldomnode = objnodelist.nextNode

        End While
        ' Every table gets one blank row when it has no events. The CurrentCell assignments at the
        ' end address cell (1, 0), which needs at least one row in the grid.
        If dt_all.Rows.Count = 0 Then
            ' The placeholder uses spaces for the text columns and 0 for Pris, the only typed
            ' column. It shows as a blank row with a zero price.
            dt_all.Rows.Add(New Object() {" ", " ", " ", " ", 0})
        End If
        If dt_log.Rows.Count = 0 Then
            dt_log.Rows.Add(New Object() {" ", " ", " ", 0})
        End If
        If dt_rep.Rows.Count = 0 Then
            dt_rep.Rows.Add(New Object() {" ", " ", " ", 0})
        End If
        If dt_season_start.Rows.Count = 0 Then
            dt_season_start.Rows.Add(New Object() {" ", " ", " ", 0})
        End If
        If dt_kontakt.Rows.Count = 0 Then
            ' The single-column tables get a one-space row too, although no CurrentCell is set on
            ' their grids at the end.
            dt_kontakt.Rows.Add(New Object() {" "})
        End If
        If dt_season_slut.Rows.Count = 0 Then
            dt_season_slut.Rows.Add(New Object() {" ", " ", " ", 0})
        End If
        If dt_mangler.Rows.Count = 0 Then
            dt_mangler.Rows.Add(New Object() {" "})
        End If
        If dt_tankning.Rows.Count = 0 Then
            dt_tankning.Rows.Add(New Object() {" ", " ", " ", 0})
        End If

        If dt_arrangement.Rows.Count = 0 Then
            dt_arrangement.Rows.Add(New Object() {" ", " ", " ", 0})
        End If
        If dt_historie.Rows.Count = 0 Then
            dt_historie.Rows.Add(New Object() {" "})
        End If
        If dt_syn.Rows.Count = 0 Then
            dt_syn.Rows.Add(New Object() {" ", " ", " ", 0})
        End If

        ' Each language branch sets a label's tooltip first and then copies it to the matching
        ' input control with GetToolTip. The copy must therefore come after the label's
        ' SetToolTip, or the control would get the old text.
        If Mid(MY_Language, 1, 2) = "Da" Then
            ToolTip1.SetToolTip(Label21, "Her indtastes mærke og model")
            ToolTip1.SetToolTip(markmodel, ToolTip1.GetToolTip(Label21))
            ToolTip1.SetToolTip(Label5, "Her indtastes registreringsnummer")
            ToolTip1.SetToolTip(Regno, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(Label6, "Her indtastes chassis- eller stel-nummer")
            ToolTip1.SetToolTip(Chasno, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(Label7, "Her indtastes motornummer")
            ToolTip1.SetToolTip(motorno, ToolTip1.GetToolTip(Label7))
            ToolTip1.SetToolTip(Label2, "Her indtastes gearkassenummer")
            ToolTip1.SetToolTip(Gearboxno, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Her indtastes navnet på forsikringselskabet")
            ToolTip1.SetToolTip(forsikname, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Label4, "Her indtastes police-nummeret")
            ToolTip1.SetToolTip(policeno, ToolTip1.GetToolTip(Label4))
            ToolTip1.SetToolTip(Label8, "Her indtastes købsdato")
            ToolTip1.SetToolTip(kobdato, ToolTip1.GetToolTip(Label8))
            ToolTip1.SetToolTip(Label9, "Her indtastes kilometer/miles-tæller ved køb")
            ToolTip1.SetToolTip(kmvkob, ToolTip1.GetToolTip(Label9))
            ToolTip1.SetToolTip(Label10, "Købspris")
            ToolTip1.SetToolTip(kobspris, ToolTip1.GetToolTip(Label10))
            ToolTip1.SetToolTip(Label11, "Her indtastes dato for første registrering")
            ToolTip1.SetToolTip(forstreg, ToolTip1.GetToolTip(Label11))
            ' The K/M tooltip is shared by Label22 and both unit radio buttons.
            ToolTip1.SetToolTip(Label22, "Her sættes et K eller et M, alt efter om køretøjet tæller i Kilometre eller Miles.")
            ToolTip1.SetToolTip(RadioButton1, ToolTip1.GetToolTip(Label22))
            ToolTip1.SetToolTip(RadioButton2, ToolTip1.GetToolTip(Label22))
            ToolTip1.SetToolTip(Label15, "Her indtastes den aktuelle vurdeing af køretøjets værdi")
            ToolTip1.SetToolTip(aktvurd, ToolTip1.GetToolTip(Label15))
            ToolTip1.SetToolTip(Label13, "Her returnerer systemet en summering af omkostningerne")
            ToolTip1.SetToolTip(mineomkst, ToolTip1.GetToolTip(Label13))
            ToolTip1.SetToolTip(Label25, "Her returnerer systemet en summering af omkostningerne siden køb")
            ToolTip1.SetToolTip(personomkst, ToolTip1.GetToolTip(Label25))
            ToolTip1.SetToolTip(Label14, "Her returnerer systemet en omkostning per kilometer/mile")
            ToolTip1.SetToolTip(omkperkm, ToolTip1.GetToolTip(Label14))
            ToolTip1.SetToolTip(Label12, "Her returnerer systemet hvor mange km/miles, der er kørt siden købet")
            ToolTip1.SetToolTip(minekm, ToolTip1.GetToolTip(Label12))
            ToolTip1.SetToolTip(Label17, "Her returnerer systemet det højeste kilometer/miles-antal, der er registreret")
            ToolTip1.SetToolTip(maxkm, ToolTip1.GetToolTip(Label17))
            ToolTip1.SetToolTip(Label19, "Her returnerer systemet den højseste dato, der er registreret")
            ToolTip1.SetToolTip(maxdate, ToolTip1.GetToolTip(Label19))
            ToolTip1.SetToolTip(Label20, "Her returnerer systemet hvor mange km/miles, der er kørt i sæsonen")
            ToolTip1.SetToolTip(kmseason, ToolTip1.GetToolTip(Label20))
            ToolTip1.SetToolTip(Label26, "Når man peger på et billede vha de nederste navigations-felter, vil det fulde navn blive indsat her. Man kan også indtaste navnet her direkte. Hvis det ikke er et validt billede, vil billede-feltet blive blankt !")
            ToolTip1.SetToolTip(Button2, "Klik her for at navigere til det rette billede")
            ' welcome1 reuses Label26's tooltip, which is set two lines earlier.
            ToolTip1.SetToolTip(welcome1, ToolTip1.GetToolTip(Label26))
            ToolTip1.SetToolTip(PictureBox1, "Når man peger på et billede vil det blive vist her i denne boks. Hvis man peger på noget der ikke er et validt billede, vil det blive blankt !")
            ToolTip1.SetToolTip(Button1, "Klik her for at lukke")
            ToolTip1.SetToolTip(Button3, "Klik her for at rette stam-oplysningerne")
            ' Button6 to Button10 share Button3's tooltip here and its caption further down.
            ToolTip1.SetToolTip(Button6, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button7, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button8, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button9, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button10, ToolTip1.GetToolTip(Button3))

            ToolTip1.SetToolTip(Button4, "Klik her for at slette alt vedr. dette køretøj")
            ToolTip1.SetToolTip(Button5, "Klik her for at rette/oprette begivenheder til dette køretøj")

            ' The four context menu items get their captions only in the language blocks; the
            ' English branch sets them too.
            ToolStripMenuItem1.Text = "Detaljer for begivenhed"
            ToolStripMenuItem2.Text = "Opret ny begivenhed"
            ToolStripMenuItem3.Text = "Slet begivenhed"
            ToolStripMenuItem4.Text = "Billeder til begivenhed"

            ' The key, engine and weight labels get their tooltips first, and the input controls
            ' copy them just after.
            ToolTip1.SetToolTip(Label16, "Her angives evt. nøglenr. 1")
            ToolTip1.SetToolTip(Label18, "Her angives evt. nøglenr. 2")
            ToolTip1.SetToolTip(Label23, "Her angives evt. nøglenr. 3")
            ToolTip1.SetToolTip(Label27, "Her angives motortype; f.eks. 6 Cyl række")
            ToolTip1.SetToolTip(Label28, "Her angives motorstørrelse i CCM eller CU-inches")
            ToolTip1.SetToolTip(Label29, "Her angives ydelsen; f.eks. 130Kw eller 210 HK")
            ToolTip1.SetToolTip(Label30, "Her angives dæk-størrelsen")
            ToolTip1.SetToolTip(Label31, "Her angives egen-vægten")
            ToolTip1.SetToolTip(Label32, "Her angives toatlvægten")

            ToolTip1.SetToolTip(keyno1, ToolTip1.GetToolTip(Label16))
            ToolTip1.SetToolTip(keyno2, ToolTip1.GetToolTip(Label18))
            ToolTip1.SetToolTip(keyno3, ToolTip1.GetToolTip(Label23))

            ToolTip1.SetToolTip(enginetype, ToolTip1.GetToolTip(Label27))
            ToolTip1.SetToolTip(enginesize, ToolTip1.GetToolTip(Label28))
            ToolTip1.SetToolTip(performance, ToolTip1.GetToolTip(Label29))
            ToolTip1.SetToolTip(tyresize, ToolTip1.GetToolTip(Label30))
            ToolTip1.SetToolTip(weigth1, ToolTip1.GetToolTip(Label31))
            ToolTip1.SetToolTip(weigth2, ToolTip1.GetToolTip(Label32))

            Label16.Text = "Nøglenr. 1"
            Label18.Text = "Nøglenr. 2"
            Label23.Text = "Nøglenr. 3"

            Label27.Text = "Motortype"
            Label28.Text = "Motorstørrelse"
            Label29.Text = "Ydelse"
            Label30.Text = "Dæk-størrelse"
            Label31.Text = "Egen-vægt"
            Label32.Text = "Totalvægt"

            ToolTip1.SetToolTip(Label33, "Beskriv arbejdet; f.eks. 'olie-skift'")
            ToolTip1.SetToolTip(Label34, "Hvor mange måneder imellem hver gang")
            ToolTip1.SetToolTip(Label35, "Hvor mange km/miles mellem hver gang")
            ToolTip1.SetToolTip(Label36, "Dato for sidste gang udført")
            ToolTip1.SetToolTip(Label37, "Km/miles-stand for sidste gang udført")
            ToolTip1.SetToolTip(alertwhat1, ToolTip1.GetToolTip(Label33))
            ToolTip1.SetToolTip(alertmonths1, ToolTip1.GetToolTip(Label34))
            ToolTip1.SetToolTip(alertmilage1, ToolTip1.GetToolTip(Label35))
            ToolTip1.SetToolTip(alertlastdate1, ToolTip1.GetToolTip(Label36))
            ToolTip1.SetToolTip(alertlastmilage1, ToolTip1.GetToolTip(Label37))

            ToolTip1.SetToolTip(Label42, "Beskriv arbejdet; f.eks. 'olie-skift'")
            ToolTip1.SetToolTip(Label41, "Hvor mange måneder imellem hver gang")
            ToolTip1.SetToolTip(Label40, "Hvor mange km/miles mellem hver gang")
            ToolTip1.SetToolTip(Label39, "Dato for sidste gang udført")
            ToolTip1.SetToolTip(Label38, "Km/miles-stand for sidste gang udført")
            ToolTip1.SetToolTip(alertwhat2, ToolTip1.GetToolTip(Label42))
            ToolTip1.SetToolTip(alertmonths2, ToolTip1.GetToolTip(Label41))
            ToolTip1.SetToolTip(alertmilage2, ToolTip1.GetToolTip(Label40))
            ToolTip1.SetToolTip(alertlastdate2, ToolTip1.GetToolTip(Label39))
            ToolTip1.SetToolTip(alertlastmilage2, ToolTip1.GetToolTip(Label38))

            ToolTip1.SetToolTip(Label43, "Navnet på det arbejde der checkes")
            ToolTip1.SetToolTip(Label44, "Navnet på det arbejde der checkes")
            ToolTip1.SetToolTip(Label45, "Navnet på det arbejde der checkes")
            ToolTip1.SetToolTip(Label46, "Navnet på det arbejde der checkes")
            ToolTip1.SetToolTip(ProgressBar1, "Her vises hvor tæt du er på, at skulle udføre dette arbejde med hensyn til km/miles")
            ToolTip1.SetToolTip(ProgressBar2, "Her vises hvor tæt du er på, at skulle udføre dette arbejde med hensyn til tidsinterval")
            ToolTip1.SetToolTip(ProgressBar3, "Her vises hvor tæt du er på, at skulle udføre dette arbejde med hensyn til km/miles")
            ToolTip1.SetToolTip(ProgressBar4, "Her vises hvor tæt du er på, at skulle udføre dette arbejde med hensyn til tidsinterval")

            Label33.Text = "Hvad skal gøres ?"
            Label34.Text = "Antal måneders interval :"
            Label35.Text = "Eller antal km/miles interval :"
            Label36.Text = "Sidst udført (dd/mm/åååå) :"
            Label37.Text = "Sidst udført ved km/miles :"

            Label42.Text = "Hvad skal gøres ?"
            Label41.Text = "Antal måneders interval :"
            Label40.Text = "Eller antal km/miles interval :"
            Label39.Text = "Sidst udført (dd/mm/åååå) :"
            Label38.Text = "Sidst udført ved km/miles :"

            ' The heading text ends with VehichleNameX.
            Label1.Text = "Stam-oplysninger til køretøjet : " & VehichleNameX
            Label2.Text = "Gearkassenummer:"
            Label3.Text = "Forsikringsselskab :"
            Label4.Text = "Policenummer:"
            Label5.Text = "Registreringsnummer :"
            Label6.Text = "Chassis/stelnummer :"
            Label7.Text = "Motornummer :"
            Label8.Text = "Købsdato:"
            Label9.Text = "Kmstand ved køb :"
            Label10.Text = "Købspris:"
            Label11.Text = "Første reg. dato:"
            Label12.Text = "Egne kørte km:"
            Label13.Text = "Totalomkostninger:"
            Label14.Text = "Pris per km.:"
            Label15.Text = "Aktuel vurdering:"
            Label17.Text = "Højeste km registreret:"
            Label19.Text = "På dato:"
            Label20.Text = "KM i sæson:"
            Label21.Text = "Mærke og Model"
            Label22.Text = "Speedometer viser :"
            Label26.Text = "Indsæt fil-navn for forside-billede. Billede kan også vælges ved at klikke på 'gennemse'"
            Label24.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label25.Text = "Mine omkostninger:"
            Button1.Text = "&Luk"
            Button2.Text = "Gennemse"
            Button3.Text = "&Gem"
            ' Button6 to Button10 copy Button3's caption, so they must come after its assignment.
            Button6.Text = Button3.Text
            Button7.Text = Button3.Text
            Button8.Text = Button3.Text
            Button9.Text = Button3.Text
            Button10.Text = Button3.Text


            Button4.Text = "&Slet alt om dette køretøj"
            Button5.Text = "Indberet &Begivenheder"

            TabPage1.Text = "Identitet"
            TabPage2.Text = "Numre"
            TabPage3.Text = "Økonomi"
            TabPage4.Text = "Købsinfo"
            TabPage5.Text = "Ydelse/data"
            TabPage6.Text = "Periodiske jobs"

            ToolTip1.SetToolTip(TabPage1, "Her er de felter grupperet som omhandler køretøjets identitet")
            ToolTip1.SetToolTip(TabPage2, "Her er de felter grupperet som omhandler køretøjets numre")
            ToolTip1.SetToolTip(TabPage3, "Her er de felter grupperet som omhandler køretøjets økonomi")
            ToolTip1.SetToolTip(TabPage4, "Her er de felter grupperet som omhandler køretøjets køb")
            ToolTip1.SetToolTip(TabPage5, "Her er de felter grupperet som omhandler køretøjets ydelse")

            ' According to its own tooltip, TabControl2 holds the event tabs. The option controls
            ' and grids below get one tooltip per event type.
            ToolTip1.SetToolTip(TabControl2, "Her er diverse begivenheder til køretøjet. Klik på linie for de enkelte begivender for at vise/slette eller oprette begivenhed")

            ToolTip1.SetToolTip(log_option, "Her føres begivenheder af typen 'Log'")
            ToolTip1.SetToolTip(rep_option, "Her føres begivenheder af typen 'reparation/Service'")
            ToolTip1.SetToolTip(season_start_option, "Her føres begivenheder af typen 'Sæson_start'")
            ToolTip1.SetToolTip(season_slut_option, "Her føres begivenheder af typen 'Sæson_slut'")
            ToolTip1.SetToolTip(mangler_option, "Her føres begivenheder af typen 'Mangler'. Typisk gemmer man her de ting man mangler at købe eller lave.")
            ToolTip1.SetToolTip(tankning_option, "Her føres begivenheder af typen 'tankning'")
            ToolTip1.SetToolTip(arrangement_option, "Her føres begivenheder af typen 'arrangement'")
            ToolTip1.SetToolTip(kontakt_option, "Her føres begivenheder af typen :'kontakter'. Typisk gemmer man her navne/adresser på forhandlere af dele m.m.")
            ToolTip1.SetToolTip(syn_option, "Her føres begivenheder af typen 'syn'. Typisk gemmer man her oplysninger om hvert eneste syn")
            ToolTip1.SetToolTip(hist_option, "Her føres begivenheder af typen 'historie'. Typisk gemmer man her oplysninger om køretøjest historie")
            ToolTip1.SetToolTip(alle_option, "Her samles alle begivenheder sorteret på dato/km-stand")

            ' These grid tooltips are temporary. After binding, each one is copied to its grid's
            ' column headers and then cleared from the grid.
            ToolTip1.SetToolTip(DataGridView_log, ToolTip1.GetToolTip(log_option))
            ToolTip1.SetToolTip(DataGridView_rep, ToolTip1.GetToolTip(rep_option))
            ToolTip1.SetToolTip(DataGridView_season_start, ToolTip1.GetToolTip(season_start_option))
            ToolTip1.SetToolTip(DataGridView_season_slut, ToolTip1.GetToolTip(season_slut_option))
            ToolTip1.SetToolTip(DataGridView_mangler, ToolTip1.GetToolTip(mangler_option))
            ToolTip1.SetToolTip(DataGridView_tankning, ToolTip1.GetToolTip(tankning_option))
            ToolTip1.SetToolTip(DataGridView_arrangement, ToolTip1.GetToolTip(arrangement_option))
            ToolTip1.SetToolTip(DataGridView_kontakt, ToolTip1.GetToolTip(kontakt_option))
            ToolTip1.SetToolTip(DataGridView_syn, ToolTip1.GetToolTip(syn_option))
            ToolTip1.SetToolTip(DataGridView_historie, ToolTip1.GetToolTip(hist_option))
            ToolTip1.SetToolTip(DataGridView_all, ToolTip1.GetToolTip(alle_option))

            log_option.Text = "Log"
            rep_option.Text = "Rep/Service"
            season_start_option.Text = "Sæson_start"
            season_slut_option.Text = "Sæson_slut"
            mangler_option.Text = "Mangler"
            tankning_option.Text = "Tankning"
            arrangement_option.Text = "Arrangement"
            kontakt_option.Text = "Kontakter"
            syn_option.Text = "Syn"
            hist_option.Text = "Historie"
            alle_option.Text = "Alt"

            ' The menu items for refresh and search are given their captions here; the English
            ' branch sets them as well.
            GenopfriskToolStripMenuItem.Text = "&Genopfrisk"
            SogToolStripMenuItem.Text = "&Søg"

        Else
            ' The English branch sets the same controls as the Danish one. A control added to only
            ' one branch keeps its previous text when the other language is active.
            ToolTip1.SetToolTip(Label21, "Here you can type in the mark and model of the vehicle")
            ToolTip1.SetToolTip(markmodel, ToolTip1.GetToolTip(Label21))
            ToolTip1.SetToolTip(Label5, "Here you can type in the registration number")
            ToolTip1.SetToolTip(Regno, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(Label6, "Here you can type in the chassis/frame number")
            ToolTip1.SetToolTip(Chasno, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(Label7, "Here you can type in the engine number")
            ToolTip1.SetToolTip(motorno, ToolTip1.GetToolTip(Label7))
            ToolTip1.SetToolTip(Label2, "Her you can type in the gearbox number")
            ToolTip1.SetToolTip(Gearboxno, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Here you can type in the name of your insurance-company")
            ToolTip1.SetToolTip(forsikname, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Label4, "Here you can type in the insurance-policy number")
            ToolTip1.SetToolTip(policeno, ToolTip1.GetToolTip(Label4))
            ToolTip1.SetToolTip(Label8, "Here you can type in the date of purchase")
            ToolTip1.SetToolTip(kobdato, ToolTip1.GetToolTip(Label8))
            ToolTip1.SetToolTip(Label9, "Here you can type in the mileage at time of purchase")
            ToolTip1.SetToolTip(kmvkob, ToolTip1.GetToolTip(Label9))
            ToolTip1.SetToolTip(Label10, "Here you can type in the purchaseprice of the vehicle")
            ToolTip1.SetToolTip(kobspris, ToolTip1.GetToolTip(Label10))
            ToolTip1.SetToolTip(Label11, "Here you can type in the date of first registration")
            ToolTip1.SetToolTip(forstreg, ToolTip1.GetToolTip(Label11))
            ToolTip1.SetToolTip(Label22, "Here you must indicate if the mileagecounter is in km (K) or miles (M).")
            ToolTip1.SetToolTip(RadioButton1, ToolTip1.GetToolTip(Label22))
            ToolTip1.SetToolTip(RadioButton2, ToolTip1.GetToolTip(Label22))
            ToolTip1.SetToolTip(Label15, "Here you can type in the actual value of the vehicle")
            ToolTip1.SetToolTip(aktvurd, ToolTip1.GetToolTip(Label15))
            ToolTip1.SetToolTip(Label13, "Here the system will return a summary of all costs")
            ToolTip1.SetToolTip(mineomkst, ToolTip1.GetToolTip(Label13))
            ToolTip1.SetToolTip(Label25, "Here the system will return a summary of all costs since purchase")
            ToolTip1.SetToolTip(personomkst, ToolTip1.GetToolTip(Label25))
            ToolTip1.SetToolTip(Label14, "Here the system will return the cost per kilometer/mile")
            ToolTip1.SetToolTip(omkperkm, ToolTip1.GetToolTip(Label14))
            ToolTip1.SetToolTip(Label12, "Here the system will return how many km/miles has been driven since the purchase.")
            ToolTip1.SetToolTip(minekm, ToolTip1.GetToolTip(Label12))
            ToolTip1.SetToolTip(Label17, "Here the system will return the highest kilometer/miles-number, registered")
            ToolTip1.SetToolTip(maxkm, ToolTip1.GetToolTip(Label17))
            ToolTip1.SetToolTip(Label19, "Here the system will return the highest date registered")
            ToolTip1.SetToolTip(maxdate, ToolTip1.GetToolTip(Label19))
            ToolTip1.SetToolTip(Label20, "Here the system will return how many km/miles, that has been driven in this season")
            ToolTip1.SetToolTip(kmseason, ToolTip1.GetToolTip(Label20))
            ' PictureBox1 gets its tooltip before Label26 here, the reverse of the Danish order;
            ' the result is the same because neither copies the other.
            ToolTip1.SetToolTip(PictureBox1, "When you point at a picture, it will be shown here. If you point at a file that is not a valid picture-file the box bill be blank !")
            ToolTip1.SetToolTip(Label26, "When you point at a picture, using the navigation-button, the system will fill in the full name here. You can, however, also type it in directly. If it is not a valid picture-file, the image-field will be blanked !")
            ToolTip1.SetToolTip(Button2, "Click to navigate to a picture using Windows file-explorer")
            ToolTip1.SetToolTip(welcome1, ToolTip1.GetToolTip(Label26))

            ToolTip1.SetToolTip(Button1, "Click here to close the panel")
            ToolTip1.SetToolTip(Button3, "Click here to save the information")
            ToolTip1.SetToolTip(Button6, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button7, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button8, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button9, ToolTip1.GetToolTip(Button3))
            ToolTip1.SetToolTip(Button10, ToolTip1.GetToolTip(Button3))

            ToolTip1.SetToolTip(Button4, "Click here to delete all information of this vehicle")
            ToolTip1.SetToolTip(Button5, "Click here to enter the panels to change or add events for this vehicle")

            ' English captions for the same four context menu items as in the Danish branch.
            ToolStripMenuItem1.Text = "Properties for event"
            ToolStripMenuItem2.Text = "Create new event"
            ToolStripMenuItem3.Text = "Delete event"
            ToolStripMenuItem4.Text = "Pictures for event"


            ToolTip1.SetToolTip(Label16, "Here you can type in key number 1")
            ToolTip1.SetToolTip(Label18, "Here you can type in key number 2")
            ToolTip1.SetToolTip(Label23, "Here you can type in key number 3")
            ToolTip1.SetToolTip(Label27, "Here you can type in the engine type, like 8 Cyl V")
            ToolTip1.SetToolTip(Label28, "Here you can type in the engines displacement, in CCM or CU-inches")
            ToolTip1.SetToolTip(Label29, "Here you can type in engines performance, like 130Kw eller 210 HK")
            ToolTip1.SetToolTip(Label30, "Here you can type in the tyre size")
            ToolTip1.SetToolTip(Label31, "Here you can type in the kerbweight of the vehicle")
            ToolTip1.SetToolTip(Label32, "Here you can type in the weight of the vehicle totally loaden ")

            ToolTip1.SetToolTip(keyno1, ToolTip1.GetToolTip(Label16))
            ToolTip1.SetToolTip(keyno2, ToolTip1.GetToolTip(Label18))
            ToolTip1.SetToolTip(keyno3, ToolTip1.GetToolTip(Label23))

            ToolTip1.SetToolTip(enginetype, ToolTip1.GetToolTip(Label27))
            ToolTip1.SetToolTip(enginesize, ToolTip1.GetToolTip(Label28))
            ToolTip1.SetToolTip(performance, ToolTip1.GetToolTip(Label29))
            ToolTip1.SetToolTip(tyresize, ToolTip1.GetToolTip(Label30))
            ToolTip1.SetToolTip(weigth1, ToolTip1.GetToolTip(Label31))
            ToolTip1.SetToolTip(weigth2, ToolTip1.GetToolTip(Label32))


            Label16.Text = "Key number 1"
            Label18.Text = "Key number 2"
            Label23.Text = "Key number 3"

            Label27.Text = "Engine type"
            Label28.Text = "Engine size"
            Label29.Text = "Performance"
            Label30.Text = "Tyre size"
            Label31.Text = "kerb weight"
            Label32.Text = "Max weight"

            ToolTip1.SetToolTip(Label33, "Describe the work; like 'oil-change'")
            ToolTip1.SetToolTip(Label34, "How many months between the work")
            ToolTip1.SetToolTip(Label35, "How many km/miles between the work")
            ToolTip1.SetToolTip(Label36, "Date for last time done")
            ToolTip1.SetToolTip(Label37, "Mileage for last time done")
            ToolTip1.SetToolTip(alertwhat1, ToolTip1.GetToolTip(Label33))
            ToolTip1.SetToolTip(alertmonths1, ToolTip1.GetToolTip(Label34))
            ToolTip1.SetToolTip(alertmilage1, ToolTip1.GetToolTip(Label35))
            ToolTip1.SetToolTip(alertlastdate1, ToolTip1.GetToolTip(Label36))
            ToolTip1.SetToolTip(alertlastmilage1, ToolTip1.GetToolTip(Label37))

            ToolTip1.SetToolTip(Label42, "Describe the work; like 'oil-change'")
            ToolTip1.SetToolTip(Label41, "How many months between the work")
            ToolTip1.SetToolTip(Label40, "How many km/miles between the work")
            ToolTip1.SetToolTip(Label39, "Date for last time done")
            ToolTip1.SetToolTip(Label38, "Mileage for last time done")
            ToolTip1.SetToolTip(alertwhat2, ToolTip1.GetToolTip(Label42))
            ToolTip1.SetToolTip(alertmonths2, ToolTip1.GetToolTip(Label41))
            ToolTip1.SetToolTip(alertmilage2, ToolTip1.GetToolTip(Label40))
            ToolTip1.SetToolTip(alertlastdate2, ToolTip1.GetToolTip(Label39))
            ToolTip1.SetToolTip(alertlastmilage2, ToolTip1.GetToolTip(Label38))

            Label33.Text = "What should be done ?"
            Label34.Text = "Number of months between :"
            Label35.Text = "Or number of km/miles between :"
            Label36.Text = "Date last done (dd/mm/yyyy) :"
            Label37.Text = "Mileage last time done :"

            Label42.Text = "What should be done ?"
            Label41.Text = "Number of months between :"
            Label40.Text = "Or number of km/miles between :"
            Label39.Text = "Date last done (dd/mm/yyyy) :"
            Label38.Text = "Mileage last time done :"

            ToolTip1.SetToolTip(Label43, "Description of the task that is checked")
            ToolTip1.SetToolTip(Label44, "Description of the task that is checked")
            ToolTip1.SetToolTip(Label45, "Description of the task that is checked")
            ToolTip1.SetToolTip(Label46, "Description of the task that is checked")
            ToolTip1.SetToolTip(ProgressBar1, "Here is shown how close you are at having to perform this task, regarding mileage")
            ToolTip1.SetToolTip(ProgressBar2, "Here is shown how close you are at having to perform this task, regarding date-interval")
            ToolTip1.SetToolTip(ProgressBar3, "Here is shown how close you are at having to perform this task, regarding mileage")
            ToolTip1.SetToolTip(ProgressBar4, "Here is shown how close you are at having to perform this task, regarding date-interval")

            ' The English heading likewise ends with VehichleNameX.
            Label1.Text = "Basic-information for the vehicle: " & VehichleNameX
            Label2.Text = "Gearbox number:"
            Label3.Text = "Insurance company:"
            Label4.Text = "Policy number:"
            Label5.Text = "Registration number:"
            Label6.Text = "Chassis/frame number :"
            Label7.Text = "Engine number :"
            Label8.Text = "Date of purchase:"
            Label9.Text = "Mileage at purchase:"
            Label10.Text = "Purchase price:"
            Label11.Text = "Date of first registration:"
            Label12.Text = "Own mileage:"
            Label13.Text = "Total costs:"
            Label14.Text = "Price per km.:"
            Label15.Text = "Actual value:"
            Label17.Text = "Highest km registered:"
            Label19.Text = "At date:"
            Label20.Text = "KM this season:"
            Label21.Text = "Brand and Model"
            Label22.Text = "Odometer shows :"
            Label26.Text = "Insert full file-name for picture to show at entrance-panel. You can also use the browse-button"
            Label24.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast."
            Label25.Text = "My costs:"

            TabPage1.Text = "Identity"
            TabPage2.Text = "Numbers"
            TabPage3.Text = "Economy"
            TabPage4.Text = "BuyInfo"
            TabPage5.Text = "Performance/Numbers"
            TabPage6.Text = "Periodic tasks"

            ToolTip1.SetToolTip(TabPage1, "Here are the fields covering the vehicles identity")
            ToolTip1.SetToolTip(TabPage2, "Here are the fields covering the vehicles numbers")
            ToolTip1.SetToolTip(TabPage3, "Here are the fields covering the economy for the vehicle")
            ToolTip1.SetToolTip(TabPage4, "Here are the fields covering the buy of the vehicle")
            ToolTip1.SetToolTip(TabPage5, "Here are the fields covering the vehicles performance")

            ToolTip1.SetToolTip(TabControl2, "Here is information about events for this vehicle. Click on a line at the events to show/delete or create events")

            ToolTip1.SetToolTip(log_option, "Here you can handle events of the type 'Log'")
            ToolTip1.SetToolTip(rep_option, "Here you can handle events of the type 'repairs and service'")
            ToolTip1.SetToolTip(season_start_option, "Here you can handle events of the type 'Seacon starts'")
            ToolTip1.SetToolTip(season_slut_option, "Here you can handle events of the type 'Seacon ends'")
            ToolTip1.SetToolTip(mangler_option, "Here you can handle events of the type 'Mangler'. Typically you will use this to maintain a list of thing syoy need to find or to-do")
            ToolTip1.SetToolTip(tankning_option, "Here you can handle events of the type 'fuelling'")
            ToolTip1.SetToolTip(arrangement_option, "Here you can handle events of the type 'rallies', 'autojumbles' etc")
            ToolTip1.SetToolTip(kontakt_option, "Here you can handle events of the type :'contacts'. Typically you will use this to save names and adresses for suppliers etc")
            ToolTip1.SetToolTip(syn_option, "Here you can handle event of the type 'MoT'. Typically you will use this to save information about each and every MoT")
            ToolTip1.SetToolTip(hist_option, "Here you can handle event of the type 'history'. Typically you will use this to save information about the history of the vehicle")
            ToolTip1.SetToolTip(alle_option, "Here are all events for the vehicle sorted on date/mileage")

            ToolTip1.SetToolTip(DataGridView_log, ToolTip1.GetToolTip(log_option))
            ToolTip1.SetToolTip(DataGridView_rep, ToolTip1.GetToolTip(rep_option))
            ToolTip1.SetToolTip(DataGridView_season_start, ToolTip1.GetToolTip(season_start_option))
            ToolTip1.SetToolTip(DataGridView_season_slut, ToolTip1.GetToolTip(season_slut_option))
            ToolTip1.SetToolTip(DataGridView_mangler, ToolTip1.GetToolTip(mangler_option))
            ToolTip1.SetToolTip(DataGridView_tankning, ToolTip1.GetToolTip(tankning_option))
            ToolTip1.SetToolTip(DataGridView_arrangement, ToolTip1.GetToolTip(arrangement_option))
            ToolTip1.SetToolTip(DataGridView_kontakt, ToolTip1.GetToolTip(kontakt_option))
            ToolTip1.SetToolTip(DataGridView_syn, ToolTip1.GetToolTip(syn_option))
            ToolTip1.SetToolTip(DataGridView_historie, ToolTip1.GetToolTip(hist_option))
            ToolTip1.SetToolTip(DataGridView_all, ToolTip1.GetToolTip(alle_option))

            ' The English captions for Button6 to Button10 again copy Button3.Text, so Button3
            ' must be set first.
            Button1.Text = "&Close panel"
            Button2.Text = "Browse"
            Button3.Text = "&Save changes"
            Button6.Text = Button3.Text
            Button7.Text = Button3.Text
            Button8.Text = Button3.Text
            Button9.Text = Button3.Text
            Button10.Text = Button3.Text

            Button4.Text = "&Delete all about this vehicle"
            Button5.Text = "Change/add &events"

            log_option.Text = "Log"
            rep_option.Text = "Repairs"
            season_start_option.Text = "Season starts"
            season_slut_option.Text = "Season ends"
            mangler_option.Text = "Missing to-do"
            tankning_option.Text = "Fuelling"
            arrangement_option.Text = "Rallies etc"
            kontakt_option.Text = "Contact-info"
            syn_option.Text = "MoT"
            hist_option.Text = "History"
            alle_option.Text = "All"

            ' English captions for the refresh and search menu items.
            GenopfriskToolStripMenuItem.Text = "&Refresh"
            SogToolStripMenuItem.Text = "&Search"


        End If


        ' The unit buttons are set again after localization, so the value stored in the file is
        ' the one left checked when the form opens.
        If FindNodeText("/ROOT/EVENT", "STAM", "KM_OR_MILES", "?") = "K" Then
            RadioButton2.Checked = True
            RadioButton1.Checked = True
        End If
        If FindNodeText("/ROOT/EVENT", "STAM", "KM_OR_MILES", "?") = "M" Then
            RadioButton1.Checked = True
            RadioButton2.Checked = True
        End If

        ' The grid columns are generated from the DataTables, in the order in which the
        ' Columns.Add calls at the top create them. Every Columns(n) index below depends on that
        ' order.
        DataGridView_all.DataSource = dt_all
        ' Binding each grid to its DataTable generates the grid's columns. Every Columns(n) access
        ' below depends on these assignments having run first.
        DataGridView_log.DataSource = dt_log
        DataGridView_rep.DataSource = dt_rep
        DataGridView_season_start.DataSource = dt_season_start
        DataGridView_season_slut.DataSource = dt_season_slut
        DataGridView_mangler.DataSource = dt_mangler
        DataGridView_tankning.DataSource = dt_tankning
        DataGridView_arrangement.DataSource = dt_arrangement
        DataGridView_kontakt.DataSource = dt_kontakt
        DataGridView_syn.DataSource = dt_syn
        DataGridView_historie.DataSource = dt_historie


        ' Each grid's control tooltip is copied to its column headers and then cleared. The copy
        ' must read the tooltip before the clear, and it must run after the language block has set
        ' the text.
        DataGridView_all.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_all)
        DataGridView_all.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_all)
        DataGridView_all.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_all)
        DataGridView_all.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_all)
        DataGridView_all.Columns(4).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_all)
        ' Clearing the control's tooltip leaves the header cells as the only place where that text
        ' shows.
        ToolTip1.SetToolTip(DataGridView_all, "")

        DataGridView_log.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_log)
        DataGridView_log.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_log)
        DataGridView_log.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_log)
        DataGridView_log.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_log)
        ToolTip1.SetToolTip(DataGridView_log, "")


        DataGridView_rep.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_rep)
        DataGridView_rep.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_rep)
        DataGridView_rep.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_rep)
        DataGridView_rep.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_rep)
        ToolTip1.SetToolTip(DataGridView_rep, "")

        DataGridView_season_start.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_start)
        DataGridView_season_start.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_start)
        DataGridView_season_start.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_start)
        DataGridView_season_start.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_start)
        ToolTip1.SetToolTip(DataGridView_season_start, "")

        DataGridView_season_slut.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_slut)
        DataGridView_season_slut.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_slut)
        DataGridView_season_slut.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_slut)
        DataGridView_season_slut.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_season_slut)
        ToolTip1.SetToolTip(DataGridView_season_slut, "")

        DataGridView_syn.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_syn)
        DataGridView_syn.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_syn)
        DataGridView_syn.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_syn)
        DataGridView_syn.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_syn)
        ToolTip1.SetToolTip(DataGridView_syn, "")


        ' The single-column grids have only Columns(0), so only that header receives the tooltip.
        DataGridView_historie.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_historie)
        ToolTip1.SetToolTip(DataGridView_historie, "")


        ' The grid for dt_mangler also has only one column to receive the tooltip.
        DataGridView_mangler.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_mangler)
        ToolTip1.SetToolTip(DataGridView_mangler, "")

        DataGridView_tankning.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_tankning)
        DataGridView_tankning.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_tankning)
        DataGridView_tankning.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_tankning)
        DataGridView_tankning.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_tankning)
        ToolTip1.SetToolTip(DataGridView_tankning, "")

        DataGridView_arrangement.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_arrangement)
        DataGridView_arrangement.Columns(1).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_arrangement)
        DataGridView_arrangement.Columns(2).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_arrangement)
        DataGridView_arrangement.Columns(3).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_arrangement)
        ToolTip1.SetToolTip(DataGridView_arrangement, "")

        DataGridView_kontakt.Columns(0).HeaderCell.ToolTipText = ToolTip1.GetToolTip(DataGridView_kontakt)
        ToolTip1.SetToolTip(DataGridView_kontakt, "")


        ' Auto-sizing is switched off first, so that the fixed widths below are kept rather than
        ' recalculated by the grid.
        DataGridView_log.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        ' The single-column grids need this as well, or their fixed 800-pixel width would not
        ' hold.
        DataGridView_log.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_log.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_log.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_season_start.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_start.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_start.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_start.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_season_slut.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_slut.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_slut.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_season_slut.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_mangler.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_tankning.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_tankning.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_tankning.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_tankning.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_arrangement.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_arrangement.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_arrangement.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_arrangement.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_kontakt.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_syn.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_syn.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_syn.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_syn.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_rep.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_rep.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_rep.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_rep.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        DataGridView_historie.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None


        DataGridView_all.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_all.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_all.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_all.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        DataGridView_all.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.None


        ' The five widths add up to 125+98+85+398+90 = 796. The four-column grids also total
        ' 98+85+523+90 = 796, and the text-only grids use 800, so all tabs line up.
        DataGridView_all.Columns(0).Width = 125
        ' Column 1 of the combined grid is the date. It is 98 pixels wide, like column 0 of the
        ' per-type grids.
        DataGridView_all.Columns(1).Width = 98
        DataGridView_all.Columns(2).Width = 85
        DataGridView_all.Columns(3).Width = 398
        DataGridView_all.Columns(4).Width = 90

        ' Each text-only grid has a single column 800 pixels wide.
        DataGridView_mangler.Columns(0).Width = 800

        DataGridView_kontakt.Columns(0).Width = 800

        DataGridView_historie.Columns(0).Width = 800

        ' The per-type grids give the freed Type width to the text column, so 523 = 398 + 125.
        DataGridView_rep.Columns(0).Width = 98
        DataGridView_rep.Columns(1).Width = 85
        DataGridView_rep.Columns(2).Width = 523
        DataGridView_rep.Columns(3).Width = 90

        DataGridView_season_start.Columns(0).Width = 98
        DataGridView_season_start.Columns(1).Width = 85
        DataGridView_season_start.Columns(2).Width = 523
        DataGridView_season_start.Columns(3).Width = 90

        DataGridView_season_slut.Columns(0).Width = 98
        DataGridView_season_slut.Columns(1).Width = 85
        DataGridView_season_slut.Columns(2).Width = 523
        DataGridView_season_slut.Columns(3).Width = 90

        ' The log grid uses the same four widths as the other dated grids.
        DataGridView_log.Columns(0).Width = 98
        DataGridView_log.Columns(1).Width = 85
        DataGridView_log.Columns(2).Width = 523
        DataGridView_log.Columns(3).Width = 90

        DataGridView_arrangement.Columns(0).Width = 98
        DataGridView_arrangement.Columns(1).Width = 85
        DataGridView_arrangement.Columns(2).Width = 523
        DataGridView_arrangement.Columns(3).Width = 90


        DataGridView_syn.Columns(0).Width = 98
        DataGridView_syn.Columns(1).Width = 85
        DataGridView_syn.Columns(2).Width = 523
        DataGridView_syn.Columns(3).Width = 90

        DataGridView_tankning.Columns(0).Width = 98
        DataGridView_tankning.Columns(1).Width = 85
        DataGridView_tankning.Columns(2).Width = 523
        DataGridView_tankning.Columns(3).Width = 90

        ' Header texts replace the DataTable column names that binding used as headers. The column
        ' names themselves stay, which is why the sort below can still look up "Date".
        If Mid(MY_Language, 1, 2) = "Da" Then
            DataGridView_all.Columns(0).HeaderText = "Type"
            ' The header shows a year-month-day pattern, which matches the yyyy-MM-dd text built
            ' from each STAMP.
            DataGridView_all.Columns(1).HeaderText = "åååå-m-d"
            DataGridView_all.Columns(2).HeaderText = "KM-stand"
            DataGridView_all.Columns(3).HeaderText = "Tekst"
            DataGridView_all.Columns(4).HeaderText = "Pris"

            DataGridView_log.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_log.Columns(1).HeaderText = "KM-stand"
            DataGridView_log.Columns(2).HeaderText = "Tekst"
            DataGridView_log.Columns(3).HeaderText = "Pris"

            DataGridView_season_start.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_season_start.Columns(1).HeaderText = "KM-stand"
            DataGridView_season_start.Columns(2).HeaderText = "Tekst"
            DataGridView_season_start.Columns(3).HeaderText = "Pris"

            DataGridView_season_slut.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_season_slut.Columns(1).HeaderText = "KM-stand"
            DataGridView_season_slut.Columns(2).HeaderText = "Tekst"
            DataGridView_season_slut.Columns(3).HeaderText = "Pris"

            DataGridView_mangler.Columns(0).HeaderText = "Tekst"
            DataGridView_tankning.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_tankning.Columns(1).HeaderText = "KM-stand"
            DataGridView_tankning.Columns(2).HeaderText = "Tekst"
            DataGridView_tankning.Columns(3).HeaderText = "Pris"

            DataGridView_arrangement.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_arrangement.Columns(1).HeaderText = "KM-stand"
            DataGridView_arrangement.Columns(2).HeaderText = "Tekst"
            DataGridView_arrangement.Columns(3).HeaderText = "Pris"

            DataGridView_kontakt.Columns(0).HeaderText = "Tekst"

            DataGridView_syn.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_syn.Columns(1).HeaderText = "KM-stand"
            DataGridView_syn.Columns(2).HeaderText = "Tekst"
            DataGridView_syn.Columns(3).HeaderText = "Pris"

            DataGridView_historie.Columns(0).HeaderText = "Tekst"

            DataGridView_rep.Columns(0).HeaderText = "åååå-m-d"
            DataGridView_rep.Columns(1).HeaderText = "KM-stand"
            DataGridView_rep.Columns(2).HeaderText = "Tekst"
            DataGridView_rep.Columns(3).HeaderText = "Pris"
        Else
            DataGridView_all.Columns(0).HeaderText = "Type"
            ' The English headers follow the same column order as the Danish ones.
            DataGridView_all.Columns(1).HeaderText = "yyyy-m-d"
            DataGridView_all.Columns(2).HeaderText = "Mileage"
            DataGridView_all.Columns(3).HeaderText = "Text"
            DataGridView_all.Columns(4).HeaderText = "Price"

            DataGridView_log.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_log.Columns(1).HeaderText = "Mileage"
            DataGridView_log.Columns(2).HeaderText = "Text"
            DataGridView_log.Columns(3).HeaderText = "Price"

            DataGridView_season_start.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_season_start.Columns(1).HeaderText = "Mileage"
            DataGridView_season_start.Columns(2).HeaderText = "Text"
            DataGridView_season_start.Columns(3).HeaderText = "Price"

            DataGridView_season_slut.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_season_slut.Columns(1).HeaderText = "Mileage"
            DataGridView_season_slut.Columns(2).HeaderText = "Text"
            DataGridView_season_slut.Columns(3).HeaderText = "Price"

            DataGridView_mangler.Columns(0).HeaderText = "Text"

            DataGridView_tankning.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_tankning.Columns(1).HeaderText = "Mileage"
            DataGridView_tankning.Columns(2).HeaderText = "Text"
            DataGridView_tankning.Columns(3).HeaderText = "Price"

            DataGridView_arrangement.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_arrangement.Columns(1).HeaderText = "Mileage"
            DataGridView_arrangement.Columns(2).HeaderText = "Text"
            DataGridView_arrangement.Columns(3).HeaderText = "Price"

            DataGridView_kontakt.Columns(0).HeaderText = "Text"

            DataGridView_syn.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_syn.Columns(1).HeaderText = "Mileage"
            DataGridView_syn.Columns(2).HeaderText = "Text"
            DataGridView_syn.Columns(3).HeaderText = "Price"

            DataGridView_historie.Columns(0).HeaderText = "Text"

            DataGridView_rep.Columns(0).HeaderText = "yyyy-m-d"
            DataGridView_rep.Columns(1).HeaderText = "Mileage"
            DataGridView_rep.Columns(2).HeaderText = "Text"
            DataGridView_rep.Columns(3).HeaderText = "Price"

        End If

        ' Prices are right-aligned: column 4 in the combined grid and column 3 in the dated
        ' per-type grids.
        DataGridView_all.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Sorting looks up columns by the DataTable column name "Date", not by HeaderText. The
        ' localized headers set above therefore do not affect it. Only tables that have a Date
        ' column are sorted here.
        DataGridView_all.Sort(DataGridView_all.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        ' Each dated per-type grid is sorted the same way, newest date first, so that its first
        ' row is its newest event.
        DataGridView_log.Sort(DataGridView_log.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_rep.Sort(DataGridView_rep.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_season_start.Sort(DataGridView_season_start.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_season_slut.Sort(DataGridView_season_slut.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_tankning.Sort(DataGridView_tankning.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_arrangement.Sort(DataGridView_arrangement.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)
        DataGridView_syn.Sort(DataGridView_syn.Columns("Date"), System.ComponentModel.ListSortDirection.Descending)


        ' The mileage columns hold text with a leading space, so sorting them would compare
        ' characters, not numbers. For example, " 900" would sort above " 10000".
        DataGridView_all.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_log.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_rep.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_season_start.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_season_slut.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_tankning.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_arrangement.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView_syn.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable


        ' Right alignment of the price column in the dated per-type grids.
        DataGridView_log.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView_rep.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_season_start.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_season_slut.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_tankning.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_arrangement.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView_syn.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Row 0 is the first row after the descending Date sort, so this selects the newest event.
        ' The blank placeholder rows keep this index valid when a table is empty.
        DataGridView_all.CurrentCell = DataGridView_all(1, 0)
        DataGridView_log.CurrentCell = DataGridView_log(1, 0)
        DataGridView_rep.CurrentCell = DataGridView_rep(1, 0)
        DataGridView_season_start.CurrentCell = DataGridView_season_start(1, 0)
        DataGridView_season_slut.CurrentCell = DataGridView_season_slut(1, 0)
        DataGridView_tankning.CurrentCell = DataGridView_tankning(1, 0)
        DataGridView_syn.CurrentCell = DataGridView_syn(1, 0)
        DataGridView_arrangement.CurrentCell = DataGridView_arrangement(1, 0)

        ' Saving is re-enabled on every load and then disabled when demo_age_system is strictly
        ' greater than licens_limit_2. On the limit day itself, saving is still allowed.
        Button3.Enabled = True
        ' demo_age_system and licens_limit_2 are compared as they stand. With a limit of 30, for
        ' example, saving is blocked from day 31 on.
        If demo_age_system > licens_limit_2 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                ' The message includes the limit value itself, so the user sees the number of days
                ' that was exceeded.
                MsgBox("DEMO version har kørt mere end " & licens_limit_2 & " dage. Du kan nu ikke mere opdatere oplysningerne")
            Else
                MsgBox("DEMO version has been used for more than " & licens_limit_2 & " days. You can no longer update the information")
            End If
            ' Only Button3 is disabled by this check.
            Button3.Enabled = False
        End If


        Else
            ' A failed load shows only this message. Button3's enabled state and every field keep
            ' whatever an earlier load left in them.
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Ukendt fil")
            Else
                MsgBox("Unknown file")
            End If
        End If


    End Sub 'Private Sub stamform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
End Class 'Partial Public Class stamform

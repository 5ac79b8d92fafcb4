''' <summary>
''' Shows one logbook event of the vehicle so it can be added, changed or deleted in the XML
''' document held in xmldoc, and saves that document to XMLOUTPATH after each write. On load,
''' event_panel_control sets the mode, and for change or delete the key, type, date and km come from
''' MY_Event_KeyX, MY_ChoiceX, MY_gemdate and MY_gemkm, which the stamform grid handlers fill.
''' Saving builds a key from type, date and km, inserts that key or renames the old one to it, and
''' then updates DATE, MILAGE, PRICE and TEXT under it. The detail-line and picture buttons pass the
''' key on to DetailForm and urlform through shared variables.
''' </summary>
Public Class EventForm
    ' The key (STAMP) and English type of the event shown. The key is "" while a new event is not
    ' saved yet.
    Dim ev_key As String
    Dim ev_choice As String

    ''' <summary>
    ''' These types hold only a text. Their key is TYPE-01-01-0001 ? as stamform builds it.
    ''' </summary>
    Private Function text_only(ByVal etype As String) As Boolean
        ' For these types command1 stores the fixed date "01-01-0001" and km "?", so there is only
        ' one such event per type, and on load the km box is left blank.
        Return etype = mangler_lit_en Or etype = kontakt_lit_en Or etype = hist_lit_en
    End Function

    ''' <summary>
    ''' Looks up one subnode of the shown event with searchnodes in "F" mode. An answer of "??"
    ''' becomes "", so an absent field shows as a blank box and counts as an unused picture slot.
    ''' </summary>
    Private Function read_sub(ByVal subnode As String) As String
        Dim result As String
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", ev_choice, subnode, "F", "", "")
        If result = "??" Then result = ""
        Return result
    End Function

    ''' <summary>
    ''' Counts the detail lines the way DetailForm lists them, and the used picture slots the way
    ''' urlform lists them.
    ''' </summary>
    Private Sub count_lines()
        Dim result As String = "?"
        Dim readsw As String = "F"
        Dim n As Integer = 0

        ' An unsaved event has no key, so both counts stay 0 and nothing is searched.
        If ev_key <> "" Then
            ' The first FindDetail call gets readsw "F" and result "?". Each later call gets "N"
            ' and the previous answer, and an answer of "?" ends the count.
            Do
                result = FindDetail("/ROOT/EVENT", ev_choice, "?", ev_key, "", result, readsw)
                readsw = "N"
                If result = "?" Then Exit Do
                n = n + 1
            Loop
        End If
        antal_det.Text = n

        n = 0
        If ev_key <> "" Then
            ' Slots URLPATH1 to URLPATH(max_urls - 1) are checked one by one, and a blank slot is
            ' skipped instead of ending the loop. With max_urls 6, five slots are read, and filled
            ' slots 1 and 4 give 2.
            For wcnt = 1 To max_urls - 1
                If read_sub("URLPATH" & wcnt) <> "" Then n = n + 1
            Next
        End If
        antal_urls.Text = n
    End Sub

    Private Sub EventForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ev_type.Items.Clear()
        ' These ten type literals are listed in this fixed order, so index 0 is the default for a
        ' new event. command1 turns the shown name back into the literal with "FRAFORM".
        For Each etype As String In New String() {log_lit_en, rep_lit_en, season_start_lit_en, season_slut_lit_en, mangler_lit_en, tankning_lit_en, arrangement_lit_en, kontakt_lit_en, syn_lit_en, hist_lit_en}
            ev_type.Items.Add(Event_Translate(etype, "FRAXML"))
        Next

        ' "E" shows the picked event for change and "S" for delete. Any other value is a new event.
        If event_panel_control = "E" Or event_panel_control = "S" Then
            ev_choice = MY_ChoiceX
            ev_key = MY_Event_KeyX
            ev_type.Text = Event_Translate(ev_choice, "FRAXML")
            ' A blank grid row gives no date; the picker then shows today.
            Dim day As Date = Today
            ' When parsing fails, TryParseExact overwrites day with Date.MinValue, so the Today
            ' preset is lost and has to be tested on the next line. The text-only date
            ' "01-01-0001" parses to exactly Date.MinValue, so those events also show today.
            DateTime.TryParseExact(MY_gemdate, "dd-MM-yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, day)
            ev_date.Value = If(day = Date.MinValue, Today, day)
            ' For text-only types MY_gemkm holds "?", so the box stays blank.
            ev_km.Text = If(text_only(ev_choice), "", MY_gemkm)
            ev_price.Text = read_sub("PRICE")
            ev_text.Text = read_sub("TEXT")
        Else
            ev_choice = ""
            ev_key = ""
            ev_type.SelectedIndex = 0
            ev_date.Value = Today
            ev_km.Text = ""
            ev_price.Text = ""
            ev_text.Text = ""
        End If
        ' The type is part of the key, so it can be picked only before the first save. The detail
        ' and picture buttons need a stored key, and command1 enables them once it has one.
        ev_type.Enabled = (ev_key = "")
        ' Delete mode disables saving and is the only mode that enables deleting.
        command1.Enabled = (event_panel_control <> "S")
        command3.Enabled = (event_panel_control = "S")
        command4.Enabled = (ev_key <> "")
        command5.Enabled = (ev_key <> "")
        ' count_lines relies on ev_key and ev_choice, which are set above.
        count_lines()

        ' Only a MY_Language value starting with "Da" gives Danish texts; any other value gives
        ' English.
        If Mid(MY_Language, 1, 2) = "Da" Then
            Label10.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label11.Text = "Opret, ret eller slet en begivenhed"
            Label1.Text = "Køretøj " & VehichleNameX
            Label2.Text = "Begivenhed :"
            Label3.Text = "Dato :"
            Label4.Text = "Km-stand :"
            Label5.Text = "Pris :"
            Label6.Text = "Tekst :"
            Label7.Text = "Detail-linier :"
            Label8.Text = "Billeder :"
            command1.Text = "&Gem begivenhed"
            command2.Text = "&Luk"
            command3.Text = "&Slet begivenhed"
            command4.Text = "&Detail-linier"
            command5.Text = "&Billeder"
        Else
            Label10.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast for enthusiasts"
            Label11.Text = "Add, change or delete an event"
            Label1.Text = "Vehicle " & VehichleNameX
            Label2.Text = "Event :"
            Label3.Text = "Date :"
            Label4.Text = "Mileage :"
            Label5.Text = "Price :"
            Label6.Text = "Text :"
            Label7.Text = "Detail-lines :"
            Label8.Text = "Pictures :"
            command1.Text = "&Save event"
            command2.Text = "&Close"
            command3.Text = "&Delete event"
            command4.Text = "&Detail-lines"
            command5.Text = "&Pictures"
        End If
    End Sub

    ''' <summary>
    ''' Same demo rule as stamform's save: above licens_limit_2 days nothing is written.
    ''' </summary>
    Private Function demo_expired() As Boolean
        ' Callers return at once on True, so an expired demo never writes to or saves the
        ' document.
        If demo_age_system > licens_limit_2 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("DEMO version har kørt mere end " & licens_limit_2 & " dage. Du kan nu ikke mere opdatere oplysningerne")
            Else
                MsgBox("DEMO version has been used for more than " & licens_limit_2 & " days. You can no longer update the information")
            End If
            Return True
        End If
        Return False
    End Function

    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        Dim etype As String
        Dim edate As String
        Dim ekm As String
        Dim new_key As String

        If demo_expired() Then Exit Sub
        ' The English literal becomes the first part of the key and the type in every searchnodes
        ' call below.
        etype = Event_Translate(ev_type.Text, "FRAFORM")
        If text_only(etype) Then
            edate = "01-01-0001"
            ekm = "?"
        Else
            edate = ev_date.Value.ToString("dd-MM-yyyy")
            ekm = LTrim(RTrim(ev_km.Text))
            ' Each character must lie between "0" and "9", as DetailForm checks its numbers.
            err1 = 0
            ' An empty mileage is refused as well. "12.5" and "12 345" both fail on a character
            ' outside "0"-"9".
            If ekm = "" Then err1 = 1
            For char_pos = 1 To Len(ekm)
                If Mid(ekm, char_pos, 1) > "9" Or Mid(ekm, char_pos, 1) < "0" Then err1 = 1
            Next
            If err1 > 0 Then
                If Mid(MY_Language, 1, 2) = "Da" Then
                    MsgBox("Fejl i km-stand. Skal være helt tal, uden decimal-punkt")
                Else
                    MsgBox("Error in mileage. Must be a whole number without decimalpoint.")
                End If
                Exit Sub
            End If
        End If
        ' This must match the key the stamform grid handlers build, type-dd-MM-yyyy then a space
        ' and the km, because that key is how a grid row finds its event. With km 12345 the key
        ' ends in " 12345".
        new_key = etype & "-" & edate & " " & ekm

        ' An unchanged key, for example when only price or text was edited, skips insert and
        ' rename and goes straight to the four updates.
        If new_key <> ev_key Then
            ' "I" inserts a new event at its date and km place and answers FOUND when the key is
            ' taken. A changed date or km renames the key with "Z" once the new key is free.
            If ev_key = "" Then
                result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", new_key, "STAMP", etype, "", "I", "", "")
            Else
                ' For a saved event "F" only checks whether the new key is already used. On
                ' "FOUND" the old event is left exactly as it was.
                result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", new_key, "STAMP", etype, "", "F", "", "")
            End If
            If result = "FOUND" Then
                If Mid(MY_Language, 1, 2) = "Da" Then
                    MsgBox("Der findes allerede en begivenhed af samme type på samme dato og km-tal")
                Else
                    MsgBox("There is already an event of that type on same date and mileage")
                End If
                Exit Sub
            End If
            If ev_key <> "" Then
                result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", etype, "", "Z", "", new_key)
            End If
            ' The fields are replaced only after a successful insert or rename, so a later save in
            ' the same dialog compares against the stored key.
            ev_key = new_key
            ev_choice = etype
        End If
        ' Every save rewrites all four fields under the current key with "U" and then writes the
        ' whole document to disk.
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", etype, "DATE", "U", edate, "")
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", etype, "MILAGE", "U", ekm, "")
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", etype, "PRICE", "U", ev_price.Text, "")
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", etype, "TEXT", "U", ev_text.Text, "")
        xmldoc.save(XMLOUTPATH)

        ev_type.Enabled = False
        command4.Enabled = True
        command5.Enabled = True
        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Begivenheden er gemt")
        Else
            MsgBox("The event has been saved")
        End If
    End Sub

    Private Sub command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command3.Click
        Dim my_result As String

        ' Nothing is removed when the demo has expired or the user answers No.
        If demo_expired() Then Exit Sub
        If Mid(MY_Language, 1, 2) = "Da" Then
            my_result = MsgBox("Vil du slette denne begivenhed ?", MsgBoxStyle.YesNo)
        Else
            my_result = MsgBox("Are you sure that you will delete this event ?", MsgBoxStyle.YesNo)
        End If
        If my_result = vbNo Then
            Exit Sub
        End If
        ' "D" removes the event by the key and type read on load, which cannot differ because
        ' delete mode disables saving.
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", ev_key, "STAMP", ev_choice, "", "D", "", "")
        xmldoc.save(XMLOUTPATH)
        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Begivenheden er slettet")
        Else
            MsgBox("The event has been deleted")
        End If
        Me.Close()
    End Sub

    Private Sub command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command4.Click
        ' DetailForm reads the type and key from MY_Choice and save_key, and urlform reads them
        ' from MY_Choice and my_event_key, so these must be set before ShowDialog.
        MY_Choice = ev_choice
        save_key = ev_key
        DetailForm.ShowDialog()
    End Sub

    Private Sub command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command5.Click
        MY_Choice = ev_choice
        my_event_key = ev_key
        urlform.ShowDialog()
    End Sub

    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' "X" makes stamform reload the vehicle when it is activated again.
    ''' </summary>
    Private Sub EventForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        event_panel_control = "X"
    End Sub
End Class

''' <summary>
''' Maintains the detail lines of the currently chosen event in the shared XML document: it lists
''' them, lets the user pick one, and adds, updates or deletes its five values (text, part number,
''' supplier, quantity, price). Each line is stored as five sibling entries named DETAIL_TEXT_n,
''' DETAIL_PARTNMB_n, DETAIL_SUPP_n, DETAIL_NMB_n and DETAIL_PRICE_n, and all five share one numeric
''' suffix n. Selecting a list entry stores that suffix in Label8, which the update and delete
''' handlers then use as the key. Every change is written to XMLOUTPATH and followed by a reload of
''' the list. Add and delete also adjust the detail count shown on EventForm.
''' </summary>
Public Class DetailForm
    ''' <summary>
    ''' Status string shared between check_detail_input and the button handlers: "OK" or "FEJL"
    ''' after validation. The handlers also reuse it for the return values of the XML helper calls.
    ''' </summary>
    Dim result As String

    ''' <summary>
    ''' Validates the input fields and leaves the verdict in result; callers must test result
    ''' afterwards. An empty text does not stop the later checks, so the user can see two messages
    ''' in one pass. The price is checked only when the quantity passes, so at most one of those two
    ''' messages appears.
    ''' </summary>
    Private Sub check_detail_input()

        result = "OK"
        If LTrim(RTrim(det_text.Text)) = "" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal indtaste noget i teksten for detail-linien for at kunne oprette ")
            Else
                MsgBox("You have type in a text for a detail-line to be able to add")
            End If
            result = "FEJL"

        End If
        ' err1 must be reset before each scan, or a failure from an earlier call would carry over.
        err1 = 0
        ' Character-by-character string comparison against "0".."9": "12.5" fails at "." and "-3"
        ' fails at "-". An empty quantity runs the loop zero times and is accepted.
        For char_pos = 1 To Len(det_antal.Text)
            If Mid(det_antal.Text, char_pos, 1) > "9" Or Mid(det_antal.Text, char_pos, 1) < "0" Then
                err1 = 1
            End If
        Next
        If err1 > 0 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Fejl i antal. Skal være helt tal, uden decimal-punkt")
            Else
                MsgBox("Error in quantity. Must be a whole number without decimalpoint.")
            End If

            result = "FEJL"
        Else
            err1 = 0
            For char_pos = 1 To Len(det_pris.Text)
                If Mid(det_pris.Text, char_pos, 1) > "9" Or Mid(det_pris.Text, char_pos, 1) < "0" Then
                    err1 = 1
                End If
            Next
            If err1 > 0 Then
                If Mid(MY_Language, 1, 2) = "Da" Then
                    MsgBox("Fejl i pris. Skal være i hele kroner, uden decimal-punkt og tusind-separator")
                Else
                    MsgBox("Error in price. Must be a whole number without decimalpoint and thousand-separators.")
                End If
                result = "FEJL"
            End If
        End If
    End Sub


    Private Sub det_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles det_text.TextChanged

    End Sub

    ''' <summary>
    ''' Adds a new detail line: validates, picks the next free suffix, writes the five entries under
    ''' it, saves, then refreshes the list and EventForm's count.
    ''' </summary>
    Private Sub command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command5.Click

        Result = "XX"
        check_detail_input()

        ' Validation failed; check_detail_input has already shown its message.
        If result <> "OK" Then
            Exit Sub
        End If

        ' The "F" query on DETAIL_LINES decides which path is taken. A blank or "??" answer means
        ' the event has no detail lines yet, so the marker is created with "U" and numbering
        ' starts from 0.
        Result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", save_key, "STAMP", my_choice, "DETAIL_LINES", "F", "", "")

        If LTrim(RTrim(result)) = "" Then
            free_val = 0
            result = "??"
        End If
        If result = "??" Then
            result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", save_key, "STAMP", my_choice, "DETAIL_LINES", "U", "", "")

            free_val = 0
        Else

            ' Otherwise the helper returns the suffix to build on, and Val turns it into a number;
            ' a non-numeric answer gives 0.
            Result = FindFreeDetail("/ROOT/EVENT", my_choice, "?", save_key, "", det_text.Text)
            free_val = Val(Result)
        End If
        ' Str puts a leading space before positive numbers, which the trims remove. For example, a
        ' helper answer of "3" gives "4" and entries DETAIL_TEXT_4 and so on; the empty-event path
        ' gives "1".
        free_val = LTrim(RTrim(Str(free_val + 1)))
        result = InsertNewSubx("/ROOT/EVENT", my_choice, "DETAIL_TEXT_" & free_val, save_key, "", det_text.Text)
        result = InsertNewSubx("/ROOT/EVENT", my_choice, "DETAIL_PARTNMB_" & free_val, save_key, "", det_vnr.Text)
        result = InsertNewSubx("/ROOT/EVENT", my_choice, "DETAIL_SUPP_" & free_val, save_key, "", det_lev.Text)
        result = InsertNewSubx("/ROOT/EVENT", my_choice, "DETAIL_NMB_" & free_val, save_key, "", det_antal.Text)
        result = InsertNewSubx("/ROOT/EVENT", my_choice, "DETAIL_PRICE_" & free_val, save_key, "", det_pris.Text)

        ' Saved once, after all five entries exist, so the file never holds a partly written line
        ' from this handler.
        xmldoc.save(XMLOUTPATH)


        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Detail-oplysning er adderet")
        Else
            MsgBox("Detail-line has been added")
        End If
        det_text.Text = ""
        det_antal.Text = ""
        det_pris.Text = ""
        det_lev.Text = ""
        det_vnr.Text = ""
        ' Reruns the load handler so the new line appears in list2.
        Call DetailForm_Load(Me, New System.EventArgs())

        ' With Option Strict off, "3" + 1 evaluates to 4. The count is changed only when EventForm
        ' already shows one.
        If EventForm.antal_det.Text <> "" Then
            EventForm.antal_det.Text = EventForm.antal_det.Text + 1
        End If

    End Sub


    ''' <summary>
    ''' Fills list2 by walking the event's detail suffixes one at a time, then sets labels and
    ''' tooltips in Danish when MY_Language starts with "Da", otherwise in English.
    ''' </summary>
    Private Sub DetailForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        list2.Items.Clear()


        result = "?"
        resultx = ""
        readsw = "F"
        While resultx <> "?"
            resultx = result
            result = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", resultx, readsw)
            readsw = "N"

            If result <> "?" Then
                resultx = result
                detail_text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_TEXT_" & resultx, "S")
                ' Each entry is at most 60 characters of text, then "   ¤" and the suffix.
                ' list2_SelectedIndexChanged recovers the suffix from the text after the last ¤.
                list2.Items.Add(Mid(detail_text, 1, 60) + "   ¤" + resultx)
            End If
        End While    ' resultx until ?

        If Mid(MY_Language, 1, 2) = "Da" Then
            ToolTip1.SetToolTip(Label7, "Her er en liste over alle de eksisterende detail-linier til den aktuelle begivenhed")
            ' Each input and its label share one tooltip, copied from the label so the text is
            ' written once.
            ToolTip1.SetToolTip(list2, ToolTip1.GetToolTip(Label7))
            ToolTip1.SetToolTip(Label6, "Her indtastes en valgfri tekst til en detailline")
            ToolTip1.SetToolTip(det_text, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(Label2, "Her kan indtastes et varenummer såfremt detaillinen omhandler reservedele")
            ToolTip1.SetToolTip(det_vnr, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Her kan indtastes et antal såfremt detaillinen omhandler reservedele")
            ToolTip1.SetToolTip(det_antal, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Label4, "Her kan indtastes en evt. leverandørs navn")
            ToolTip1.SetToolTip(det_lev, ToolTip1.GetToolTip(Label4))
            ToolTip1.SetToolTip(Label5, "Her kan indtastes en totalpris for denne detailoplysning")
            ToolTip1.SetToolTip(det_pris, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(command1, "Her klikkes for at rette denne detail-oplysning")
            ToolTip1.SetToolTip(command5, "Her klikkes for at tilføje denne detail-oplysning")
            ToolTip1.SetToolTip(command3, "Her klikkes for at slette denne detail-oplysning")
            ToolTip1.SetToolTip(command4, "Her klikkes for at blanke skærmbilledet ud")
            ToolTip1.SetToolTip(command2, "her klikkes for at afslutte")
            Label10.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label11.Text = "Opdater detailoplysninger for en begivenhed"
            Label7.Text = "Detail-linier :"
            Label6.Text = "Tekst :"
            Label2.Text = "Reservedelsnr :"
            Label3.Text = "Antal :"
            Label4.Text = "Leverandør :"
            Label5.Text = "Totalpris :"
            command1.Text = "&Ret detail-linie"
            command2.Text = "&Luk"
            command3.Text = "&Slet detail-linie"
            command4.Text = "&Blank skærm"
            command5.Text = "&Opret detail-linie"
        Else
            ToolTip1.SetToolTip(Label7, "Here is a list of all existing detail-lines for the current event. Click on one to choose")
            ToolTip1.SetToolTip(list2, ToolTip1.GetToolTip(Label7))
            ToolTip1.SetToolTip(Label6, "Here you can type in a free text for the detail-line")
            ToolTip1.SetToolTip(det_text, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(Label2, "Here you can type in a partnumber, if the detail-line deals with information of a sparepart")
            ToolTip1.SetToolTip(det_vnr, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Here you can type in a number, if the detail-line deals with information of a sparepart")
            ToolTip1.SetToolTip(det_antal, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Label4, "Here you can type in the name of the supplier")
            ToolTip1.SetToolTip(det_lev, ToolTip1.GetToolTip(Label4))
            ToolTip1.SetToolTip(Label5, "Here you can type in the totalprice for this detail-information.")
            ToolTip1.SetToolTip(det_pris, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(command1, "Here you can click to update the current detail-information")
            ToolTip1.SetToolTip(command5, "Here you can click to add a new detail-information")
            ToolTip1.SetToolTip(command3, "Here you can click to delete the detail-information")
            ToolTip1.SetToolTip(command4, "Here you can click to blank the screen")
            ToolTip1.SetToolTip(command2, "Here you can click to close the panel")
            Label10.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast for enthusiasts"
            Label11.Text = "Update detail-lines for an event"
            Label7.Text = "Detail-lines :"
            Label6.Text = "Text :"
            Label2.Text = "Sparepart no. :"
            Label3.Text = "Quantity :"
            Label4.Text = "Supplier :"
            Label5.Text = "Totalprice :"
            command1.Text = "&Update detail-line"
            command2.Text = "&Close"
            command3.Text = "&Delete detail-line"
            command4.Text = "&Blank screen"
            command5.Text = "&Add detail-line"
        End If
    End Sub

    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blanks the fields and the selected suffix in Label8, so update and delete then refuse until
    ''' a line is picked again.
    ''' </summary>
    Private Sub command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command4.Click

        det_text.Text = ""
        det_antal.Text = ""
        det_pris.Text = ""
        det_lev.Text = ""
        det_vnr.Text = ""
        Label8.Text = ""
    End Sub

    ''' <summary>
    ''' Updates the selected line in place, using the suffix in Label8 as the key.
    ''' </summary>
    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click

        result = "XX"
        ' Val of an empty or non-numeric Label8 is 0, so this catches "nothing selected".
        If Val(Label8.Text) < 1 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal vælge en eksisterende detail-linie ved at klikke på den, før du kan rette den")
            Else
                MsgBox("You have to select an existing detail-line by clicking it, before it can be updated")
            End If
        Else

            check_detail_input()

            If result <> "OK" Then
                Exit Sub
            End If

            ' Each call receives the typed value and mode "U" for one of the five entries. The
            ' field is read as an argument before the returned value overwrites it, and the fields
            ' are cleared after saving anyway.
            det_text.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_text.Text, "DETAIL_TEXT_" & Label8.Text, "U")
            det_lev.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_lev.Text, "DETAIL_SUPP_" & Label8.Text, "U")
            det_vnr.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_vnr.Text, "DETAIL_PARTNMB_" & Label8.Text, "U")
            det_pris.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_pris.Text, "DETAIL_PRICE_" & Label8.Text, "U")
            det_antal.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_antal.Text, "DETAIL_NMB_" & Label8.Text, "U")

            xmldoc.save(XMLOUTPATH)
            det_text.Text = ""
            det_antal.Text = ""
            det_pris.Text = ""
            det_lev.Text = ""
            det_vnr.Text = ""
            Label8.Text = ""

            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Detail-oplysning er rettet")
            Else
                MsgBox("Detail-line has been updated")
            End If
            ' Reloads so the list shows the changed text.
            Call DetailForm_Load(Me, New System.EventArgs())


        End If
    End Sub

    ''' <summary>
    ''' Deletes all five entries of the selected line after a Yes/No confirmation, then saves and
    ''' reloads.
    ''' </summary>
    Private Sub command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command3.Click
        ' This local hides the class field, so the dialog answer does not disturb the shared
        ' status.
        Dim result As String

        ' Unlike update, this guard tests only the length, so any non-empty Label8 passes.
        If Len(Label8.Text) < 1 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal vælge en eksisterende detail-linie ved at klikke på den, før du kan slette den")
            Else
                MsgBox("You have to select an existing detail-line by clicking it, before it can be deleted")
            End If
        Else

            If Mid(MY_Language, 1, 2) = "Da" Then
                result = MsgBox("Vil du fjerne dette denne detail-linie ?", MsgBoxStyle.YesNo)
            Else
                result = MsgBox("Are you sure that you will delete this detail-line ?", MsgBoxStyle.YesNo)
            End If
            ' Any answer other than No goes on to delete all five nodes of the line.
            If result = vbNo Then
                Exit Sub
            End If

            ' Mode "D" is sent for each entry under the same suffix. The other suffixes are not
            ' renumbered, so later adds still take their number from FindFreeDetail.
            det_text.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_text.Text, "DETAIL_TEXT_" & Label8.Text, "D")
            det_lev.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_lev.Text, "DETAIL_SUPP_" & Label8.Text, "D")
            det_vnr.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_vnr.Text, "DETAIL_PARTNMB_" & Label8.Text, "D")
            det_pris.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_pris.Text, "DETAIL_PRICE_" & Label8.Text, "D")
            det_antal.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, det_antal.Text, "DETAIL_NMB_" & Label8.Text, "D")


            xmldoc.save(XMLOUTPATH)
            det_text.Text = ""
            det_antal.Text = ""
            det_pris.Text = ""
            det_lev.Text = ""
            det_vnr.Text = ""
            Label8.Text = ""


            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Detail-oplysning er slettet")
            Else
                MsgBox("Detail-line has been deleted")
            End If
            Call DetailForm_Load(Me, New System.EventArgs())
            ' Cleared again after the reload, so no stale suffix stays selected for a later update
            ' or delete.
            Label8.Text = ""

            If EventForm.antal_det.Text <> "" Then
                ' Mirrors the increment in the add handler.
                EventForm.antal_det.Text = EventForm.antal_det.Text - 1
            End If

        End If


    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Loads the picked line into the fields and stores its suffix in Label8 for update and delete.
    ''' </summary>
    Private Sub list2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list2.SelectedIndexChanged

        ' InStrRev finds the ¤ that the load handler appended last, so a ¤ inside the text cannot
        ' split the key. For example, "Oil filter   ¤3" gives "3".
        Label8.Text = Mid(list2.Text, InStrRev(list2.Text, "¤") + 1)

        ' Mode "S" reads each entry; all five reads use the same suffix.
        det_text.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_TEXT_" & Mid(list2.Text, InStrRev(list2.Text, "¤") + 1), "S")
        det_lev.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_SUPP_" & Mid(list2.Text, InStrRev(list2.Text, "¤") + 1), "S")
        det_vnr.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_PARTNMB_" & Mid(list2.Text, InStrRev(list2.Text, "¤") + 1), "S")
        det_pris.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_PRICE_" & Mid(list2.Text, InStrRev(list2.Text, "¤") + 1), "S")
        det_antal.Text = FindDetail("/ROOT/EVENT", my_choice, "?", save_key, "", "DETAIL_NMB_" & Mid(list2.Text, InStrRev(list2.Text, "¤") + 1), "S")

    End Sub

    ''' <summary>
    ''' Closes the form, as the command2 button does.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Lists, adds and removes the picture paths attached to one event in the shared XML document held
''' in xmldoc, and previews the chosen file. On load, numbered URLPATH fields of the event picked by
''' my_event_key and MY_Choice are read through searchnodes into list2, with url2_tab mapping each
''' list row to its field number. Adding writes the path into the first free number and removing
''' overwrites the selected number with a blank; both then save to XMLOUTPATH, rerun the load
''' handler and adjust the picture count on EventForm. Texts and tooltips are Danish when
''' MY_Language starts with "Da", otherwise English.
''' </summary>
Public Class urlform

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub urlform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The list is emptied first because command5 and command7 call this handler again after
        ' each change, and the entries would otherwise pile up.
        list2.Items.Clear()

        ' Blanks both columns of url2_tab for rows 1 to 9999 before the table is refilled below.
        n_url = 1
        Do While n_url <= 9999
            url2_tab(n_url, 1) = ""
            url2_tab(n_url, 2) = ""
            n_url = n_url + 1
        Loop

        If Mid(MY_Language, 1, 2) = "Da" Then
            Label1.Text = "Køretøj " & VehichleNameX
        Else
            Label1.Text = "Vehicle " & VehichleNameX
        End If

        ' Probes URLPATH1 up to URLPATH(max_urls - 1) one by one. A my_event_key of "?" skips the
        ' whole scan and leaves the list empty.
        wcnt = 1
        Dim arr_ind As Integer = 0
        result = "  "
        If my_event_key <> "?" Then
            Do While wcnt < max_urls
                result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", my_event_key, "STAMP", MY_Choice, "URLPATH" & wcnt, "F", "", "")

                ' A result of "??" or empty counts as no picture for that number. arr_ind only
                ' advances on a hit, so rows stay packed and match list2 indexes. For example, if
                ' only URLPATH1 and URLPATH3 exist, row 0 holds number 1 and row 1 holds number 3.
                If result <> "??" And result <> "" Then
                    list2.Items.Add(result)
                    url2_tab(arr_ind, 2) = wcnt
                    url2_tab(arr_ind, 1) = result
                    arr_ind = arr_ind + 1
                End If
                wcnt = wcnt + 1
            Loop
        End If
        ' The preview starts blank until a path is put into eventurl.
        PictureBox1.Image = Nothing
        If Mid(MY_Language, 1, 2) = "Da" Then
            ToolTip1.SetToolTip(Me.command1, "Her klikkes for at forlade billedet")
            ToolTip1.SetToolTip(Me.command2, "Ved at klikke her startes Windows standard billed-fremvisning-programmet med det ønskede billede")
            ToolTip1.SetToolTip(Me.command5, "Her klikkes for at tilføje det ønskede billede til den aktuelle begivenhed")
            ToolTip1.SetToolTip(Me.command7, "Her klikkes for at fjerne det ønskede billede fra den aktuelle begivenhed")
            ToolTip1.SetToolTip(Me.PictureBox1, "Når man peger på et billede vil det blive vist her i denne boks. Hvis man peger på noget der ikke er et validt billede, vil det blive blankt !")
            ToolTip1.SetToolTip(Me.eventurl, "Når man peger på et billede vha de nederste navigations-felter, vil det fulde navn blive indsat her. Man kan også indtaste navnet her direkte. Hvis det ikke er et validt billede, vil billede-feltet blive blankt !")
            ' Label5 and Button1 reuse the tooltip just set on eventurl, so the three controls
            ' always show the same text.
            ToolTip1.SetToolTip(Me.Label5, ToolTip1.GetToolTip(Me.eventurl))
            ToolTip1.SetToolTip(Me.Button1, ToolTip1.GetToolTip(Me.eventurl))
            ToolTip1.SetToolTip(Me.Label1, "Det aktuelle køretøj")
            ToolTip1.SetToolTip(Me.Label7, "Her er en liste af de billeder, der er lagt ind på den aktuelle begivenhed. Vælg ved at klikke.")
            ToolTip1.SetToolTip(Me.list2, ToolTip1.GetToolTip(Me.Label7))

            Label3.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label4.Text = "Opdater billeder for en begivenhed"
            Label5.Text = "Indsæt fuldt fil-navn til billede. Det kan også vælges via 'gennemse'-knappen nedenunder :"
            Label7.Text = ""
            command5.Text = "&Tilføj billede til begivenhed"
            command2.Text = "&Vis billede i nyt panel"
            command7.Text = "&Fjern billede fra begivenhed"
            command1.Text = "&Luk"
            Button1.Text = "Gennemse"
            ContextMenuStrip1.Text = "Vis billede"
        Else

            ToolTip1.SetToolTip(Me.Label5, "When you point to a picture-file by means of the navigations-fields below, the full path/filename will be inserted here. You can type it in manually. If you point to a not-valid picture-file the box bill be blank !")
            ToolTip1.SetToolTip(Me.eventurl, ToolTip1.GetToolTip(Me.Label5))
            ToolTip1.SetToolTip(Me.Button1, ToolTip1.GetToolTip(Me.eventurl))
            ToolTip1.SetToolTip(Me.PictureBox1, "When you point at a picture, it will be shown here. If you point to a file that is not a valid picture-file the box bill be blank !")
            ToolTip1.SetToolTip(Me.command2, "Here you click to display the picture with Windows standard picture viewer")
            ToolTip1.SetToolTip(Me.command1, "Here you click to leave the panel.")
            ToolTip1.SetToolTip(Me.command5, "Here you click to add the desired picture to the actual event")
            ToolTip1.SetToolTip(Me.command7, "Here you click to remove the desired picture from the actual event")
            ToolTip1.SetToolTip(Me.Label1, "The selected vehicle")
            ToolTip1.SetToolTip(Me.Label7, "Here is a list of the pictures currently attached to the event. Choose one by clicking at it !")

            Label3.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast for enthusiasts"
            Label4.Text = "maintain pictures for an event"
            Label5.Text = "Insert full file-name for a picture. The picture can also be chosen by clicking the 'browse'-button below :"
            Label7.Text = ""
            command5.Text = "&Add picture to the event"
            command2.Text = "&Show picture in new panel"
            command7.Text = "&Remove picture from event"
            command1.Text = "&Close"
            Button1.Text = "Browse"
            ContextMenuStrip1.Text = "Show picture"
        End If

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub eventurl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eventurl.TextChanged
        Dim wfn As String

        ' A name without a backslash or slash is resolved against MY_folder, matching the relative form
        ' stored by command5.
        If InStr(eventurl.Text, "\") = 0 And InStr(eventurl.Text, "/") = 0 Then
            wfn = MY_folder & "\" & eventurl.Text
        Else
            wfn = eventurl.Text
        End If
        ' Dir returns an empty string when no file matches wfn, which selects the branch that
        ' clears the preview.
        MyFile = Dir(wfn)
        ' The handler is armed only after Dir, so it covers only loading and disposing the image.
        ' If a load fails, the preview is left blank.
        On Error GoTo ErrorHandler
        If MyFile <> "" Then
            ' The whole file is read into a MemoryStream before decoding, so no handle on the file
            ' stays open while it is shown.
            PictureBox1.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(wfn)))
        Else
            If Not (PictureBox1.Image Is Nothing) Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If
        End If
        Exit Sub
ErrorHandler:
        PictureBox1.Image = Nothing

    End Sub

    Private Sub list2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles list2.SelectedIndexChanged
        ' Mid with start 1 and no length returns the whole text. Setting eventurl.Text then fires
        ' eventurl_TextChanged, which loads the preview.
        eventurl.Text = Mid(list2.Text, 1)
        eventurl.Text = LTrim(RTrim(eventurl.Text))
    End Sub

    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        Me.Close()
    End Sub


    Private Sub command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command5.Click
        'add URL to current event

        If LTrim(RTrim(eventurl.Text)) = "" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal vælge et billede før du kan tilføje det !")
            Else
                MsgBox("You have to select a picture, before it can be added !")
            End If
            Exit Sub
        End If

        ' A path is shortened only when MY_folder is followed directly by a separator, so a
        ' sibling such as "C:\Pics2\x.jpg" with MY_folder "C:\Pics" is stored in full.
        If Mid(eventurl.Text, 1, Len(MY_folder)) = MY_folder And Mid(eventurl.Text, Len(MY_folder) + 1, 1) Like "[\/]" Then
            ' Stores names under MY_folder relative to it. The +2 skips the folder name and the
            ' separator after it. For example, with MY_folder "C:\Pics" (7 characters),
            ' "C:\Pics\car.jpg" becomes "car.jpg".
            eventurl.Text = Mid(eventurl.Text, Len(MY_folder) + 2)
        End If

        'find out if event ok and what type
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", my_event_key, "STAMP", MY_Choice, "", "F", "", "")
        ' A call with an empty field name only checks that the event exists. A "NOTFOUND" result
        ' stops the add before any slot is searched.
        If result = "NOTFOUND" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Der findes ikke en begivenhed af samme type på samme dato og km-tal")
            Else
                MsgBox("There is no event of that type on same date and mileage")
            End If
            Exit Sub
        End If

        'find first available url-index
        wcnt = 1
        result = "  "
        If my_event_key <> "?" Then
            ' Stops at the first number for which searchnodes answers "??". If URLPATH1 to
            ' URLPATH499 all answer otherwise, wcnt ends at 500 and the check below refuses the
            ' add.
            Do While wcnt < 500
                result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", my_event_key, "STAMP", MY_Choice, "URLPATH" & wcnt, "F", "", "")
                If result = "??" Then
                    Exit Do
                End If
                wcnt = wcnt + 1
            Loop
            If wcnt > 499 Then
                If Mid(MY_Language, 1, 2) = "Da" Then
                    MsgBox("Max 500 billeder per begivenhed, desværre !")
                Else
                    MsgBox("Sorry, but max 500 pictures on one event !")
                End If
                Exit Sub
            End If
            ' Mode "U" writes eventurl.Text, which may be the shortened relative name, into the
            ' free URLPATH number found above.
            result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", my_event_key, "STAMP", MY_Choice, "URLPATH" & wcnt, "U", eventurl.Text, "")

            ' Saving right after the update keeps the file on disk in step with what the reloaded
            ' list will show.
            xmldoc.save(XMLOUTPATH)
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Billede er nu tilføjet !")
            Else
                MsgBox("Picture is added to event !")
            End If
            eventurl.Text = ""

            Refresh()
            ' Rerunning the load handler rebuilds list2 and url2_tab from the document, so row
            ' indexes stay valid for command7.
            Call urlform_Load(Me, New System.EventArgs())

            ' The count on EventForm is only adjusted when it already shows something. VB converts
            ' the text to a number implicitly for the addition.
            If EventForm.antal_urls.Text <> "" Then
                EventForm.antal_urls.Text = EventForm.antal_urls.Text + 1
            End If
        End If

    End Sub

    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click

    End Sub


    Private Sub command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command7.Click

        'remove picture from current event
        Dim my_result As String

        ' A list selection is required as well as text, because the URLPATH number to clear is
        ' looked up by list2.SelectedIndex in url2_tab.
        If LTrim(RTrim(eventurl.Text)) = "" Or list2.SelectedIndex < 0 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal vælge et billede fra boksen, før du kan fjerne det !")
            Else
                MsgBox("You have to select a picture from the dropdown-list, before it can be removed !")
            End If
            Exit Sub
        End If

        If Mid(MY_Language, 1, 2) = "Da" Then
            my_result = MsgBox("Vil du fjerne dette billede fra begivenheden ?", MsgBoxStyle.YesNo)
        Else
            my_result = MsgBox("Are you sure that you will remove this picture from the event ?", MsgBoxStyle.YesNo)
        End If
        ' MsgBox returns the button pressed. Only an explicit No cancels, and anything else goes
        ' on to remove.
        If my_result = vbNo Then
            Exit Sub
        End If
        ' The picture's field is overwritten with a single space rather than deleted. For example,
        ' if list row 1 maps to number 3, URLPATH3 is set to " ".
        result = searchnodes("/ROOT/EVENT", "EVENT", "EVENTTYPE", "EVENTID", my_event_key, "STAMP", MY_Choice, "URLPATH" & url2_tab(list2.SelectedIndex, 2), "U", " ", "")

        xmldoc.save(XMLOUTPATH)
        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Billede er nu fjernet fra begivenheden !")
        Else
            MsgBox("Picture is now removed from the event !")
        End If
        eventurl.Text = ""
        Refresh()
        Call urlform_Load(Me, New System.EventArgs())

        If EventForm.antal_urls.Text <> "" Then
            ' Mirrors the increment in command5, again only when the count text is non-empty.
            EventForm.antal_urls.Text = EventForm.antal_urls.Text - 1
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Mid(MY_Language, 1, 2) = "Da" Then
            ' The first filter entry limits the dialog to gif, jpg, bmp and tif files, and the
            ' second shows all files.
            OpenFileDialog1.Filter = "billeder|*.gif;*.jpg;*.bmp;*.tif|Alle filer|*.*"
        Else
            OpenFileDialog1.Filter = "pictures|*.gif;*.jpg;*.bmp;*.tif|All files|*.*"
        End If
        ' Browsing starts in MY_folder, the same folder that relative names are resolved against
        ' and stripped from.
        OpenFileDialog1.InitialDirectory = MY_folder
        ' A cancelled dialog leaves the text as it was. Setting the text triggers the preview in
        ' eventurl_TextChanged.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then eventurl.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The context menu opens at the picture box's top-left corner, given in form coordinates
        ' because the menu is shown relative to Me.
        ContextMenuStrip1.Show(Me, PictureBox1.Location.X, PictureBox1.Location.Y)
    End Sub

    Private Sub PictureBox1_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles PictureBox1.Invalidated

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter

    End Sub

    Private Sub PictureBox1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Clicking PictureBox4 closes the form, just like command1.
        Me.Close()
    End Sub

    Private Sub VisBilledeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisBilledeToolStripMenuItem.Click
        Dim xcmd As String
        Dim sysroot As String
        Dim pix As String

        pix = eventurl.Text
        ' Resolves a bare file name against MY_folder, in the same way as eventurl_TextChanged.
        If InStr(pix, "\") = 0 And InStr(pix, "/") = 0 Then
            pix = MY_folder & "\" & pix
        Else
            pix = eventurl.Text
        End If

        MyFile = pix


        If InStr(MyFile, "\") = 0 And InStr(MyFile, "/") = 0 Then
            MyFile = MY_folder & "\" & MyFile
        Else
            MyFile = MyFile
        End If

        ' Dir confirms that the file exists before the viewer is launched; an empty result gives
        ' the not-found message.
        MyFile = Dir(MyFile)

        If MyFile = "" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Billedet eksisterer ikke !")
            Else
                MsgBox("The requested picture is not at the indicated position !")
            End If
        Else

            sysroot = Environ$("systemroot")
            ' Builds a rundll32 call to the Windows picture viewer entry point
            ' ImageView_Fullscreen in shimgvw.dll, under the system root read from the
            ' environment, passing the resolved path.
            xcmd = "rundll32.exe " & sysroot & "\system32\shimgvw.dll,ImageView_Fullscreen " & pix
            ' Shell starts the command without waiting for it, and its window opens minimized but
            ' with focus.
            Shell(xcmd, AppWinStyle.MinimizedFocus)
        End If
    End Sub
End Class

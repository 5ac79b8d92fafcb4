' Handles the buttons and data grids of the vehicle form. It loads the picture named in welcome1,
' validates the basic vehicle fields and saves them to the XML file at XMLOUTPATH, and deletes the
' vehicle file. The flag key_pressed tracks unsaved edits: any change to welcome1 sets it to Y,
' and showing the form or a successful save sets it back to N. Clicking a data row in one of the
' four grids shows ContextMenuStrip1 beside that row, hides the items that do not apply, and
' stores the row's type, date and mileage in MY_ChoiceX, MY_gemdate, MY_gemkm and MY_Event_KeyX.
' The menu items then run check_om_rettet, set event_panel_control to a mode letter and open
' EventForm modally, so a grid click must come first for those values to describe the chosen row.
Imports System.DirectoryServices
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Drawing.Graphics
Imports System.Drawing.Point
Imports System.Drawing.Size
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class stamform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs kmmiles' TextChanged handler once when the form first appears, then resets key_pressed
    ''' to N. Whatever that call did to the flag, the form starts out counted as unchanged.
    ''' </summary>
    Private Sub stamform_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.kmmiles_TextChanged(Me.Button3, New System.EventArgs)
        Me.key_pressed = "N"

    End Sub


    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub maxdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxdate.TextChanged

    End Sub

    Private Sub kmseason_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kmseason.TextChanged

    End Sub

    Private Sub mineomkst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mineomkst.TextChanged

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub welcome1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles welcome1.TextChanged
        ' Setting key_pressed to Y marks an unsaved edit; only a successful save in Button3 sets
        ' it back to N.
        Me.key_pressed = "Y"
        If Mid(welcome1.Text, 1, Len(MY_folder)) = MY_folder And Mid(welcome1.Text, Len(MY_folder) + 1, 1) Like "[\/]" Then
            ' Mid is 1-based, so Len(MY_folder) + 1 is the separator after the folder. Skipping to
            ' + 2 keeps only the file name. With MY_folder "C:\Cars" (7 chars), "C:\Cars\bike.jpg"
            ' becomes "bike.jpg". Pictures inside the folder are thus stored relative to it.
            welcome1.Text = Mid(welcome1.Text, Len(MY_folder) + 2)
        End If
        ' When the shortening above changed the text, that assignment raised this handler again
        ' for the short name, and the nested call loaded the picture. This outer call then
        ' continues with the same short text and loads it once more.
        Dim picture_path As String

        ' A bare file name is resolved against MY_folder. Text containing any backslash or slash is used as
        ' an absolute path unchanged.
        If InStr(welcome1.Text, "\") = 0 And InStr(welcome1.Text, "/") = 0 Then
            picture_path = MY_folder + "\" + welcome1.Text
        Else
            picture_path = welcome1.Text
        End If

        ' Dir returns "" when no such file exists. That case clears the picture instead of letting
        ' the load throw.
        MyFile = Microsoft.VisualBasic.Dir(picture_path, vbNormal)
     
  
        ' A file that exists but is not a readable image jumps to InvalidFile, which leaves the
        ' picture box blank.
        On Error GoTo InvalidFile
        If MyFile <> "" Then
            ' Reading the bytes into a MemoryStream means the image is decoded from memory. The
            ' Bitmap therefore does not keep the file on disk open, and the file can be replaced
            ' or deleted while it is shown.
            PictureBox1.Image = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(picture_path)))
        Else
            If Not PictureBox1.Image Is Nothing Then
                ' The old image is disposed before it is dropped.
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If
        End If
        Exit Sub

' The On Error jump covers any runtime error after it, including a failing ReadAllBytes, for
' example on a locked file. Here the reference is only cleared and the empty box is repainted.
InvalidFile:
        PictureBox1.Image = Nothing
        PictureBox1.Refresh()

    End Sub

    ''' <summary>
    ''' Offers image file types, with Danish labels when MY_Language begins with Da and English ones
    ''' otherwise; the same two-letter test picks the message language throughout the form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Mid(MY_Language, 1, 2) = "Da" Then
            OpenFileDialog1.Filter = "billeder|*.gif;*.jpg;*.bmp;*.tif|Alle filer|*.*"
        Else
            OpenFileDialog1.Filter = "pictures|*.gif;*.jpg;*.bmp;*.tif|All files|*.*"
        End If
        Dim dlgResult As DialogResult
        dlgResult = OpenFileDialog1.ShowDialog()
        ' Assigning the path fires welcome1's TextChanged. That handler shortens the path relative
        ' to MY_folder and loads the picture. A cancelled dialog leaves the text as it was.
        If dlgResult = DialogResult.OK Then welcome1.Text = OpenFileDialog1.FileName


    End Sub

    ''' <summary>
    ''' Saves the basic data tab. error_flag starts at N and becomes Y only when a validation check
    ''' fails; a failed XML load saves nothing, shows no message and leaves it at N.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        error_flag = "N"
        ' Each key field is trimmed and compared with its remembered value in gem_key1 to
        ' gem_key3, and a blank field never counts as a change. For example, gem_key1 " 4711"
        ' against the text "4711" is equal after trimming and gives no warning, while the text
        ' "4712" triggers all three warnings.
        If (RTrim(LTrim(gem_key1)) <> LTrim(RTrim(keyno1.Text)) And LTrim(RTrim(keyno1.Text)) <> "") Or _
            (RTrim(LTrim(gem_key2)) <> LTrim(RTrim(keyno2.Text)) And LTrim(RTrim(keyno2.Text)) <> "") Or _
            (RTrim(LTrim(gem_key3)) <> LTrim(RTrim(keyno3.Text)) And LTrim(RTrim(keyno3.Text)) <> "") Then
            If Mid(MY_Language, 1, 2) = "Da" Then

                MsgBox("Du har ændret et eller flere af felterne med numrene på dine nøgler")
                MsgBox("Vær opmærksom på den fare der kan opstå, hvis disse oplysninger falder i de forkerte hænder")
                MsgBox("Giv ikke filen til nogen, der vil kunne misbruge informationerne !!")


            Else
                MsgBox("You have changed the values for one or more of your key-numbers")
                MsgBox("Be aware of the danger if these numbers fall in the wrong hands")
                MsgBox("Do not give the file to anyone that might misuse it !!")


            End If
            ' Storing the current texts makes the warnings appear once per change; saving again
            ' with the same keys passes silently.
            gem_key1 = keyno1.Text
            gem_key2 = keyno2.Text
            gem_key3 = keyno3.Text

        End If

        ' Only the first failing check is reported, in the order alert 1, alert 2, unit choice.
        ' Val reads leading digits and returns 0 for text that does not start with a number, so "6
        ' months" counts as 6 while "six" counts as an empty interval.
        If (Val(alertmonths1.Text) > 0 Or Val(alertmilage1.Text) > 0) And alertwhat1.Text = "" Then
            If Mid(MY_Language, 1, 2) = "Da" Then

                MsgBox("Der skal sætter tekst på 'hvad skal gøres' hvis intervaller udfyldes !")


            Else

                MsgBox("You have to identify the task in 'what should be done' if you fill in service intervals !")
            End If

            ' The tab is selected before the field is focused, because Focus only succeeds on a
            ' visible control and a field on an unselected tab page is not visible.
            TabControl1.SelectedTab = TabPage6
            TabPage6.Focus()
            alertwhat1.Focus()
            error_flag = "Y"
        Else
            If (Val(alertmonths2.Text) > 0 Or Val(alertmilage2.Text) > 0) And alertwhat2.Text = "" Then
                If Mid(MY_Language, 1, 2) = "Da" Then

                    MsgBox("Der skal sætter tekst på 'hvad skal gøres' hvis intervaller udfyldes !")


                Else

                    MsgBox("You have to identify the task in 'what should be done' if you fill in service intervals !")
                End If

                TabControl1.SelectedTab = TabPage6
                TabPage6.Focus()
                alertwhat2.Focus()
                error_flag = "Y"
            Else
                ' A unit must be chosen because exactly one KM_OR_MILES value is written below,
                ' taken from whichever radio button is checked.
                If RadioButton1.Checked = False And RadioButton2.Checked = False Then
                    If Mid(MY_Language, 1, 2) = "Da" Then

                        MsgBox("Der skal angives om der angives i Miles (M) eller KM (K)")


                    Else

                        MsgBox("You have to fill in, if it is in Miles (M) or KM (K) ")


                    End If
                    TabControl1.SelectedTab = TabPage1
                    TabPage1.Focus()
                    RadioButton1.Focus()
                    error_flag = "Y"
                Else
                    ' A new DOM is created for each save and the file is reloaded from disk, so
                    ' the fields are written into the file's current content. With
                    ' resolveExternals set to False, the parser does not fetch external DTDs or
                    ' entities named in the file.
                    xmldoc = New MSXML2.DOMDocumentClass
                    xmldoc.resolveExternals = False

                    Dim ok = xmldoc.load(XMLOUTPATH)
                    ' If the load fails, nothing is written and no message is shown.
                    If ok = True Then

                        ' Each call passes the parent path /ROOT/EVENT, the group STAM, a field
                        ' name, two empty arguments given the same way for every field, and, last,
                        ' the value to store.
                        InsertNewSub("/ROOT/EVENT", "STAM", "LICENSEOWNER", "", "", MY_licensename)
                        InsertNewSub("/ROOT/EVENT", "STAM", "MARK_MODEL", "", "", markmodel.Text)
                        ' RadioButton1 writes K and RadioButton2 writes M; the check above
                        ' guarantees that at least one of them is checked.
                        If RadioButton1.Checked Then
                            InsertNewSub("/ROOT/EVENT", "STAM", "KM_OR_MILES", "", "", "K")
                        End If
                        If RadioButton2.Checked Then
                            InsertNewSub("/ROOT/EVENT", "STAM", "KM_OR_MILES", "", "", "M")
                        End If
                        InsertNewSub("/ROOT/EVENT", "STAM", "REGNO", "", "", Regno.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "CHASNO", "", "", Chasno.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "MOTORNO", "", "", motorno.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "GEARBOXNO", "", "", Gearboxno.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "INSURANCE_NAME", "", "", forsikname.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "INSURANCE_NO", "", "", policeno.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "WELCOME", "", "", welcome1.Text)
                        ' Dates from the pickers are written as day-month-year with dashes, the
                        ' same dd-MM-yyyy shape that the grid handlers build for MY_gemdate.
                        InsertNewSub("/ROOT/EVENT", "STAM", "DATE_BOUGTH", "", "", kobdato.Value.ToString("dd-MM-yyyy"))
                        InsertNewSub("/ROOT/EVENT", "STAM", "MILAGE_WHEN_BOUGHT", "", "", kmvkob.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "PRICE_WHEN_BOUGHT", "", "", kobspris.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "FIRST_REG_DATO", "", "", forstreg.Value.ToString("dd-MM-yyyy"))
                        InsertNewSub("/ROOT/EVENT", "STAM", "ACT_VALUE", "", "", aktvurd.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "KEYNO1", "", "", keyno1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "KEYNO2", "", "", keyno2.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "KEYNO3", "", "", keyno3.Text)

                        InsertNewSub("/ROOT/EVENT", "STAM", "ENGINETYPE", "", "", enginetype.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ENGINESIZE", "", "", enginesize.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "PERFORMANCE", "", "", performance.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "TYRESIZE", "", "", tyresize.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "WEIGTH1", "", "", weigth1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "WEIGTH2", "", "", weigth2.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTWHAT1", "", "", alertwhat1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTMONTHS1", "", "", alertmonths1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTMILAGE1", "", "", alertmilage1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTLASTDATE1", "", "", alertlastdate1.Value.ToString("dd-MM-yyyy"))
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTLASTMILAGE1", "", "", alertlastmilage1.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTWHAT2", "", "", alertwhat2.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTMONTHS2", "", "", alertmonths2.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTMILAGE2", "", "", alertmilage2.Text)
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTLASTDATE2", "", "", alertlastdate2.Value.ToString("dd-MM-yyyy"))
                        InsertNewSub("/ROOT/EVENT", "STAM", "ALERTLASTMILAGE2", "", "", alertlastmilage2.Text)

                        ' The update stamp uses yyyyMMdd instead: eight digits with no separators,
                        ' which sort in date order as text.
                        InsertNewSub("/ROOT/EVENT", "STAM", "LASTUPDATED_BASIC", "", "", Format(Now(), "yyyyMMdd"))

                        ' Nothing reaches the disk until this save, and key_pressed returns to N
                        ' only after it.
                        xmldoc.save(XMLOUTPATH)
                        If Mid(MY_Language, 1, 2) = "Da" Then

                            MsgBox("Stam-oplysninger er nu opdaterede !")


                        Else

                            MsgBox("Basic information has been updated")
                        End If
                        key_pressed = "N"

                    End If



                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the vehicle's file under MY_folder after a Yes/No confirmation, then closes the
    ''' form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim resp As String

        If Mid(MY_Language, 1, 2) = "Da" Then

            resp = MsgBox("Vil du fjerne dette køretøj fuldstændigt ?", MsgBoxStyle.YesNo)
        Else

            resp = MsgBox("Are you sure that you will remove this vehicle entirely ?", MsgBoxStyle.YesNo)
        End If


        ' Any result other than No, here only Yes, deletes the file immediately with no undo.
        If resp = vbNo Then
            Exit Sub
        Else
            ' Kill deletes the file named VehichleName inside MY_folder. If it fails, for example
            ' because the file is missing, the runtime error leaves the handler before the
            ' message, the flag and Close.
            Kill(MY_folder & "\" & VehichleName)
            If Mid(MY_Language, 1, 2) = "Da" Then

                MsgBox("Køretøj er nu slettet !")


            Else

                MsgBox("Vehicle has been deleted !")
            End If

            ' main_panel_control is set to X before Close, so its new value is already in place
            ' when the form closes.
            main_panel_control = "X"

            Me.Close()

        End If



    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Opens EventForm modally without setting event_panel_control, so the dialog runs with
        ' whatever mode was last stored there.
        EventForm.ShowDialog()
    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub log_option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles log_option.Click

    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGridView_log_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_log.CellClick

        ' RowIndex is -1 for a click on a column header, which selects no data row and is ignored.
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Me.ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True
        ' When is_there_log is 0, items 1, 3 and 4 are hidden and only item 2 remains.
        If is_there_log = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        ' The menu is placed in form coordinates, 350 pixels right of the grid. Vertically it
        ' moves 20 pixels for each row the clicked row lies below the first visible row, plus 80.
        ' For example, current row 12 with row 9 scrolled to the top gives (12 - 9) * 20 + 80 =
        ' 140 pixels below the grid's top inside TabControl2.
        Me.ContextMenuStrip1.Show(Me, Me.TabControl2.Location.X + Me.DataGridView_log.Location.X + 350, Me.TabControl2.Location.Y + Me.DataGridView_log.Location.Y + (Me.DataGridView_log.CurrentRow.Index - Me.DataGridView_log.FirstDisplayedScrollingRowIndex) * 20 + 80)

        MY_ChoiceX = log_lit_en
        ' Cell 0 holds the date as year-month-day text. Mid takes characters 9-10, 6-7 and 1-4, so
        ' "yyyy-MM-dd" becomes "dd-MM-yyyy", the shape the save code writes; a value laid out
        ' differently gives a garbled date rather than an error.
        worker_date = LTrim(RTrim(Me.DataGridView_log.CurrentRow.Cells(0).Value))
        Me.worker_date = Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4)
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(Me.DataGridView_log.CurrentRow.Cells(1).Value))
        ' MY_Event_KeyX joins the type, date and mileage. A mileage of 45210, for example, gives
        ' log_lit_en + "-dd-MM-yyyy 45210"; MY_gemdate and MY_gemkm keep the same two parts
        ' separately.
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(Me.DataGridView_log.CurrentRow.Cells(1).Value))

    End Sub


    Private Sub DataGridView_log_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_log.CellContentClick


    End Sub

    Private Sub DataGridView11_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click

    End Sub

    Private Sub DataGridView8_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub alle_option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alle_option.Click

    End Sub

    Private Sub DataGridView_mangler_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_mangler.CellClick

        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Me.ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True
        ' In this grid the menu is shown first and the item visibility is adjusted after Show.
        Me.ContextMenuStrip1.Show(Me, Me.TabControl2.Location.X + Me.DataGridView_mangler.Location.X + 350, Me.TabControl2.Location.Y + Me.DataGridView_mangler.Location.Y + (Me.DataGridView_mangler.CurrentRow.Index - Me.DataGridView_mangler.FirstDisplayedScrollingRowIndex) * 20 + 80)

        ' is_there_mangler 1 hides item 2 and 0 hides items 1, 3 and 4; any other value leaves all
        ' four items visible.
        If is_there_mangler = 1 Then
            ToolStripMenuItem2.Visible = False
        End If
        If is_there_mangler = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        ' The key does not come from the clicked row: every row gives the same fixed date and the
        ' mileage "?", written into MY_Event_KeyX, MY_gemdate and MY_gemkm alike.
        MY_ChoiceX = mangler_lit_en
        MY_Event_KeyX = MY_ChoiceX + "-01-01-0001 ?"
        MY_gemdate = "01-01-0001"
        MY_gemkm = "?"
    End Sub

    Private Sub DataGridView_mangler_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_mangler.CellContentClick

    End Sub

    Private Sub hist_option_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hist_option.Click

    End Sub

    Private Sub ContextMenuStrip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContextMenuStrip1.Click

    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub DataGridView_tankning_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_tankning.CellClick


        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Me.ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ' Item 4 is always hidden for this grid; is_there_tankning 0 also hides items 1 and 3,
        ' leaving only item 2.
        ToolStripMenuItem4.Visible = False
        If is_there_tankning = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        Me.ContextMenuStrip1.Show(Me, Me.TabControl2.Location.X + Me.DataGridView_tankning.Location.X + 350, Me.TabControl2.Location.Y + Me.DataGridView_tankning.Location.Y + (Me.DataGridView_tankning.CurrentRow.Index - Me.DataGridView_tankning.FirstDisplayedScrollingRowIndex) * 20 + 80)

        ' Date and mileage are taken exactly as in the log grid, with tankning_lit_en as the type.
        MY_ChoiceX = tankning_lit_en
        worker_date = LTrim(RTrim(Me.DataGridView_tankning.CurrentRow.Cells(0).Value))
        Me.worker_date = Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4)
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(Me.DataGridView_tankning.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(Me.DataGridView_tankning.CurrentRow.Cells(1).Value))

    End Sub

    Private Sub DataGridView_tankning_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_tankning.CellContentClick

    End Sub

    Private Sub DataGridView_tankning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_tankning.Click

    End Sub


    Private Sub DataGridView_tankning_ColumnHeaderCellChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView_tankning.ColumnHeaderCellChanged

    End Sub

    Private Sub DataGridView_tankning_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView_tankning.MouseDown

    End Sub

    Private Sub DataGridView_rep_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_rep.CellClick

        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        Me.ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True
        ' Uses the same visibility rule as the log grid, keyed on is_there_rep.
        If is_there_rep = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        Me.ContextMenuStrip1.Show(Me, Me.TabControl2.Location.X + Me.DataGridView_rep.Location.X + 350, Me.TabControl2.Location.Y + Me.DataGridView_rep.Location.Y + (Me.DataGridView_rep.CurrentRow.Index - Me.DataGridView_rep.FirstDisplayedScrollingRowIndex) * 20 + 80)

        ' The date is rebuilt as dd-MM-yyyy from cell 0, and the key is built from cell 1, with
        ' rep_lit_en as the type.
        MY_ChoiceX = rep_lit_en
        worker_date = LTrim(RTrim(Me.DataGridView_rep.CurrentRow.Cells(0).Value))
        Me.worker_date = Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4)
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(Me.DataGridView_rep.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(Me.DataGridView_rep.CurrentRow.Cells(1).Value))

    End Sub

    Private Sub DataGridView_rep_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_rep.CellContentClick

    End Sub

    Private Sub DataGridView_rep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView_rep.Click

    End Sub

    Private Sub DataGridView_rep_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView_rep.MouseDown

    End Sub

    Private Sub DataGridView_rep_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView_rep.Scroll

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' check_om_rettet runs first, and a resp_felt of FEJL cancels the action without opening
        ' EventForm. Otherwise mode E is set before the modal dialog opens, with the values from
        ' the last grid click still in place.
        check_om_rettet()
        If resp_felt = "FEJL" Then
            Exit Sub
        End If
        event_panel_control = "E"
        EventForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Uses the same guard as item 1, then opens EventForm with mode O.
        check_om_rettet()
        If resp_felt = "FEJL" Then
            Exit Sub
        End If
        event_panel_control = "O"

        EventForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Uses the same guard as item 1, then opens EventForm with mode S.
        check_om_rettet()
        If resp_felt = "FEJL" Then
            Exit Sub
        End If
        event_panel_control = "S"

        EventForm.ShowDialog()
    End Sub
End Class

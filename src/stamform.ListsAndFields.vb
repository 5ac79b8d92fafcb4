' Handles clicks on the event-list grids (all events, season start, season end, arrangement,
' contact, syn and history) and marks edits to the vehicle and alert fields. A grid click shows
' ContextMenuStrip1 next to the clicked row and picks which of its four items are visible. It then
' stores the row's category (as the English literal), a dd-mm-yyyy date and a mileage in the
' shared fields MY_ChoiceX, MY_Event_KeyX, MY_gemdate and MY_gemkm. Menu item handlers run after a
' grid click, so they read whatever the most recent click stored; ToolStripMenuItem4_Click copies
' the pending key into MY_Choice and my_event_key before opening urlform. Every TextChanged
' handler shown sets the shared key_pressed flag to "Y", and the km/miles handler also relabels
' the mileage fields by unit and language.
Partial Public Class stamform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The mixed grid holds every category: column 0 is the category text (Danish or English
    ''' literal), column 1 a date beginning "yyyy-mm-dd" and column 2 the mileage, a different
    ''' layout from the single-category grids below.
    ''' </summary>
    Private Sub DataGridView_all_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_all.CellClick
        ' A header-row click arrives with RowIndex -1, so the handler leaves before opening the
        ' menu or reading CurrentRow.
        If e.RowIndex < 0 Then Exit Sub

        ' Default menu for this grid: items 1 to 3 shown and item 4 (which opens urlform) hidden.
        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = False

        ' When the grid reports no rows, items 1 and 3 are hidden and only item 2 remains.
        If DataGridView_all.RowCount < 1 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem3.Visible = False
        End If


        ' The menu position is relative to the form. X sits a fixed 350 px right of the grid's
        ' left edge inside TabControl2. Y steps 20 px for each row between the first visible row
        ' and the current one, plus 80. Example: tab at (10,30), grid at (5,40), current row 7,
        ' first displayed row 3 gives X=10+5+350=365 and Y=30+40+(4*20)+80=230.
        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_all.Location.X + 350, TabControl2.Location.Y + DataGridView_all.Location.Y + ((DataGridView_all.CurrentRow.Index - DataGridView_all.FirstDisplayedScrollingRowIndex) * 20) + 80)

        ' Trim the date text, then reorder it from yyyy-mm-dd to dd-mm-yyyy using 1-based Mid.
        ' Example: "2019-04-23" gives "23" + "-" + "04" + "-" + "2019" = "23-04-2019". A shorter
        ' value produces shorter or empty pieces, so an empty cell becomes "--".
        worker_date = LTrim(RTrim(DataGridView_all.CurrentRow.Cells(1).Value))
        worker_date = (Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4))

        ' Each category is compared with both its Danish and English literal, and a match stores
        ' the English one, so the key does not depend on the display language. The checks are
        ' separate Ifs rather than ElseIf. If no literal matches, MY_ChoiceX keeps the value from
        ' the previous click.
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = syn_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = syn_lit_en Then
            MY_ChoiceX = syn_lit_en

        End If
        ' History, contact and "mangler" rows replace the parsed date with the placeholder
        ' "01-01-0001", which then goes into both the key and MY_gemdate.
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = hist_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = hist_lit_en Then
            MY_ChoiceX = hist_lit_en
            worker_date = "01-01-0001"
        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = kontakt_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = kontakt_lit_en Then
            MY_ChoiceX = kontakt_lit_en
            worker_date = "01-01-0001"
        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = season_start_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = season_start_lit_en Then
            MY_ChoiceX = season_start_lit_en

        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = season_slut_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = season_slut_lit_en Then
            MY_ChoiceX = season_slut_lit_en

        End If

        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = arrangement_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = arrangement_lit_en Then
            MY_ChoiceX = arrangement_lit_en
        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = mangler_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = mangler_lit_en Then
            MY_ChoiceX = mangler_lit_en
            worker_date = "01-01-0001"
        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = log_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = log_lit_en Then
            MY_ChoiceX = log_lit_en
        End If
        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = rep_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = rep_lit_en Then
            MY_ChoiceX = rep_lit_en
        End If

        If LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = tankning_lit_dk Or LTrim(RTrim(DataGridView_all.CurrentRow.Cells(0).Value)) = tankning_lit_en Then
            MY_ChoiceX = tankning_lit_en
        End If

        ' The key is the English category, "-", the dd-mm-yyyy date, a space and the trimmed
        ' mileage. Example: category literal C, date "23-04-2019" and mileage "12500" give
        ' "C-23-04-2019 12500". MY_gemdate and MY_gemkm keep the date and mileage parts
        ' separately.
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(DataGridView_all.CurrentRow.Cells(2).Value))
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(DataGridView_all.CurrentRow.Cells(2).Value))

    End Sub

    Private Sub DataGridView_all_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_all.CellContentClick

    End Sub

    ''' <summary>
    ''' Single-category grid: the category is fixed, column 0 is the date and column 1 the mileage.
    ''' Apart from the visibility flag, it follows the same steps as the other dated grids.
    ''' </summary>
    Private Sub DataGridView_season_start_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_season_start.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = False

        ' A zero is_there_season_start flag hides items 1 and 3, leaving only item 2. Any other
        ' value keeps items 1 to 3 visible.
        If is_there_season_start = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem3.Visible = False
        End If


        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_season_start.Location.X + 350, TabControl2.Location.Y + DataGridView_season_start.Location.Y + ((DataGridView_season_start.CurrentRow.Index - DataGridView_season_start.FirstDisplayedScrollingRowIndex) * 20) + 80)
        ' The category comes from the grid itself rather than from a cell, and the stored key has
        ' the same "category-dd-mm-yyyy mileage" shape as in the mixed grid.
        MY_ChoiceX = season_start_lit_en
        worker_date = LTrim(RTrim(DataGridView_season_start.CurrentRow.Cells(0).Value))
        worker_date = (Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4))
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(DataGridView_season_start.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(DataGridView_season_start.CurrentRow.Cells(1).Value))
    End Sub
    Private Sub DataGridView_season_start_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_season_start.CellContentClick

    End Sub
    ''' <summary>
    ''' Season-end grid, same column layout and steps as the season-start grid, gated by
    ''' is_there_season_slut.
    ''' </summary>
    Private Sub DataGridView_season_slut_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_season_slut.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = False

        ' A zero is_there_season_slut flag leaves only item 2 visible.
        If is_there_season_slut = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem3.Visible = False
        End If

        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_season_slut.Location.X + 350, TabControl2.Location.Y + DataGridView_season_slut.Location.Y + ((DataGridView_season_slut.CurrentRow.Index - DataGridView_season_slut.FirstDisplayedScrollingRowIndex) * 20) + 80)
        MY_ChoiceX = season_slut_lit_en
        worker_date = LTrim(RTrim(DataGridView_season_slut.CurrentRow.Cells(0).Value))
        worker_date = (Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4))
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(DataGridView_season_slut.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(DataGridView_season_slut.CurrentRow.Cells(1).Value))
    End Sub

    Private Sub DataGridView_season_slut_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_season_slut.CellContentClick

    End Sub
    ''' <summary>
    ''' Arrangement rows start with all four items visible, so item 4 (urlform) is available here.
    ''' </summary>
    Private Sub DataGridView_arrangement_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_arrangement.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True

        ' With is_there_arrangement at 0, items 1, 3 and 4 are hidden and only item 2 remains.
        If is_there_arrangement = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If

        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_arrangement.Location.X + 350, TabControl2.Location.Y + DataGridView_arrangement.Location.Y + ((DataGridView_arrangement.CurrentRow.Index - DataGridView_arrangement.FirstDisplayedScrollingRowIndex) * 20) + 80)


        MY_ChoiceX = arrangement_lit_en
        worker_date = LTrim(RTrim(DataGridView_arrangement.CurrentRow.Cells(0).Value))
        worker_date = (Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4))
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(DataGridView_arrangement.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(DataGridView_arrangement.CurrentRow.Cells(1).Value))
    End Sub
    Private Sub DataGridView_arrangement_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_arrangement.CellContentClick

    End Sub
    ''' <summary>
    ''' Contact rows read no cells. The date and mileage are fixed placeholders, so the clicked row
    ''' only decides where the menu appears.
    ''' </summary>
    Private Sub DataGridView_kontakt_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_kontakt.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True

        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_kontakt.Location.X + 350, TabControl2.Location.Y + DataGridView_kontakt.Location.Y + ((DataGridView_kontakt.CurrentRow.Index - DataGridView_kontakt.FirstDisplayedScrollingRowIndex) * 20) + 80)

        ' Visibility follows is_there_kontakt: 1 hides only item 2, 0 hides items 1, 3 and 4, and
        ' any other value leaves all four visible. These settings are applied after Show is
        ' called.
        If is_there_kontakt = 1 Then ToolStripMenuItem2.Visible = False
        If is_there_kontakt = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        MY_ChoiceX = kontakt_lit_en


        ' The key is the English contact literal followed by "-01-01-0001 ?", matching the
        ' placeholder date and "?" mileage stored just below.
        MY_Event_KeyX = MY_ChoiceX + "-" + "01-01-0001 ?"
        MY_gemdate = "01-01-0001"
        MY_gemkm = "?"
    End Sub
    Private Sub DataGridView_kontakt_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_kontakt.CellContentClick

    End Sub
    ''' <summary>
    ''' Syn grid: same column layout as the season grids, but item 4 is offered as in the
    ''' arrangement grid.
    ''' </summary>
    Private Sub DataGridView_syn_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_syn.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True

        ' A zero is_there_syn flag hides items 1, 3 and 4.
        If is_there_syn = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If


        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_syn.Location.X + 350, TabControl2.Location.Y + DataGridView_syn.Location.Y + ((DataGridView_syn.CurrentRow.Index - DataGridView_syn.FirstDisplayedScrollingRowIndex) * 20) + 80)
        MY_ChoiceX = syn_lit_en
        worker_date = LTrim(RTrim(DataGridView_syn.CurrentRow.Cells(0).Value))
        worker_date = (Mid(worker_date, 9, 2) + "-" + Mid(worker_date, 6, 2) + "-" + Mid(worker_date, 1, 4))
        MY_gemdate = worker_date
        MY_gemkm = LTrim(RTrim(DataGridView_syn.CurrentRow.Cells(1).Value))
        MY_Event_KeyX = MY_ChoiceX + "-" + worker_date + " " + LTrim(RTrim(DataGridView_syn.CurrentRow.Cells(1).Value))


    End Sub
    Private Sub DataGridView_syn_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_syn.CellContentClick

    End Sub
    ''' <summary>
    ''' History rows work like contact rows: no cells are read and the placeholders "01-01-0001" and
    ''' "?" are stored.
    ''' </summary>
    Private Sub DataGridView_historie_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_historie.CellClick
        If e.RowIndex < 0 Then Exit Sub

        ToolStripMenuItem1.Visible = True
        ToolStripMenuItem2.Visible = True
        ToolStripMenuItem3.Visible = True
        ToolStripMenuItem4.Visible = True

        ContextMenuStrip1.Show(Me, TabControl2.Location.X + DataGridView_historie.Location.X + 350, TabControl2.Location.Y + DataGridView_historie.Location.Y + ((DataGridView_historie.CurrentRow.Index - DataGridView_historie.FirstDisplayedScrollingRowIndex) * 20) + 80)
        ' is_there_historie at 1 hides item 2 and at 0 hides items 1, 3 and 4, again set after the
        ' menu is shown.
        If is_there_historie = 1 Then ToolStripMenuItem2.Visible = False
        If is_there_historie = 0 Then
            ToolStripMenuItem1.Visible = False
            ToolStripMenuItem4.Visible = False
            ToolStripMenuItem3.Visible = False
        End If
        MY_ChoiceX = hist_lit_en


        ' The fixed history key has the same "literal-01-01-0001 ?" form as the contact key.
        MY_Event_KeyX = MY_ChoiceX + "-" + "01-01-0001 ?"
        MY_gemdate = "01-01-0001"
        MY_gemkm = "?"

    End Sub
    Private Sub DataGridView_historie_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_historie.CellContentClick

    End Sub

    Private Sub TabPage1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles TabPage1.PreviewKeyDown
    End Sub

    ''' <summary>
    ''' Sets the shared key_pressed flag to "Y" whenever the field's text changes. Every TextChanged
    ''' handler below does the same.
    ''' </summary>
    Private Sub markmodel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles markmodel.TextChanged
        key_pressed = "Y"

    End Sub

    ''' <summary>
    ''' Besides setting key_pressed, this reads the unit from the radio buttons: RadioButton1 gives
    ''' "K" and RadioButton2 gives "M". If neither is checked, km_or_miles keeps its earlier value.
    ''' </summary>
    Private Sub kmmiles_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        key_pressed = "Y"

        If RadioButton1.Checked = True Then
            km_or_miles = "K"
        End If
        If RadioButton2.Checked = True Then
            km_or_miles = "M"
        End If
        ' Only the first two characters of MY_Language are compared, so any value starting with
        ' "Da" selects Danish text and anything else selects English.
        If Mid(MY_Language, 1, 2) = "Da" Then
            Label9.Text = "Kmstand ved køb :"

            Label14.Text = "Pris per km.:"

            Label17.Text = "Højeste km registreret:"
            Label20.Text = "KM i sæson:"
            Label12.Text = "Egne kørte km:"
        Else
            Label9.Text = "Mileage at purchase:"

            Label14.Text = "Price per km.:"

            Label17.Text = "Highest km registered:"
            Label20.Text = "KM this season:"
            Label12.Text = "Own mileage:"

        End If

        ' The km wording is written first and then overwritten with miles wording when the unit is
        ' "M", so the final text depends on both unit and language.
        If km_or_miles = "M" Then

            If Mid(MY_Language, 1, 2) = "Da" Then
                Label9.Text = "Miles-stand ved køb :"
                Label14.Text = "Pris per mile:"
                Label17.Text = "Højeste miles registreret:"
                Label20.Text = "Miles i sæson"
                Label12.Text = "Egne kørte miles:"
            Else
                Label14.Text = "Mileage at purchase:"
                Label14.Text = "Price per mile:"
                Label17.Text = "Highest mile registered:"
                Label20.Text = "Miles this season:"
                Label12.Text = "Own mileage:"

            End If

        End If
    End Sub

    Private Sub Regno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Regno.TextChanged
        key_pressed = "Y"
    End Sub


    Private Sub forsikname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forsikname.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub policeno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles policeno.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub forstreg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        key_pressed = "Y"
    End Sub

    Private Sub Chasno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chasno.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub Gearboxno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gearboxno.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub motorno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles motorno.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub aktvurd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aktvurd.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub kobdato_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        key_pressed = "Y"
    End Sub

    Private Sub kmvkob_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kmvkob.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub kobspris_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kobspris.TextChanged
        key_pressed = "Y"
    End Sub

    ''' <summary>
    ''' Runs check_om_rettet first. A resp_felt value of "FEJL" afterwards stops the handler, so
    ''' urlform does not open.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        check_om_rettet()
        If resp_felt = "FEJL" Then Exit Sub
        ' Copies the pending selection from the last grid click into MY_Choice and my_event_key,
        ' then shows urlform modally, so the handler waits until that form closes.
        MY_Choice = MY_ChoiceX
        my_event_key = MY_Event_KeyX
        urlform.ShowDialog()


    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub


    ''' <summary>
    ''' Engine, tyre, weight and performance boxes only raise the key_pressed edit flag.
    ''' </summary>
    Private Sub enginesize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enginesize.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub tyresize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tyresize.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub weigth1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weigth1.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label32.Click

    End Sub

    Private Sub performance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles performance.TextChanged
        key_pressed = "Y"
    End Sub

    ''' <summary>
    ''' The three key-number boxes also only set key_pressed to "Y".
    ''' </summary>
    Private Sub keyno1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyno1.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub keyno2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyno2.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub keyno3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles keyno3.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub enginetype_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enginetype.TextChanged
        key_pressed = "Y"

    End Sub


    Private Sub weigth2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weigth2.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' The alert mileage, months, description and last-mileage boxes raise the same shared flag as
    ''' the vehicle fields above.
    ''' </summary>
    Private Sub alertmilage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertmilage1.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub alertlastmilage1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertlastmilage1.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub TabPage6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage6.Click

    End Sub

    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub alertmonths1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertmonths1.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub alertmilage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertmilage2.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub alertwhat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertwhat1.TextChanged
        key_pressed = "Y"

    End Sub

    Private Sub alertlastdate1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        key_pressed = "Y"

    End Sub

    ''' <summary>
    ''' The second alert's description box sets key_pressed the same way as the first alert's boxes.
    ''' </summary>
    Private Sub alertwhat2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertwhat2.TextChanged
        key_pressed = "Y"

    End Sub

    ''' <summary>
    ''' The second alert's months box also only sets key_pressed to "Y".
    ''' </summary>
    Private Sub alertmonths2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertmonths2.TextChanged
        key_pressed = "Y"

    End Sub
End Class

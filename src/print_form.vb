''' <summary>
''' Prints a vehicle report with print preview. The report holds the vehicle's basic data and its
''' event rows, taken from controls on stamform and from its DataGridView_all. Button1_Click sets
''' the date range and page geometry, then opens the preview. The PrintPage handler calls
''' print_report once for each page. print_report walks every label/value pair and grid row from the
''' start on each page, and numbers each logical item in tot_linie_no. print_my_string draws one
''' fragment at y_pos; when the fragment does not fit, it sets HasMorePages and records the item
''' number in gtot_linie_no, so the next page skips items that were already printed. This state
''' lives in form fields between pages, so pages must be produced in order, and print_report resets
''' the state after its last page.
''' </summary>
Public Class print_form

    Dim page_number As Integer
    ''' <summary>
    ''' Y_pos_max is the bottom edge of the printable area in page coordinates, set by
    ''' make_page_ready. print_my_string starts a new page when the next line would not end above
    ''' it.
    ''' </summary>
    Dim x_pos, Y_pos_max As Integer
    ''' <summary>
    ''' y_pos is the top of the next line to draw. It returns to marginTop whenever a page break is
    ''' signalled, and print_report treats y_pos = marginTop as the cue to print the page header.
    ''' </summary>
    Dim xx_pos, y_pos As Integer
    ''' <summary>
    ''' intCurrentChar is the zero-based count of characters of the current string already drawn,
    ''' and it feeds Mid as intCurrentChar + 1. gintCurrentChar holds the resume point of a text
    ''' cell that spans pages, because the header calls on the next page reset intCurrentChar to 0.
    ''' </summary>
    Private intCurrentChar, gintCurrentChar As Integer
    ''' <summary>
    ''' Number of lines MeasureString reports for the last measured fragment. print_my_string
    ''' multiplies it by the line height to advance y_pos.
    ''' </summary>
    Private intLinesFilled As Integer
    ''' <summary>
    ''' Number of characters MeasureString reports as fitting in the remaining area. It is added to
    ''' intCurrentChar after drawing.
    ''' </summary>
    Private intCharsFitted As Integer
    ''' <summary>
    ''' Printable height and width, taken from the paper size minus the margins. Both are in the
    ''' hundredths of an inch that PageSettings uses, and they are swapped for landscape.
    ''' </summary>
    Private intPrintAreaHeight As Integer
    Private intPrintAreaWidth As Integer
    Private marginLeft As Integer
    Private marginTop As Integer
    ''' <summary>
    ''' At field initialisation intPrintAreaHeight is still 0, so this starts as 0. print_my_string
    ''' recomputes the value for each font it creates.
    ''' </summary>
    Private intLineCount As Integer = intPrintAreaHeight / Font.Height
    ''' <summary>
    ''' print_my_string declares its own local StringFormat with the same LineLimit flag, so drawing
    ''' there does not use this field.
    ''' </summary>
    Private fmt As New StringFormat(StringFormatFlags.LineLimit)

    '-------
    Dim page_full As String
    Dim linecount, lineheight As Integer
    ''' <summary>
    ''' Run state flag. Button1_Click sets it to "START", and print_report changes it to "OK" on the
    ''' first page. When the PrintPage handler finds "SLUT", it performs the same full reset that
    ''' print_report performs after its last row.
    ''' </summary>
    Dim print_Styr As String
    ''' <summary>
    ''' Page header line, built once per run from the current short date and a title in the language
    ''' chosen by MY_Language.
    ''' </summary>
    Dim MY_header As String
    Dim print_count As Integer
    ''' <summary>
    ''' tot_linie_no numbers the logical items as print_report walks them on the current page.
    ''' gtot_linie_no is the item number reached when the previous page overflowed. page_no is the
    ''' page number printed in the header.
    ''' </summary>
    Dim tot_linie_no, gtot_linie_no, page_no As Integer
    ''' <summary>
    ''' Name of the font print_my_string creates. print_report sets it to Verdana for the header and
    ''' the body.
    ''' </summary>
    Dim MY_font As String
    ''' <summary>
    ''' Point size for print_my_string: 13 for the header and 10 for the body. If the font name is
    ''' blank and this is 0, it falls back to 24.
    ''' </summary>
    Dim my_font_size As Integer
    Dim MY_special As System.Drawing.GraphicsUnit
    ''' <summary>
    ''' fra_date and til_date are the inclusive yyyyMMdd bounds for event dates. work_date is the
    ''' current row's date in the same shape. line_break is "Y" while an event's text cell is split
    ''' across pages.
    ''' </summary>
    Dim fra_date, til_date, work_date, line_break, worker_work As String
    ''' <summary>
    ''' Sort column name and SortOrder value of stamform's grid, saved in print_form_Load so
    ''' Button2_Click can restore them after the Date sort this form applies.
    ''' </summary>
    Dim gsort_column As String
    Dim gsort_order As Integer
    ''' <summary>
    ''' Tallest font height drawn since the last line advance. A label and its value share one row,
    ''' so the row advances by the larger of the two fonts.
    ''' </summary>
    Dim my_lineheight As Integer = 0
    Dim worker_text As String

    ''' <summary>
    ''' Recomputes the printable rectangle from PrintDocument1's default page settings, then moves
    ''' y_pos back to the top margin. Button1_Click calls it before each preview, and print_report
    ''' calls it after the last page, so a new run starts at the top of page 1 and prints the
    ''' header.
    ''' </summary>
    Private Sub make_page_ready()
        Dim ps As System.Drawing.Printing.PageSettings = Me.PrintDocument1.DefaultPageSettings
        ' Example: a 850 x 1100 paper with margins of 100 on every side gives a height of 900 and
        ' a width of 650. Y_pos_max then becomes 100 + 900 = 1000.
        intPrintAreaHeight = ps.PaperSize.Height - ps.Margins.Top - ps.Margins.Bottom
        intPrintAreaWidth = ps.PaperSize.Width - ps.Margins.Left - ps.Margins.Right
        marginLeft = ps.Margins.Left
        marginTop = ps.Margins.Top
        ps = Nothing

        ' PaperSize reports portrait dimensions, so in landscape the printable height and width
        ' are exchanged. The same example becomes 650 high and 900 wide.
        If Me.PrintDocument1.DefaultPageSettings.Landscape Then
            Dim intTemp As Integer
            intTemp = intPrintAreaHeight
            intPrintAreaHeight = intPrintAreaWidth
            intPrintAreaWidth = intTemp
        End If
        y_pos = marginTop
        Y_pos_max = marginTop + intPrintAreaHeight
    End Sub

    ''' <summary>
    ''' Draws print_str, or the part of it after intCurrentChar, at x_position to the right of the
    ''' left margin and at y_pos. multi_line "Y" lets a string continue on the next page from where
    ''' it stopped. line_skift "Y" moves y_pos down after drawing. font_specials is a four-letter
    ''' style code. Callers must check e.HasMorePages afterwards and leave the page handler if it is
    ''' set.
    ''' </summary>
    Private Sub print_my_string(ByVal print_str As String, ByVal multi_line As String, ByVal x_position As Integer, ByVal line_skift As String, ByVal font_specials As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim myfontstyle As System.Drawing.FontStyle
        Dim rectPage As RectangleF
        ' The rectangle spans from the current line down to the bottom of the printable area.
        ' DrawString wraps text inside it and stops at the last whole line that fits.
        rectPage = New RectangleF(marginLeft + x_position, y_pos, intPrintAreaWidth, Y_pos_max - y_pos)

        ' If no font name has been set, Microsoft Sans Serif is used, at 24 points when no size is
        ' set either.
        If LTrim(RTrim(MY_font)) = "" Then
            MY_font = "Microsoft Sans Serif"
            If Val(my_font_size) = 0 Then
                my_font_size = 24
            End If
        End If
        ' Each recognised code sets the font style. "YNNN" gives underline, "NYNN" italic, "NNYN"
        ' bold and "YNYN" bold plus underline. A code that matches none of these keeps the default
        ' style value, which is Regular.
        If Mid(font_specials, 1, 4) = "NNNN" Then
            myfontstyle = FontStyle.Regular

        End If

        If Mid(font_specials, 1, 4) = "YNNN" Then
            myfontstyle = FontStyle.Underline
        End If
        If Mid(font_specials, 1, 4) = "YNYN" Then
            myfontstyle = FontStyle.Bold Or FontStyle.Underline
        End If
        If Mid(font_specials, 1, 4) = "NYNN" Then
            myfontstyle = FontStyle.Italic
        End If
        If Mid(font_specials, 1, 4) = "NNYN" Then
            myfontstyle = FontStyle.Bold
        End If
        Dim myFont As New Font(MY_font, my_font_size, myfontstyle)
        intLineCount = intPrintAreaHeight / myFont.Height
        ' A single-line string is always drawn from its first character, so leftover counters from
        ' an earlier string do not cut it.
        If multi_line = "N" Then
            intCurrentChar = 0
            intCharsFitted = 0

        End If
        If multi_line = "Y" Then
        End If

        Dim fmt As New StringFormat(StringFormatFlags.LineLimit)

        ' With LineLimit, MeasureString counts only whole lines that fit in the remaining height.
        ' Example: with 40 units left and a 16-unit font, a five-line text reports 2 lines and the
        ' characters of those 2 lines.
        e.Graphics.MeasureString(Mid(print_str, intCurrentChar + 1), myFont, New SizeF(intPrintAreaWidth, Y_pos_max - y_pos), fmt, intCharsFitted, intLinesFilled)
        ' Records the tallest font used on the current row. A bold label followed by a regular
        ' value then advances by the larger height.
        If myFont.GetHeight(e.Graphics) > my_lineheight Then
            my_lineheight = myFont.GetHeight(e.Graphics)
        End If
        ' At least one full line of this font must end above Y_pos_max; otherwise the fragment is
        ' not drawn and a page break is signalled instead.
        If y_pos + myFont.GetHeight(e.Graphics) < Y_pos_max Then
            e.Graphics.DrawString(Mid(print_str, intCurrentChar + 1), myFont, Brushes.Black, rectPage, fmt)
            ' A label/value row advances by the row's tallest font times the value's wrapped line
            ' count. For example, height 16 with 2 lines moves y_pos down by 32. The height is
            ' then cleared for the next row.
            If line_skift = "Y" And multi_line = "N" Then
                y_pos = y_pos + (my_lineheight + 0) * intLinesFilled
                my_lineheight = 0
            End If
            ' A text continued across pages advances by its own font height only, per line drawn.
            If line_skift = "Y" And multi_line = "Y" Then
                y_pos = y_pos + myFont.GetHeight(e.Graphics) * intLinesFilled
                my_lineheight = 0
            End If
            page_full = False
            ' Advances past the characters just drawn. For a multi-line string this is where the
            ' next page resumes.
            intCurrentChar = intCurrentChar + intCharsFitted
            ' Characters are left over, so the rest goes on a new page. gtot_linie_no takes the
            ' current item number, and print_report's minus one on the next page makes this same
            ' item print again with the remainder.
            If intCurrentChar < print_str.Length And multi_line = "Y" Then
                page_full = True
                e.HasMorePages = True
                gtot_linie_no = tot_linie_no
                y_pos = marginTop
            End If

        Else
            ' Nothing was drawn. The whole item is deferred to the next page by storing its number
            ' and resetting y_pos to the top margin.
            page_full = True
            e.HasMorePages = True
            gtot_linie_no = tot_linie_no
            y_pos = marginTop
        End If
        ' Single-line strings never carry a resume position out of this method.
        If multi_line = "N" Then
            intCurrentChar = 0
        End If
        myFont.Dispose()
        fmt.Dispose()
    End Sub

    ''' <summary>
    ''' Restores the grid sort that print_form_Load saved. A SortOrder of 1 means ascending and 2
    ''' means descending; with 0 (unsorted) the Date sort applied at load stays. The form then
    ''' closes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If gsort_order = 2 Then
            stamform.DataGridView_all.Sort(stamform.DataGridView_all.Columns(gsort_column), System.ComponentModel.ListSortDirection.Descending)
        End If
        If gsort_order = 1 Then
            stamform.DataGridView_all.Sort(stamform.DataGridView_all.Columns(gsort_column), System.ComponentModel.ListSortDirection.Ascending)
        End If
        Me.Close()
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Starts a print run. It fixes the date filter, resets the page geometry and counters so the
    ''' first page begins with the header at item 0, and then shows the preview, which triggers the
    ''' PrintPage events.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Without the date filter these bounds admit every eight-digit yyyyMMdd value, so all
        ' dated events pass.
        fra_date = "00000000"
        til_date = "99999999"
        ' The pickers are formatted as yyyyMMdd so the string comparison in print_report matches
        ' the work_date format it builds from the grid.
        If CheckBox3.Checked = True Then
            fra_date = DateTimePicker1.Value.ToString("yyyyMMdd")
            til_date = DateTimePicker2.Value.ToString("yyyyMMdd")


        End If
        ' Must run before the counters are used. It puts y_pos at the top margin, which
        ' print_report needs in order to print the header on page 1.
        make_page_ready()
        If Mid(MY_Language, 1, 2) = "Da" Then
            MY_header = Format(Now(), "short date") + "    Udskift fra KLASSIKERLOG               "

        Else
            MY_header = Format(Now(), "short date") + "    Print from ClassicVehicleLog               "
        End If
        ' Counters start at 0. print_report turns gtot_linie_no into -1 on the first page, so item
        ' 0 and everything after it print.
        print_Styr = "START"
        page_no = 0
        tot_linie_no = 0
        gtot_linie_no = 0
        Try
            ' Become the document of the PrintPreviewDialog
            PrintPreviewDialog1.Document = PrintDocument1

            ' Show the PrintPreviewDialog
            PrintPreviewDialog1.ShowDialog()


        Catch ex As Exception
            ' Any exception while assigning the document or showing the preview ends up here, and
            ' only a message box is shown.
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.OkOnly, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the page setup dialog on PrintDocument1's current settings. On OK it stores the chosen
    ''' settings as the document defaults, which make_page_ready reads at the next print.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' EnableMetric shows the dialog's margin values in millimetres. The settings object itself
        ' keeps hundredths of an inch.
        Me.PageSetupDialog1.EnableMetric = True
        With Me.PageSetupDialog1
            Me.x_pos = 0  ' label. x verdi
            Me.y_pos = 0  ' label.y verdi
            Me.page_number = 1


            .Document = Me.PrintDocument1
            .PageSettings = Me.PrintDocument1.DefaultPageSettings
        End With
        If Me.PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.PageSetupDialog1.EnableMetric = True
            Me.PrintDocument1.DefaultPageSettings = Me.PageSetupDialog1.PageSettings
            Me.PageSetupDialog1.EnableMetric = True
        End If
    End Sub

    ''' <summary>
    ''' Renders one page. It walks every possible item from the beginning and increments
    ''' tot_linie_no before each one, but only draws items whose number is above gtot_linie_no. It
    ''' returns as soon as print_my_string signals a page break, so the next call resumes at that
    ''' same item. After the last grid row it clears HasMorePages and resets the run state.
    ''' </summary>
    Private Sub print_report(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If print_Styr = "START" Then
            print_Styr = "OK"


        End If

        Dim field_width As Integer


        ' Horizontal offset of the value column from the left margin, in page units, shared by
        ' every label/value pair.
        field_width = 250
        ' Renumbering starts from 0 on each page. Decrementing gtot_linie_no makes the item that
        ' overflowed the previous page print again. Example: item 12 overflowed, so gtot_linie_no
        ' becomes 11 and items 0 to 11 are skipped.
        tot_linie_no = 0
        gtot_linie_no = gtot_linie_no - 1
        page_no = page_no + 1
        If page_no > 1 Then
        End If
        ' y_pos equals the top margin only at the start of a page, because make_page_ready and
        ' every page break set it there. The header therefore prints once per page.
        If y_pos = marginTop Then
            MY_font = "Verdana"
            my_font_size = 13
            MY_special = System.Drawing.GraphicsUnit.Inch
            ' Header text and page number share one row: both use line_skift "N", with the page
            ' number 450 units to the right. The two blank underlined lines that follow advance
            ' y_pos below the header.
            print_my_string(MY_header, "N", 0, "N", "YNYN", e)
            print_my_string("page " & page_no, "N", 450, "N", "YNYN", e)
            print_my_string(" ", "N", 0, "Y", "YNNN", e)
            print_my_string(" ", "N", 0, "Y", "YNNN", e)
            MY_font = "Verdana"
            my_font_size = 10
            MY_special = System.Drawing.GraphicsUnit.World
        End If

        ' print of data

        If tot_linie_no > gtot_linie_no Then

            ' Item 0, the first label/value row, prints regardless of CheckBox2. The label goes at
            ' x = 0 without a line advance, and the value at field_width ends the row.
            print_my_string(stamform.Label21.Text + " : ", "N", 0, "N", "YNNN", e)
            ' A page break inside an item returns immediately. The PrintPage event then fires
            ' again for the next page, and that page re-reaches this item through the numbering.
            If e.HasMorePages Then
                Exit Sub
            End If

            print_my_string(stamform.markmodel.Text + " ", "N", field_width, "Y", "NNNN", e)
            If e.HasMorePages Then
                Exit Sub
            End If
        End If
        tot_linie_no = tot_linie_no + 1
        ' The remaining basic-information rows print only when CheckBox2 is ticked. Each row
        ' follows the same pattern of incrementing the number, testing it against gtot_linie_no,
        ' and printing the label followed by the value.
        If CheckBox2.Checked = True Then
            '----
            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label22.Text, "N", 0, "N", "YNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

                ' The unit text follows whichever of stamform's two radio buttons is checked. If
                ' neither is checked, the label stays on the row with no value and y_pos is not
                ' advanced.
                If stamform.RadioButton1.Checked Then
                    print_my_string("KM", "N", field_width, "Y", "NNNN", e)

                End If
                If stamform.RadioButton2.Checked Then
                    print_my_string("Miles", "N", field_width, "Y", "NNNN", e)
                End If
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label5.Text + "  ", "N", 0, "N", "YNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If


                print_my_string(stamform.Regno.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label3.Text + "  ", "N", 0, "N", "YNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.forsikname.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label4.Text + " ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.policeno.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label11.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(Format(stamform.forstreg.Text, "short date") + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label17.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.maxkm.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If
            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label19.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.maxdate.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label20.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.kmseason.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label6.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.Chasno.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label2.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.Gearboxno.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label7.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.motorno.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If
            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label16.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.keyno1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label18.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.keyno2.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label23.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.keyno3.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label15.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.aktvurd.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label25.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.personomkst.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If
            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label14.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.omkperkm.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label12.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.minekm.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label13.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.mineomkst.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label8.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(Format(stamform.kobdato.Text, "short date") + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label9.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.kmvkob.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label10.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.kobspris.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label27.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.enginetype.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label28.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.enginesize.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label29.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.performance.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label30.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.tyresize.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label31.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.weigth1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label32.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.weigth2.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label33.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertwhat1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label34.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertmonths1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label35.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertmilage1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label36.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(Format(stamform.alertlastdate1.Text, "short date") + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label37.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertlastmilage1.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label42.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertwhat2.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label41.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertmonths2.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label40.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(Format(stamform.alertmilage2.Text, "short date") + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label39.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(Format(stamform.alertlastdate2.Text, "short date") + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If

            ' -----
            tot_linie_no = tot_linie_no + 1

            If tot_linie_no > gtot_linie_no Then

                print_my_string(stamform.Label38.Text + "  ", "N", 0, "N", "YNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If

                print_my_string(stamform.alertlastmilage2.Text + " ", "N", field_width, "Y", "NNNN", e)
                If e.HasMorePages Then
                    Exit Sub
                End If

            End If


            '-------------------------------- Turning to new page if needed
            tot_linie_no = tot_linie_no + 1


            If tot_linie_no > gtot_linie_no Then

                ' A blank line with a line advance separates the basic information from the
                ' events. It is counted as its own item.
                print_my_string(" ", "N", 0, "Y", "NNNN", e)

                If e.HasMorePages Then
                    Exit Sub
                End If
            End If
        End If
        ' Events come from the grid rows in their current order, which print_form_Load set to
        ' ascending Date.
        Dim line_nummer As Integer = 0
        '------------------------- Events
        ' ---------------
        ' Step through each row.
        For line_nummer = 0 To stamform.DataGridView_all.RowCount - 1

            ' Builds yyyyMMdd from the date text by taking characters 1 to 4, 6 to 7 and 9 to 10.
            ' For example, "2020-05-17" becomes "20200517", which compares correctly as a string
            ' against fra_date and til_date.
            work_date = Mid(CType(stamform.DataGridView_all.Rows(line_nummer).Cells(1).Value, String), 1, 4) + Mid(CType(stamform.DataGridView_all.Rows(line_nummer).Cells(1).Value, String), 6, 2) + Mid(CType(stamform.DataGridView_all.Rows(line_nummer).Cells(1).Value, String), 9, 2)
            ' Rows whose date text yields an empty string are printed whatever the filter is.
            If (work_date >= fra_date And work_date <= til_date) Or work_date = "" Then
                ' The event type code returned by Event_Translate for cell 0 is compared with the
                ' type codes below. A row prints only when the check box for its type is ticked.
                worker_work = Event_Translate(CType(stamform.DataGridView_all.Rows(line_nummer).Cells(0).Value, String), "FRAFORM")
                ' A code that matches none of these ten types is never printed, even when "All
                ' events" is ticked.
                If (worker_work = "LOG" And log_print.Checked = True) Or (worker_work = "REPAIR" And rep_print.Checked = True) _
                                    Or (worker_work = "SEASON_BEGIN" And season_start_print.Checked = True) _
                                    Or (worker_work = "SEASON_END" And Season_ends_print.Checked = True) _
                                    Or (worker_work = "MISSING_TO_DO" And Missing_print.Checked = True) _
                                    Or (worker_work = "FUELLING" And Fuelling_print.Checked = True) _
                                    Or (worker_work = "ARRANGEMENT" And Rallies_print.Checked = True) _
                                    Or (worker_work = "CONTACT_INFO" And Contact_print.Checked = True) _
                                    Or (worker_work = "HISTORY" And Hist_print.Checked = True) _
                                    Or (worker_work = "MOT" And MoT_print.Checked = True) Then


                    ' Each printed event uses six numbered items: date, type, mileage (cell 2),
                    ' price (cell 4), free text (cell 3) and a blank separator.
                    tot_linie_no = tot_linie_no + 1
                    If tot_linie_no > gtot_linie_no Then

                        If Mid(MY_Language, 1, 2) = "Da" Then
                            worker_text = "Begivenhedsdato : "

                        Else
                            worker_text = "Date for event  : "
                        End If
                        print_my_string(worker_text, "N", 0, "N", "YNNN", e)

                        If e.HasMorePages Then
                            Exit Sub
                        End If


                        print_my_string(stamform.DataGridView_all.Rows(line_nummer).Cells(1).Value & " ", "N", field_width, "Y", "NNNN", e)
                        If e.HasMorePages Then
                            Exit Sub
                        End If

                    End If
                    tot_linie_no = tot_linie_no + 1

                    If tot_linie_no > gtot_linie_no Then
                        If Mid(MY_Language, 1, 2) = "Da" Then
                            worker_text = "Begivenhedstype : "

                        Else
                            worker_text = "type of event  : "
                        End If
                        print_my_string(worker_text, "N", 0, "N", "YNNN", e)

                        If e.HasMorePages Then
                            Exit Sub
                        End If


                        print_my_string(stamform.DataGridView_all.Rows(line_nummer).Cells(0).Value & " ", "N", field_width, "Y", "NNNN", e)
                        If e.HasMorePages Then
                            Exit Sub
                        End If

                    End If
                    tot_linie_no = tot_linie_no + 1

                    If tot_linie_no > gtot_linie_no Then
                        If Mid(MY_Language, 1, 2) = "Da" Then
                            worker_text = "KM/Miles-stand  : "

                        Else
                            worker_text = "Mileage         : "
                        End If
                        print_my_string(worker_text, "N", 0, "N", "YNNN", e)

                        If e.HasMorePages Then
                            Exit Sub
                        End If


                        print_my_string(stamform.DataGridView_all.Rows(line_nummer).Cells(2).Value & " ", "N", field_width, "Y", "NNNN", e)
                        If e.HasMorePages Then
                            Exit Sub
                        End If

                    End If
                    tot_linie_no = tot_linie_no + 1

                    If tot_linie_no > gtot_linie_no Then
                        If Mid(MY_Language, 1, 2) = "Da" Then
                            worker_text = "Pris : "

                        Else
                            worker_text = "Price : "
                        End If
                        print_my_string(worker_text, "N", 0, "N", "YNNN", e)

                        If e.HasMorePages Then
                            Exit Sub
                        End If


                        print_my_string(stamform.DataGridView_all.Rows(line_nummer).Cells(4).Value & " ", "N", field_width, "Y", "NNNN", e)
                        If e.HasMorePages Then
                            Exit Sub
                        End If

                    End If

                    tot_linie_no = tot_linie_no + 1

                    If tot_linie_no > gtot_linie_no Then
                        ' The free text is the only multi-line item. If it was split on the
                        ' previous page, intCurrentChar is restored from gintCurrentChar, because
                        ' the header calls on this page have set it to 0. Drawing then continues
                        ' from the first undrawn character.
                        intCharsFitted = 0
                        If line_break = "Y" Then
                            intCurrentChar = gintCurrentChar
                        End If
                        line_break = "N"
                        ' multi_line "Y" keeps intCurrentChar after drawing, so print_my_string
                        ' can report how far it got when the page fills.
                        print_my_string(stamform.DataGridView_all.Rows(line_nummer).Cells(3).Value, "Y", 0, "Y", "NNNN", e)

                        ' The text did not finish on this page. Its resume position is saved and
                        ' line_break is set, so the next page continues it instead of starting
                        ' over.
                        If e.HasMorePages = True Then
                            If intCurrentChar < Len(stamform.DataGridView_all.Rows(line_nummer).Cells(3).Value) Then
                                gintCurrentChar = intCurrentChar
                                line_break = "Y"
                            End If
                            Exit Sub
                        Else
                            ' The text ended on this page, so the next event's text starts at its
                            ' first character.
                            intCurrentChar = 0
                        End If

                    End If

                    '-------------------------------- Turning to new page if needed
                    tot_linie_no = tot_linie_no + 1

                    If tot_linie_no > gtot_linie_no Then
                        ' Blank line between events, counted as the sixth item of the event.
                        print_my_string("       ", "N", 0, "Y", "NNNN", e)
                        If e.HasMorePages Then
                            Exit Sub
                        End If
                    End If
                End If
            End If

        Next

        '----------------------------------------------
        e.HasMorePages = False
        ' Same reset as Button1_Click. It leaves the form ready for another run of the same
        ' document, for example printing from the preview window after it has been rendered.
        make_page_ready()
        print_Styr = "START"
        page_no = 0
        tot_linie_no = 0
        gtot_linie_no = 0

    End Sub

    ''' <summary>
    ''' Prepares the dialog. The date filter starts off, each event-type check box takes its caption
    ''' from stamform's matching option, tooltips and captions are set in Danish or English, and
    ''' stamform's grid sort is saved before sorting by Date.
    ''' </summary>
    Private Sub print_form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The date pickers and their labels stay disabled until CheckBox3 enables them in its
        ' CheckedChanged handler.
        DateTimePicker1.Enabled = False
        DateTimePicker2.Enabled = False
        CheckBox3.Checked = False
        Label2.Enabled = False
        Label3.Enabled = False
        log_print.Text = stamform.log_option.Text
        rep_print.Text = stamform.rep_option.Text
        season_start_print.Text = stamform.season_start_option.Text
        Season_ends_print.Text = stamform.season_slut_option.Text
        Missing_print.Text = stamform.mangler_option.Text
        Fuelling_print.Text = stamform.tankning_option.Text
        Rallies_print.Text = stamform.arrangement_option.Text
        Contact_print.Text = stamform.kontakt_option.Text
        MoT_print.Text = stamform.syn_option.Text
        Hist_print.Text = stamform.hist_option.Text


        ' A language setting starting with "Da" selects Danish texts; any other value gives
        ' English.
        If Mid(MY_Language, 1, 2) = "Da" Then
            ToolTip1.SetToolTip(log_print, "Hvis denne vælges printes begivenheder af typen LOG")
            ToolTip1.SetToolTip(rep_print, "Hvis denne vælges printes begivenheder af typen REP/SERVICE")
            ToolTip1.SetToolTip(season_start_print, "Hvis denne vælges printes begivenheder af typen SÆSON STARTER")
            ToolTip1.SetToolTip(Season_ends_print, "Hvis denne vælges printes begivenheder af typen SÆSON SLUTTER")
            ToolTip1.SetToolTip(Missing_print, "Hvis denne vælges printes oplysninger om diverse mangler")
            ToolTip1.SetToolTip(Fuelling_print, "Hvis denne vælges printes begivenheder af typen TANKNING")
            ToolTip1.SetToolTip(Rallies_print, "Hvis denne vælges printes begivenheder af typen ARRANGEMENTER")
            ToolTip1.SetToolTip(Contact_print, "Hvis denne vælges printes kontakt-informationer")
            ToolTip1.SetToolTip(MoT_print, "Hvis denne vælges printes begivenheder af typen SYN")
            ToolTip1.SetToolTip(Hist_print, "Hvis denne vælges printes historien")
            ToolTip1.SetToolTip(CheckBox1, "Hvis denne vælges printes alle begivenheder")
            ToolTip1.SetToolTip(CheckBox2, "Hvis denne vælges printes stamoplysninger")
            ToolTip1.SetToolTip(CheckBox3, "Ved at vælge denne åbnes for de 2 felter, hvor et dato-interval kan sættes")
            ToolTip1.SetToolTip(Label2, "Her sættes fra/med dato")
            ToolTip1.SetToolTip(DateTimePicker1, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Her sættes til/med dato")
            ToolTip1.SetToolTip(DateTimePicker2, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Button1, "Ved at klikke her startes udskrivning. Der vises altid først et pre-view")
            ToolTip1.SetToolTip(Button3, "Ved at klikke her kan side-opsætning tilrettes")
            ToolTip1.SetToolTip(Button2, "Ved at klikke her lukkes vinduet")
            CheckBox2.Text = "Stamoplysninger"
            CheckBox1.Text = "Alle begivenheder"
            CheckBox3.Text = "Filter på datoer"
            Label2.Text = "Kun begivenheder fra/med :"
            Label3.Text = "Kun begivenheder til/med :"
            Button1.Text = "Print"
            Button3.Text = "Sideopsætning"
            Button2.Text = "Luk"
            Label1.Text = "Udskrivning af køretøjsoplysninger"
        Else
            ToolTip1.SetToolTip(log_print, "If this is picked events of the type LOG are printed")
            ToolTip1.SetToolTip(rep_print, "If this is picked events of the type REP/SERVICE are printed")
            ToolTip1.SetToolTip(season_start_print, "If this is picked events of the type SEASON BEGINS are printed")
            ToolTip1.SetToolTip(Season_ends_print, "If this is picked events of the type SEASON ENDS are printed")
            ToolTip1.SetToolTip(Missing_print, "If this is picked the missing items are printed")
            ToolTip1.SetToolTip(Fuelling_print, "If this is picked events of the type FUELLING are printed")
            ToolTip1.SetToolTip(Rallies_print, "If this is picked events of the type RALLIES ETC are printed")
            ToolTip1.SetToolTip(Contact_print, "If this is picked contakt-information is printed")
            ToolTip1.SetToolTip(MoT_print, "If this is picked events of the type MoT are printed")
            ToolTip1.SetToolTip(Hist_print, "If this is picked the history is printed")
            ToolTip1.SetToolTip(CheckBox1, "If this is picked all events are printed")
            ToolTip1.SetToolTip(CheckBox2, "If this is picked basic-information is printed")
            ToolTip1.SetToolTip(CheckBox3, "If this is picked the 2 fields for the date filtering is opened")
            ToolTip1.SetToolTip(Label2, "Here you choose a begin-date for desired interval")
            ToolTip1.SetToolTip(DateTimePicker1, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label3, "Here you choose a end-date for desired interval")
            ToolTip1.SetToolTip(DateTimePicker2, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(Button1, "If you click here the printing is started. Their will always be shown a pre-view window")
            ToolTip1.SetToolTip(Button3, "If you click here the page setup can be adjusted")
            ToolTip1.SetToolTip(Button2, "If you click here the window will be closed")
            CheckBox2.Text = "Basic information"
            CheckBox1.Text = "All events"
            CheckBox3.Text = "Filter on date-interval"
            Label2.Text = "Only events from this date :"
            Label3.Text = "Until this date :"
            Button1.Text = "Print"
            Button3.Text = "Page setup"
            Button2.Text = "Close"
            Label1.Text = "Print of information about vehicle"
        End If
        ' These values must be captured before the Date sort below replaces them, because
        ' Button2_Click uses them to put the grid back.
        gsort_column = stamform.DataGridView_all.SortedColumn.Name
        gsort_order = stamform.DataGridView_all.SortOrder
        ' Events print in ascending date order, because print_report reads the grid rows in their
        ' displayed order.
        stamform.DataGridView_all.Sort(stamform.DataGridView_all.Columns("Date"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    ''' <summary>
    ''' Fires once per page. print_report draws the page and sets e.HasMorePages, which makes the
    ''' print system call this handler again for the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        print_report(e)
        ' Handles the "SLUT" state by stopping the document and resetting the geometry and
        ' counters the same way print_report does after its last row.
        If print_Styr = "SLUT" Then
            e.HasMorePages = False
            make_page_ready()
            print_Styr = "START"
            page_no = 0
            tot_linie_no = 0
            gtot_linie_no = 0
        End If

    End Sub

    ''' <summary>
    ''' "All events" ticks and locks every event-type check box. Unticking clears and unlocks them
    ''' all, so the user then picks the types one by one.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            log_print.Checked = True
            rep_print.Checked = True
            season_start_print.Checked = True
            Season_ends_print.Checked = True
            Missing_print.Checked = True
            Fuelling_print.Checked = True
            Rallies_print.Checked = True
            Contact_print.Checked = True
            MoT_print.Checked = True
            Hist_print.Checked = True
            log_print.Enabled = False
            rep_print.Enabled = False
            season_start_print.Enabled = False
            Season_ends_print.Enabled = False
            Missing_print.Enabled = False
            Fuelling_print.Enabled = False
            Rallies_print.Enabled = False
            Contact_print.Enabled = False
            MoT_print.Enabled = False
            Hist_print.Enabled = False
        Else
            log_print.Checked = False
            rep_print.Checked = False
            season_start_print.Checked = False
            Season_ends_print.Checked = False
            Missing_print.Checked = False
            Fuelling_print.Checked = False
            Rallies_print.Checked = False
            Contact_print.Checked = False
            MoT_print.Checked = False
            Hist_print.Checked = False
            log_print.Enabled = True
            rep_print.Enabled = True
            season_start_print.Enabled = True
            Season_ends_print.Enabled = True
            Missing_print.Enabled = True
            Fuelling_print.Enabled = True
            Rallies_print.Enabled = True
            Contact_print.Enabled = True
            MoT_print.Enabled = True
            Hist_print.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Enables the date pickers and their labels only while the date filter is on. Button1_Click
    ''' reads the pickers only when this box is ticked.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
        Else
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False

        End If
    End Sub
End Class

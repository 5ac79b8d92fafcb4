' Event handlers for the form's fields and menus share three pieces of form state: key_pressed,
' km_or_miles and MY_Language. Edits to watched inputs set key_pressed to "Y", and the refresh
' menu item sets it back to "N" after reloading. The two unit radio buttons set km_or_miles, and
' that value plus the first two letters of MY_Language choose Danish or English label texts for
' kilometres or miles. Several buttons and a picture box have no logic of their own and hand off
' to Button1_Click or Button3_Click. Menu items open the search and print forms as modal dialogs.
Imports System.Drawing.Printing
Partial Public Class stamform
    Inherits System.Windows.Forms.Form

    Private Sub alertlastdate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        key_pressed = "Y"
    End Sub

    ''' <summary>
    ''' Typing in the mileage field only raises the key_pressed flag, so other code reading that
    ''' flag can tell that a field changed.
    ''' </summary>
    Private Sub alertlastmilage2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertlastmilage2.TextChanged
        key_pressed = "Y"
    End Sub

    Private Sub ProgressBar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub ProgressBar3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressBar3.Click

    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

    End Sub

    ''' <summary>
    ''' Recomputes km_or_miles from the radio buttons and rewrites the five unit-dependent captions
    ''' (Label9, Label14, Label17, Label20, Label12), so the captions always match the selected
    ''' unit.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        key_pressed = "Y"

        ' If neither radio button is checked, neither assignment runs and km_or_miles keeps
        ' whatever value it held before, so the captions follow that earlier unit.
        If RadioButton1.Checked = True Then km_or_miles = "K"
        If RadioButton2.Checked = True Then km_or_miles = "M"
        If km_or_miles = "K" Then
            ' Only the first two characters of MY_Language are compared, case-sensitively; for
            ' example "Dansk" gives "Da" and selects Danish text, while "English", "da" or a
            ' one-letter value falls to the English branch.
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

        End If

        ' A separate If rather than ElseIf, but km_or_miles can hold only one value at a time, so
        ' at most one of the two caption blocks runs.
        If km_or_miles = "M" Then
            If Mid(MY_Language, 1, 2) = "Da" Then


                Label9.Text = "Miles-stand ved køb :"
                Label14.Text = "Pris per mile:"
                Label17.Text = "Højeste miles registreret:"
                Label20.Text = "Miles i sæson"
                Label12.Text = "Egne kørte miles:"

            Else

                Label9.Text = "Mileage at purchase:"
                Label14.Text = "Price per mile:"
                Label17.Text = "Highest mile registered:"
                Label20.Text = "Miles this season:"
                Label12.Text = "Own mileage:"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same body as RadioButton1_CheckedChanged, so the captions update whichever button raises the
    ''' event; any change to the caption texts must be made in both handlers to keep them identical.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        key_pressed = "Y"
        If RadioButton1.Checked = True Then km_or_miles = "K"
        If RadioButton2.Checked = True Then km_or_miles = "M"

        If km_or_miles = "K" Then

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

        End If

        If km_or_miles = "M" Then
            If Mid(MY_Language, 1, 2) = "Da" Then

                Label9.Text = "Miles-stand ved køb :"
                Label14.Text = "Pris per mile:"
                Label17.Text = "Højeste miles registreret:"
                Label20.Text = "Miles i sæson"
                Label12.Text = "Egne kørte miles:"

            Else

                Label9.Text = "Mileage at purchase:"
                Label14.Text = "Price per mile:"
                Label17.Text = "Highest mile registered:"
                Label20.Text = "Miles this season:"
                Label12.Text = "Own mileage:"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the picture box behaves exactly like clicking Button1, passing Button1 as sender so
    ''' the handler sees the same sender as a real click.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Button1_Click(Button1, New System.EventArgs())
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub minekm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minekm.TextChanged

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub omkperkm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles omkperkm.TextChanged

    End Sub

    Private Sub personomkst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles personomkst.TextChanged

    End Sub

    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    ''' <summary>
    ''' Date pickers report edits through ValueChanged, and each one only marks the form as changed
    ''' via key_pressed.
    ''' </summary>
    Private Sub forstreg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forstreg.ValueChanged
        key_pressed = "Y"
    End Sub

    Private Sub kobdato_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kobdato.ValueChanged
        key_pressed = "Y"
    End Sub

    Private Sub alertlastdate2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertlastdate2.ValueChanged
        key_pressed = "Y"
    End Sub

    Private Sub alertlastdate1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles alertlastdate1.ValueChanged
        key_pressed = "Y"
    End Sub

    ''' <summary>
    ''' Buttons 6 through 10 all run Button3's click logic with Button3 as sender, so that handler
    ''' cannot tell which of them was pressed.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button3_Click(Button3, New System.EventArgs())
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Button3_Click(Button3, New System.EventArgs())
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Button3_Click(Button3, New System.EventArgs())
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Button3_Click(Button3, New System.EventArgs())
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Button3_Click(Button3, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' The reset to "N" must come after stamform_Load returns: any "Y" set by change events while
    ''' the load ran is cleared, leaving the freshly loaded data marked as unchanged.
    ''' </summary>
    Private Sub GenopfriskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenopfriskToolStripMenuItem.Click
        stamform_Load(Me, New System.EventArgs())
        key_pressed = "N"
    End Sub

    Private Sub SogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SogToolStripMenuItem.Click

        ' ShowDialog blocks this handler until the default searchform instance is closed.
        My.Forms.searchform.ShowDialog()


    End Sub

    Private Sub DataGridView_all_ColumnHeaderCellChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles DataGridView_all.ColumnHeaderCellChanged

    End Sub

    Private Sub DataGridView_all_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles DataGridView_all.SortCompare

    End Sub

    ''' <summary>
    ''' The form is repainted and all six tab pages are shown before print_form opens, and the print
    ''' form stays modal until the user closes it.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Me.Refresh()
        Me.TabPage1.Show()
        Me.TabPage2.Show()
        Me.TabPage3.Show()
        Me.TabPage4.Show()
        Me.TabPage5.Show()
        Me.TabPage6.Show()

        My.Forms.print_form.ShowDialog()


    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
    End Sub

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub maxkm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles maxkm.TextChanged

    End Sub
End Class

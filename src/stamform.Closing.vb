Partial Public Class stamform
    Inherits System.Windows.Forms.Form

    Private Sub check_om_rettet()

        ' Reset on every call so a "FEJL" left from an earlier failed save cannot keep the form
        ' open when nothing has changed since.
        resp_felt = "N/A"
        ' The question is only asked when key_pressed is "Y". Otherwise resp_felt stays "N/A" and
        ' the caller closes the form.
        If key_pressed = "Y" Then
            ' Danish text is used only when MY_Language starts with "Da". Any other value,
            ' including an empty one, gets English.
            If Mid(MY_Language, 1, 2) = "Da" Then
                resp_felt = MsgBox("Du har rettet stamoplysninger ! Vil du gemme disse rettelser ?", MsgBoxStyle.YesNo)
            Else
                resp_felt = MsgBox("You have changed settings for this vehicle ! Will you save these changes ?", MsgBoxStyle.YesNo)
            End If
            ' ----------------------------- DID YOU CHOOSE TO SAVE ------------------------------------
            If resp_felt = vbYes Then '  YES  was clicked - we will save
                ' The save runs through Button3's click handler, which reports failure by setting
                ' error_flag to "Y".
                Call Button3_Click(Button3, New System.EventArgs())
                If error_flag = "Y" Then
                    ' "FEJL" is the only value that makes Button1_Click keep the form open, so a
                    ' failed save does not lose the edits.
                    resp_felt = "FEJL"
                Else
                End If
            Else
                '  YES was not clicked - we will not save
            End If    ' ---- end of user pressed yes/no 
        Else
            '   no need to ask -- nothing changed
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Call check_om_rettet()
        ' Answering No still closes the form, and the unsaved edits are dropped.
        If resp_felt = "FEJL" Then
        Else
            Me.Close()
        End If
    End Sub


    Private Sub stamform_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If event_panel_control = "X" Then
            ' Cleared before the reload, so each "X" triggers just one reload.
            event_panel_control = "0"
            Call stamform_Load(Me, New System.EventArgs())
            ' Set after the reload so the freshly loaded values count as unchanged and do not
            ' trigger the save question.
            key_pressed = "N"
        End If

    End Sub

    Private Sub stamform_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub

    Private Sub stamform_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
    End Sub


    Private Sub stamform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub


End Class

''' <summary>
''' Searches the vehicle's events for a text with search_all and shows one hit at a time together
''' with its event type, date and km. Each press on Search or Next carries on after the previous hit
''' through the shared find_cnt. search_all returns the found text, and the shared find_event and
''' find_attrib supply the rest. A reset, after a miss or a text change, is done by running the Load
''' handler again, which clears find_cnt and the boxes and puts the Search caption back.
''' </summary>
Public Class searchform

    ''' <summary>
    ''' search_all goes on after the hit kept in find_cnt, so 0 starts the search from the top.
    ''' </summary>
    Private Sub searchform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        find_cnt = 0
        If Mid(MY_Language, 1, 2) = "Da" Then
            Label10.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label11.Text = "Søg i køretøjets begivenheder"
            Label1.Text = "Søgetekst :"
            Label2.Text = "Fundet tekst :"
            Label3.Text = "Begivenhed :"
            Label4.Text = "Dato :"
            Label5.Text = "Km-stand :"
            command1.Text = "&Søg"
            command2.Text = "&Luk"
        Else
            Label10.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast for enthusiasts"
            Label11.Text = "Search the events of the vehicle"
            Label1.Text = "Search text :"
            Label2.Text = "Found text :"
            Label3.Text = "Event :"
            Label4.Text = "Date :"
            Label5.Text = "Mileage :"
            command1.Text = "&Search"
            command2.Text = "&Close"
        End If
        found_text.Text = ""
        found_type.Text = ""
        found_date.Text = ""
        found_km.Text = ""
    End Sub

    Private Sub search_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles search_text.TextChanged
        ' A new search text must start from the top, and the button caption goes from Next back to
        ' Search.
        Call searchform_Load(Me, New System.EventArgs())
    End Sub

    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        Dim result As String

        ' A blank or spaces-only text is refused before search_all runs.
        If LTrim(RTrim(search_text.Text)) = "" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du skal indtaste en tekst at søge efter")
            Else
                MsgBox("You have to type in a text to search for")
            End If
            Exit Sub
        End If

        result = search_all("/ROOT/EVENT", search_text.Text)
        ' "?" means no (more) hits. find_cnt goes back to 0 so the next press starts from the top.
        If result = "?" Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Teksten blev ikke fundet (flere gange)")
            Else
                MsgBox("The text was not found (any more)")
            End If
            Call searchform_Load(Me, New System.EventArgs())
            Exit Sub
        End If

        ' find_attrib is the event's key: type-dd-mm-yyyy km.
        found_text.Text = result
        found_type.Text = Event_Translate(find_event, "FRAXML")
        ' The date is the 10 characters after the first "-" and the km is everything after the
        ' first space. "TYPE-dd-MM-yyyy 5000" gives "dd-MM-yyyy" and "5000".
        found_date.Text = Mid(find_attrib, InStr(find_attrib, "-") + 1, 10)
        found_km.Text = Mid(find_attrib, InStr(find_attrib, " ") + 1)
        If Mid(MY_Language, 1, 2) = "Da" Then
            ' The caption stays Next until a miss or a text change runs Load again.
            command1.Text = "&Næste"
        Else
            command1.Text = "&Next"
        End If
    End Sub

    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Drives the vehicle record form through the main window: saving its basic fields to the vehicle
''' file and reading them back, asking to save on close, reloading on refresh, and deleting the
''' vehicle. Each test writes a fresh setup and vehicle, opens the record with Program.Open and does
''' its work in that step. Meanwhile Ui's timer answers the message boxes and collects their texts.
''' </summary>
Public Class StamformTests
    <Fact>
    Public Sub SaveWritesTheFieldsAndAReopenShowsThem()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG", {"LOG", "15-06-2026", "52300", "120", "oil change"}, {"REPAIR", "20-06-2026", "52400", "0", "gone"})
                   Dim vehicle = Path.Combine(data, "MG.xml")
                   ' Removes the repair's PRICE and TEXT, so the record must load an event without
                   ' them; the reopened grid shows an empty text and a price of 0.00.
                   File.WriteAllText(vehicle, File.ReadAllText(vehicle).Replace("<PRICE>0</PRICE><TEXT>gone</TEXT>", ""))
                   Dim main = Program.Start()
                   Program.Open(main, Sub(record)
                                  record.markmodel.Text = "MGB GT"
                                  record.Regno.Text = "AB 12 345"
                                  record.welcome1.Text = "car.jpg"
                                  ' Closes the next shown form whose Name is empty; the test
                                  ' expects the clicks below to open one, and Ui.Run times out on
                                  ' a dialog left open.
                                  Ui.OnShown("", Sub(dialog) dialog.Close())
                                  record.Button2.PerformClick()
                                  record.Button3.PerformClick()
                                  record.Button1.PerformClick()
                              End Sub)
                   Dim xml = File.ReadAllText(Path.Combine(data, "MG.xml"))
                   Assert.Contains("<MARK_MODEL>MGB GT</MARK_MODEL>", xml)
                   Assert.Contains("<REGNO>AB 12 345</REGNO>", xml)
                   Assert.Contains("<WELCOME>car.jpg</WELCOME>", xml)
                   ' One message only: closing after the save does not ask to save again.
                   Assert.Equal({"Basic information has been updated"}, Ui.Messages)
                   Dim seen As String = Nothing
                   Program.Open(main, Sub(record)
                                  seen = record.markmodel.Text & "|" & record.Regno.Text & "|" & record.DataGridView_log.Rows.Count & "|" & record.DataGridView_rep.Rows(0).Cells(2).FormattedValue & "|" & record.DataGridView_rep.Rows(0).Cells(3).FormattedValue
                                  record.Button1.PerformClick()
                              End Sub)
                   Assert.Equal("MGB GT|AB 12 345|1||0.00", seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseWithChangesAsksToSaveAndRefreshReloads()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG")
                   Dim main = Program.Start()
                   Dim refreshed As String = Nothing
                   Program.Open(main, Sub(record)
                                  record.markmodel.Text = "changed"
                                  ' Refresh reloads the file, so the changed model reads Morris
                                  ' again.
                                  Ui.Raise(record, "GenopfriskToolStripMenuItem_Click")
                                  refreshed = record.markmodel.Text
                                  record.Regno.Text = "XY 1"
                                  ' Answers No to the save question that Button1 asks, so the
                                  ' Regno change is never written.
                                  Ui.Answer("No")
                                  record.Button1.PerformClick()
                              End Sub)
                   Assert.Equal("Morris", refreshed)
                   Assert.Equal({"You have changed settings for this vehicle ! Will you save these changes ?"}, Ui.Messages)
                   Assert.DoesNotContain("XY 1", File.ReadAllText(Path.Combine(data, "MG.xml")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndTheListEntry()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG")
                   Dim main = Program.Start()
                   Program.Open(main, Sub(record)
                                  Ui.Answer("Yes")
                                  record.Button4.PerformClick()
                              End Sub)
                   ' Raised by hand so the main window rereads its list after the delete.
                   Ui.Raise(main, "Form1_Activated")
                   Assert.False(File.Exists(Path.Combine(data, "MG.xml")))
                   Assert.Empty(main.File1.Items)
                   ' Messages(0) is the question answered Yes; the report of the delete comes
                   ' second.
                   Assert.Equal("Vehicle has been deleted !", Ui.Messages(1))
               End Sub)
    End Sub
End Class

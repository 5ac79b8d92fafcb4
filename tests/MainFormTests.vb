''' <summary>
''' Starts the main window through Program.Start and checks first-run setup, the switch to Danish
''' and another data folder, adding vehicles, picture lookup on a click, opening the record on a
''' double-click, the menus, exiting and the licence-key check. Each test prepares the setup file
''' and vehicle files with Program.Setup and Program.Vehicle before calling Start. A file written
''' after Start only shows once the list is refreshed, as the menu test demonstrates. Ui.Messages
''' holds the message-box texts, which are checked in order. ExitEndsTheProgram instead runs a
''' separate process with Program.Launch and sends it keystrokes.
''' </summary>
Public Class MainFormTests
    <Fact>
    Public Sub FirstRunWritesDemoSetupAndShowsTheMainWindow()
        Ui.Run(Sub()
                   ' Deleting the setup file forces the first-run path, where the setup form is
                   ' shown.
                   File.Delete(Program.SetupFile)
                   Ui.OnShown("setupform", Sub(f)
                                               Dim setup = DirectCast(f, setupform)
                                               setup.List1.SelectedIndex = 0
                                               ' Picks the first entry of List1 and saves the setup
                                               ' with command2.
                                               setup.command2.PerformClick()
                                           End Sub)
                   Dim main = Program.Start()
                   ' The checks wait until setupform is no longer visible, so the setup file has
                   ' been written.
                   Ui.Until(Function() Not Ui.Forms.setupform.Visible)
                   Ui.Raise(main, "Form1_Activated")
                   Assert.Contains("SetUp has not been done yet", Ui.Messages(0))
                   Assert.Contains("Setup information is saved !", Ui.Messages)
                   Assert.Contains("<LICENSEKEY>DEMO</LICENSEKEY>", File.ReadAllText(Program.SetupFile))
                   Assert.Equal("DEMO", main.Label6.Text)
                   ' A fresh setup has no vehicles, so File1 is empty.
                   Assert.Equal(0, main.File1.Items.Count)
               End Sub)
        ' A second start with the saved file must show neither setupform nor any message.
        Ui.Run(Sub()
                   Program.Start()
                   Assert.False(Ui.Forms.setupform.Visible)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub SetupSwitchesToDanishAndAnotherDataFolder()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   ' A 20-pixel-wide picture in the data folder; its width is checked later
                   ' through the setup preview.
                   Diagnostics.Process.Start("convert", "-size 20x10 xc:blue """ & Path.Combine(data, "example.jpg") & """").WaitForExit()
                   Dim other = Program.DataFolder()
                   Program.Vehicle(other, "MG")
                   Dim main = Program.Start()
                   Dim preview As Drawing.Image = Nothing
                   Ui.OnShown("setupform", Sub(f)
                                               Dim setup = DirectCast(f, setupform)
                                               preview = setup.PictureBox1.Image
                                               ' Any dialog opened by Button1 is closed at once;
                                               ' the preview image is taken before Button1 is
                                               ' pressed.
                                               Ui.OnShown("", Sub(dialog) dialog.Close())
                                               setup.Button1.PerformClick()
                                               ' Index 1 of List1 is the entry saved as
                                               ' Dansk/Danish, and TextBox1 points at the other
                                               ' folder, which holds MG.
                                               setup.List1.SelectedIndex = 1
                                               setup.TextBox1.Text = other
                                               setup.command2.PerformClick()
                                           End Sub)
                   Ui.Raise(main, "SetupToolStripMenuItem_Click")
                   ' Form1_Activated is raised after setup, so File1 lists the vehicles of the new
                   ' folder.
                   Ui.Raise(main, "Form1_Activated")
                   Dim saved = File.ReadAllText(Program.SetupFile)
                   Assert.Contains("<LANGUAGE>Dansk/Danish</LANGUAGE>", saved)
                   Assert.Contains("<DATAFOLDER>" & other & "</DATAFOLDER>", saved)
                   Assert.Contains("<WELCOME>example.jpg</WELCOME>", saved)
                   Assert.Equal(20, preview.Width)
                   ' The first message is the Danish notice about the changed data path, and
                   ' Command3's caption switches to &Opret.
                   Assert.Contains("Du har ændret stien til dine datafiler", Ui.Messages(0))
                   Assert.Equal("&Opret", main.Command3.Text)
                   Assert.Equal({"MG"}, main.File1.Items.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub AddVehicleCreatesItsFileAndRefusesEmptyAndExistingNames()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Dim main = Program.Start()
                   ' The name is upper-cased for both file and list, so 'Morris minor' becomes
                   ' MORRIS MINOR.xml.
                   main.Text1.Text = "Morris minor"
                   main.Command3.PerformClick()
                   Dim xml = File.ReadAllText(Path.Combine(data, "MORRIS MINOR.xml"))
                   ' Line breaks and double spaces are removed before matching, so the check does
                   ' not depend on the XML indentation.
                   Assert.Contains("<EVENT EVENTID=""STAM""><EVENTTYPE STAMP=""STAM"" /><INTERNALSTAMP>", xml.Replace(vbCrLf, "").Replace(vbLf, "").Replace("  ", ""))
                   Assert.Equal({"MORRIS MINOR"}, main.File1.Items.Cast(Of String)())
                   ' A name of two spaces counts as no name and gives the 'Type in the name'
                   ' message.
                   main.Text1.Text = "  "
                   main.Command3.PerformClick()
                   ' The existing-name check ignores case, so 'morris MINOR' is refused.
                   main.Text1.Text = "morris MINOR"
                   main.Command3.PerformClick()
                   ' MG.xml holds broken XML; adding MG must still be refused and the file left
                   ' exactly as written.
                   File.WriteAllText(Path.Combine(data, "MG.xml"), "<ROOT><EVENT")
                   main.Text1.Text = "MG"
                   main.Command3.PerformClick()
                   Assert.Equal({"Vehicle has been added !" & vbCr & "To start working at it, double-click at it in the list above !",
                                 "Type in the name of the new vehicle", "Vehicle exists - You can not add it !!", "Vehicle exists - You can not add it !!"}, Ui.Messages)
                   ' File1 still holds a single item after the refused adds.
                   Assert.Single(main.File1.Items)
                   Assert.Equal("<ROOT><EVENT", File.ReadAllText(Path.Combine(data, "MG.xml")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickLooksUpThePictureAndDoubleClickOpensTheRecord()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG", {"LOG", "15-06-2026", "52300", "120", "oil change"}, {"REPAIR", "20-06-2026", "52400", "80", "brakes"})
                   Dim vehicle = Path.Combine(data, "MG.xml")
                   ' Inserts a WELCOME element naming car.jpg just before MARK_MODEL, so the
                   ' vehicle has a picture to show.
                   File.WriteAllText(vehicle, File.ReadAllText(vehicle).Replace("<MARK_MODEL>", "<WELCOME>car.jpg</WELCOME><MARK_MODEL>"))
                   Diagnostics.Process.Start("convert", "-size 40x30 xc:green """ & Path.Combine(data, "car.jpg") & """").WaitForExit()
                   Dim main = Program.Start()
                   main.File1.SelectedIndex = 0
                   Ui.Raise(main, "File1_Click")
                   ' File1_Click sets VehichleNameX to the chosen vehicle and loads the 40-pixel
                   ' picture without any message.
                   Assert.Equal("MG", VehichleNameX)
                   Assert.Equal(40, main.PictureBox1.Image.Width)
                   Assert.Empty(Ui.Messages)
                   Dim seen As String = Nothing
                   Ui.OnShown("stamform", Sub(f)
                                              Dim record = DirectCast(f, stamform)
                                              seen = record.markmodel.Text & "|" & record.DataGridView_all.Rows.Count & "|" & record.DataGridView_log.Rows.Count & "|" & Val(record.mineomkst.Text)
                                              f.Close()
                                          End Sub)
                   Ui.Raise(main, "File1_DoubleClick")
                   ' Morris is the MARK_MODEL that Program.Vehicle writes; there are 2 events, 1
                   ' of them LOG, and the cost of 200 is 120 + 80.
                   Assert.Equal("Morris|2|1|200", seen)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClickShowsAPictureGivenAsAFullPathOutsideTheDataFolder()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Program.Vehicle(data, "MG")
                   ' The picture sits in a second folder and its full path is stored in WELCOME,
                   ' so the lookup has to accept an absolute path as well as a plain name.
                   Dim picture = Path.Combine(Program.DataFolder(), "car.jpg")
                   Dim vehicle = Path.Combine(data, "MG.xml")
                   File.WriteAllText(vehicle, File.ReadAllText(vehicle).Replace("<MARK_MODEL>", "<WELCOME>" & picture & "</WELCOME><MARK_MODEL>"))
                   Diagnostics.Process.Start("convert", "-size 30x20 xc:red """ & picture & """").WaitForExit()
                   Dim main = Program.Start()
                   main.File1.SelectedIndex = 0
                   Ui.Raise(main, "File1_Click")
                   Assert.Equal(30, main.PictureBox1.Image.Width)
               End Sub)
    End Sub

    <Fact>
    Public Sub MenusBrowseRefreshRequirementsAndFuture()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   Dim main = Program.Start()
                   ' JAGUAR is written after Start, so it only appears once the refresh menu item
                   ' is raised.
                   Program.Vehicle(data, "JAGUAR")
                   Ui.Raise(main, "GenopfriskToolStripMenuItem_Click")
                   Assert.Equal({"JAGUAR"}, main.File1.Items.Cast(Of String)())
                   Dim other = Program.DataFolder()
                   Program.Vehicle(other, "MG")
                   ' The folder dialog opened by Button2 is answered with the other folder, which
                   ' holds only MG.
                   Ui.OnShown("", Sub(f) Ui.Choose(f, other))
                   main.Button2.PerformClick()
                   Assert.Equal({"MG"}, main.File1.Items.Cast(Of String)())
                   Ui.Raise(main, "demandsToolStripMenuItem_Click")
                   Ui.Raise(main, "FutureToolStripMenuItem_Click")
                   Assert.StartsWith("This system does not require many resources", Ui.Messages(0))
                   Assert.StartsWith("Currently I am considering to make", Ui.Messages(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Program.Setup("English/US", "DEMO")
        Using run = Program.Launch()
            Dim ended = False
            ' Sends Alt+E up to five times and waits 2 seconds after each, which gives the program
            ' about ten seconds to exit.
            For attempt = 1 To 5
                Program.Keys(run, "alt+e")
                ended = run.WaitForExit(2000)
                If ended Then Exit For
            Next
            ' A process that never ended is killed, so it does not outlive the test; the assertion
            ' still fails.
            If Not ended Then run.Kill()
            Assert.True(ended)
        End Using
    End Sub

    <Fact>
    Public Sub WrongLicenceKeyShowsIllegalCopyAndOpensNothing()
        Ui.Run(Sub()
                   ' Licence key 1234 with that user name does not pass the check, so the program
                   ' runs as an illegal copy.
                   Dim data = Program.Setup("English/US", "1234", "Fred")
                   Program.Vehicle(data, "MG")
                   Dim main = Program.Start()
                   Assert.Equal(" Illegal copy ", main.Label6.Text)
                   Assert.Equal("Dette er en illegal kopi/This is an illegal copy", Ui.Messages(0))
                   ' Four messages appear in all, the first being the two-language illegal-copy
                   ' notice.
                   Assert.Equal(4, Ui.Messages.Count)
                   main.File1.SelectedIndex = 0
                   Ui.Raise(main, "File1_DoubleClick")
                   ' The double-click must not open the record.
                   Assert.False(Ui.Forms.stamform.Visible)
               End Sub)
    End Sub
End Class

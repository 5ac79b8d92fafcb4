' Runs the main window of a vehicle logbook: on load it reads setup.xxml beside the executable for
' language, licensee, data folder and welcome picture, lists the .xml vehicle files in the data
' folder, sets captions and tooltips in Danish or English, and checks the license key and the demo
' age. Shared module state such as xmldoc, odoc, MY_folder, MY_Language and demo_age_system
' carries these results to the click handlers, which create vehicle files, preview a vehicle's
' picture on single click and open stamform on double click. Label6's text doubles as the license
' state that File1_DoubleClick tests. Form1_Load runs again through the Refresh menu item or when
' Activated finds main_panel_control set to "X".
Imports MSXML2

Public Class MainForm

    ''' <summary>
    ''' "Y" once Form1_Load has loaded the setup file and found a Danish or English language; "N"
    ''' otherwise. The illegal-copy warnings in Form1_Load and the setup prompt in Form1_Shown both
    ''' read it.
    ''' </summary>
    Private setup_ok As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The flag is reset to "0" before reloading, so the next Activated event does not reload
        ' again unless the flag is set to "X" once more.
        If main_panel_control = "X" Then
            main_panel_control = "0"
            Call Form1_Load(Me, New System.EventArgs())
        End If
    End Sub

    Private Sub Form1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim setupfile As String
        Dim FL As String
        Dim Lic As Double
        Dim TL As Double
        Dim WE As String
        Dim WEB As String
        Dim screen_width As Integer
        Dim newn As String
        Dim screen_height As Integer
        ' Every reload resets max_urls and forgets the setup picture path, so both are rebuilt
        ' from the setup file on each pass.
        max_urls = 500
        MY_setuppict = ""
        File1.Refresh()
        ' The setup document lives beside the executable, independent of the data folder it names.
        setupfile = My.Application.Info.DirectoryPath & "\setup.xxml"
        Call ReleaseObjects()
        xmldoc = New MSXML2.DOMDocument
        xmldoc.resolveExternals = False
        setup_ok = "Y"
        ' The FindNodeText lookups below run after xmldoc has loaded setup.xxml; if loading fails,
        ' everything up to the Else is skipped and setup_ok becomes "N".
        If xmldoc.load(setupfile) = True Then
            MY_Language = FindNodeText("/ROOT/EVENT", "STAM", "LANGUAGE", "?")
            WE = FindNodeText("/ROOT/EVENT", "STAM", "WELCOME", "?")
            Label6.Text = FindNodeText("/ROOT/EVENT", "STAM", "LICENSENAME", "?")
            MY_folder = FindNodeText("/ROOT/EVENT", "STAM", "DATAFOLDER", "?")
            ' A blank or all-space DATAFOLDER falls back to the program directory, so MY_folder is
            ' never empty after a successful load.
            If LTrim(RTrim(MY_folder)) = "" Then
                MY_folder = My.Application.Info.DirectoryPath
            End If
            MY_licensename = Label6.Text
            ' Val keeps only a leading number, so a key such as "DEMO" becomes 0 here while
            ' MY_licenseKey keeps the text, upper-cased.
            Lic = Val(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?"))
            MY_licenseKey = UCase(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?"))
            ' A WELCOME name without a backslash or slash is taken relative to the data folder; otherwise
            ' it is used as a full path.
            If InStr(WE, "\") = 0 And InStr(WE, "/") = 0 Then
                newn = MY_folder & "\" & WE
            Else
                newn = WE
            End If
            ' Dir returns an empty string when the picture file does not exist, which selects the
            ' branch that clears the picture.
            MyFile = Dir(newn)
            ' If reading or decoding the picture fails, control jumps to the listing step, leaving
            ' whatever picture was shown before.
            On Error GoTo whatever
            If MyFile <> "" Then
                ' Reading the bytes first closes the file at once, so the picture file is not kept
                ' open while the image is displayed.
                PictureBox1.Image = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(newn)))
                ' Remembered so File1_Click can fall back to this picture for vehicles without
                ' their own.
                MY_setuppict = newn
            Else
                If PictureBox1.Image IsNot Nothing Then
                    PictureBox1.Image.Dispose()
                    PictureBox1.Image = Nothing
                    MY_setuppict = ""
                End If
            End If
whatever:
            File1.Items.Clear()
            ' Dir with a pattern starts the search and each Dir() call without arguments returns
            ' the next match, ending with an empty string.
            FL = Dir(MY_folder & "\*.xml")
            Do While Len(FL) > 0
                ' The last four characters are compared upper-cased; for "CAR.xml" (length 7) Mid
                ' starts at 4 and yields ".xml", so "CAR" is added to the list.
                If UCase(Mid(FL, Len(FL) - 3, 4)) = ".XML" Then
                    File1.Items.Add(Mid(FL, 1, Len(FL) - 4))
                Else
                End If
                FL = Dir()
            Loop
            ' The comparison is case-sensitive on the first two characters, so only values
            ' starting with "Da" or "En" count as set; anything else marks setup as incomplete and
            ' offers the setup dialog.
            If Mid(MY_Language, 1, 2) <> "Da" And Mid(MY_Language, 1, 2) <> "En" Then
                setup_ok = "N"
                WEB = MsgBox("Du mangler at sætte sproget under menuen 'Opsætning'. Det skal du gøre nu !" & vbCr & vbCr & "You have to set the language in 'SETUP' !. You will be guided into it now", MsgBoxStyle.YesNo)
                If WEB = vbYes Then
                    setupform.ShowDialog()
                    setupform.Activate()
                End If
            End If
        Else
            setup_ok = "N"
        End If
        ' This branch compares upper-cased, so any casing of "da" picks the Danish texts; every
        ' other language falls to English.
        If Mid(UCase(MY_Language), 1, 2) = "DA" Then
            ToolTip1.SetToolTip(Label1, "Her kan et nyt køretøj oprettes. Indtast navn på køretøjet")
            ToolTip1.SetToolTip(Text1, ToolTip1.GetToolTip(Label1))

            ToolTip1.SetToolTip(Label4, "Vælg et exsisterende køretøj ved at klikke på det i listen")
            ToolTip1.SetToolTip(File1, ToolTip1.GetToolTip(Label4))
            ' Tooltips on paired controls copy the first control's tooltip, so editing the text on
            ' Label1, Label3, Label4, Label5 or udigen updates its partner too.
            ToolTip1.SetToolTip(Command3, "Klik her for at tilføje et nyt køretøj med navnet fra feltet ovenfor")
            ToolTip1.SetToolTip(Label3, "Henvendelse til denne email-adresse ved spørgsmål, kommentarer eller ønsker")
            ToolTip1.SetToolTip(Label9, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(TextBox1, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(udigen, "Klik her for at forlade systemet.")
            ToolTip1.SetToolTip(PictureBox2, ToolTip1.GetToolTip(udigen))
            ToolTip1.SetToolTip(Label5, "Her er licensoplysninger fra setup-vinduet")
            ToolTip1.SetToolTip(Label6, ToolTip1.GetToolTip(Label5))

            Label1.Text = "Eller du kan oprette et nyt køretøj ved at indtaste et navn og klikke på Opret-knappen :"
            Label4.Text = "Du kan enten vælge et eksisterende køretøj ved at dobbelt-klikke på det i listen. Enkelt-klik vil vise det billede, der er lagt ind på de enkelte køretøjer:"
            Label3.Text = "Skrevet af Jens Holm 2006"
            TextBox1.Text = MY_email
            Label2.Text = "KlassikerLog"
            Label7.Text = "En elektronisk kørebog designet til klassiske køretøjer ."
            Label5.Text = "Denne kopi er licenceret til :"
            Command3.Text = "&Opret"
            udigen.Text = "&Afslut"
            HelpToolStripMenuItem.Text = "&Hjælp"
            ExitToolStripMenuItem.Text = "&Afslut"
            SetupToolStripMenuItem.Text = "&Opsætning"
            VisDokToolStripMenuItem.Text = "&Vis hjælp"
            OmToolStripMenuItem.Text = "&Om programmet"
            FutureToolStripMenuItem.Text = "Om fremtiden"
            demandsToolStripMenuItem.Text = "&Systemkrav"
            GenopfriskToolStripMenuItem.Text = "&Genopfrisk"

            Text = "Clas.Log Main"
            ' Captions of the other forms are set here, so they follow the language chosen at
            ' startup and on every reload.
            DetailForm.Text = "Detaljer"
            EventForm.Text = "Begivenheder"
            omform.Text = "Om Clas.Log"
            searchform.Text = "Søg"
            setupform.Text = "Opsætn"
            stamform.Text = "Stamopl"
            urlform.Text = "Billeder"
            Button2.Text = "Gennemse"
            Label8.Text = "Placering af data :"
            ToolTip1.SetToolTip(Label8, "Her kan du midlertidigt pege på en placering for data-filer !")
            ToolTip1.SetToolTip(Button2, "Klik her for at sætte sti vha Windows")
        Else
            ToolTip1.SetToolTip(Label1, "Here you can create a file to contain information about a new vehicle. Type in the name of the vehicle")
            ToolTip1.SetToolTip(Text1, ToolTip1.GetToolTip(Label1))

            ToolTip1.SetToolTip(Label4, "Pick an existing vehicle by double-clicking it in the list.")
            ToolTip1.SetToolTip(File1, ToolTip1.GetToolTip(Label4))
            ToolTip1.SetToolTip(Command3, "Click here to add a new vehicle with the name from the field above")
            ToolTip1.SetToolTip(Label3, "Contact this address with questions, comments or wishes")
            ToolTip1.SetToolTip(Label9, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(TextBox1, ToolTip1.GetToolTip(Label3))
            ToolTip1.SetToolTip(udigen, "Click here to exit the system.")
            ToolTip1.SetToolTip(Label5, "Here is the licensinformation from the setup-panel")
            ToolTip1.SetToolTip(PictureBox2, ToolTip1.GetToolTip(udigen))
            ToolTip1.SetToolTip(Label6, ToolTip1.GetToolTip(Label5))

            Label1.Text = "Or you can add a new vehicle by typing in the desired name and clicking on the ADD-button :"
            Label4.Text = "You can choose an existing vehicle by double-clicking in the list. Single-click will display the picture added under the vehicles."
            Command3.Text = "&Add"
            udigen.Text = "&Exit program"
            Label3.Text = "Written by Jens Holm 2006"
            TextBox1.Text = MY_email
            Label2.Text = "ClassicVehicleLog"
            Label7.Text = "An electronic logbook written by an enthusiast for enthusiasts"
            Label5.Text = "This program is licensed to :"
            HelpToolStripMenuItem.Text = "Help"
            ExitToolStripMenuItem.Text = "&Exit program"
            SetupToolStripMenuItem.Text = "&Setup"
            VisDokToolStripMenuItem.Text = "Sho&w helptext"
            OmToolStripMenuItem.Text = "&About ClassicCarLog"
            FutureToolStripMenuItem.Text = "The future"
            demandsToolStripMenuItem.Text = "System &Requirements"
            GenopfriskToolStripMenuItem.Text = "&Refresh"

            Text = "Clas.Log Main"
            DetailForm.Text = "Details"
            EventForm.Text = "Events"
            omform.Text = "About Clas.Log"
            searchform.Text = "Search"
            setupform.Text = "Setup"
            stamform.Text = "Basic info"
            urlform.Text = "Pictures"
            ToolTip1.SetToolTip(Label8, "Here you can (temporarily) point to a data-path  !")
            Button2.Text = "Browse"
            Label8.Text = "Path for data :"
            ToolTip1.SetToolTip(Button2, "Click here to set a path by Windows Explorer")
        End If
        LinkLabel1.Text = MY_homepage
        TL = 0
        ' TL sums the character codes of the licensee name; for the name "AB" it is 65 + 66 = 131,
        ' so the matching key is 262.
        For n = 1 To Len(Label6.Text)
            TL = TL + Asc(Mid(Label6.Text, n, 1))
        Next
        ' A key that differs from twice the sum, or an empty licensee name, turns the label into
        ' the literal " Illegal copy ", which File1_DoubleClick compares against exactly.
        If Lic <> (TL * 2) Or Len(Label6.Text) = 0 Then
            Label6.Text = " Illegal copy "
            MY_licenseKey = "ILLEGAL"
        End If
        ' Runs after the check above, so a BETA or DEMO key overrides the illegal marking by
        ' restoring the name and key text.
        If UCase(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?")) = "BETA" Or UCase(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?")) = "DEMO" Then
            Label6.Text = MY_licensename
            MY_licenseKey = UCase(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?"))
        End If
        ' The KALKULE key shows the computed value TL * 2 in a message box.
        If UCase(FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?")) = "KALKULE" Then
            MsgBox((TL * 2))
        End If
        ' A key value of 4711 replaces the licensee label with the computed value; as the label
        ' then no longer reads " Illegal copy ", the warnings below are skipped and double-click
        ' opening is allowed.
        If Lic = 4711 Then
            Label6.Text = TL * 2
        End If
        ' The warnings appear only when setup loaded and the language is set, so a missing setup
        ' leads to the setup prompts instead.
        If Label6.Text = " Illegal copy " And setup_ok = "Y" Then
            MsgBox("Dette er en illegal kopi/This is an illegal copy")
            MsgBox("Du kan gå ind i opsætning og sætte licensnøgle/You can enter SETUP to type in licensekey")
            MsgBox("Al anden funktionalitet er blokeret/All other functionality is disabled")
            MsgBox("Husk at du kan indtaste DEMO som licensnøgle for at afprøve programmet/Remember you can use licensekey DEMO to verify")
        End If
        ' The result is kept in shared state; File1_DoubleClick compares it with licens_limit_3
        ' before opening a vehicle.
        demo_age_system = handl_reg_key()
        If demo_age_system > licens_limit_3 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("DEMO periode udløbet.")
                MsgBox("Derfor er al funktionalitet blokeret")
                MsgBox("Programmet kan købes på " & MY_homepage)
            Else
                MsgBox("DEMO expired.")
                MsgBox("Therefore all functionality has been disabled")
                MsgBox("The program can be bought at " & MY_homepage)
            End If
        End If
        ' A value of -1 from handl_reg_key is reported as a problem with the Windows registry
        ' entries.
        If demo_age_system = -1 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Der er et problem med installationens registreringer i Windows.")
                MsgBox("Derfor er al funktionalitet blokeret")
                MsgBox("Kontakt " & MY_email)
            Else
                MsgBox("There is a problem with the installation in windows registration database.")
                MsgBox("Therefore all functionality has been disabled")
                MsgBox("Contact " & MY_email)
            End If
        End If
        ' A value equal to licens_limit_3 gets neither this countdown nor the expiry message
        ' above, and File1_DoubleClick still accepts it.
        If demo_age_system >= licens_limit_1 And demo_age_system < licens_limit_3 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("Du har kørt programmet i " & demo_age_system & " ud af " & licens_limit_3 & " dage !")
                MsgBox("Programmet kan købes på " & MY_homepage)
            Else
                MsgBox("You have been using this program in " & demo_age_system & " out of " & licens_limit_3 & " days !")
                MsgBox("The program can be bought at " & MY_homepage)
            End If
        End If
        ' The screen must be at least 1024*768.
        screen_height = My.Computer.Screen.Bounds.Height
        screen_width = My.Computer.Screen.Bounds.Width
        ' The resolution check only warns; loading carries on either way.
        If screen_height < 768 Or screen_width < 1024 Then
            If Mid(MY_Language, 1, 2) = "Da" Then
                MsgBox("skærmopløsning skal være mindst 1024*768. Din er sat til : " & screen_width & "*" & screen_height)
            Else
                MsgBox("screenresolution has to be at least 1024*768. Yours are only set to : " & screen_width & "*" & screen_height)
            End If
        End If
        Me.Refresh()
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Dim FF As String
        ' The name is upper-cased before use, so the file name and the list entry are both
        ' upper-case.
        Text1.Text = UCase(Text1.Text)
        ' A name made only of spaces counts as empty.
        If LTrim(RTrim(Text1.Text)) = "" Then
            If Mid(UCase(MY_Language), 1, 2) = "DA" Then
                MsgBox("Indtast navnet for det nye køretøj")
            Else
                MsgBox("Type in the name of the new vehicle")
            End If
            Text1.Focus()
        Else
            XMLOUTPATH = MY_folder & "\" & Text1.Text & ".xml"
            Call ReleaseObjects()
            odoc = New MSXML2.DOMDocument
            ' A file that loads, or one that is there but does not load, already exists.
            If odoc.load(XMLOUTPATH) = True Or IO.File.Exists(XMLOUTPATH) Then
                If Mid(UCase(MY_Language), 1, 2) = "DA" Then
                    MsgBox("Køretøj eksisterer allerede- kan ikke oprettes")
                Else
                    MsgBox("Vehicle exists - You can not add it !!")
                End If
                Text1.Focus()
            Else
                Call ReleaseObjects()
                ' The new file is built in the shared xmldoc from an empty ROOT element, then gets
                ' an EVENT node of type STAM through insertnewnode before the stamp is added.
                xmldoc = CreateObject("MSXML2.DOMDocument.3.0", "")
                xmldoc.loadXML("<?xml version='1.0'?><ROOT></ROOT>")
                Call insertnewnode("EVENT", "EVENTTYPE", "EVENTID", "STAM", "STAMP", "STAM")
                ' The date as yyyyMMdd is turned into a number, multiplied by 47114710 and divided
                ' by 5; the Double result is rounded back into a Long.
                FF = Format(Now(), "yyyyMMdd")
                Dim F As Long
                F = Val(FF)
                F = (F * 47114710) / 5
                ' Str gives a positive number a leading space, so the stored INTERNALSTAMP text
                ' starts with a space.
                FF = Str(F)
                Call InsertNewSub("/ROOT/EVENT", "STAM", "INTERNALSTAMP", "", "", FF)
                xmldoc.save(XMLOUTPATH)
                ' The list entry is added directly rather than by rescanning the folder.
                File1.Items.Add(Text1.Text)
                Text1.Text = ""
                File1.Refresh()
                If Mid(MY_Language, 1, 2) = "Da" Then
                    MsgBox("Køretøj er nu oprettet !" & vbCr & "For at starte med at arbejde på det, skal du dobbeltklikke på det i listen foroven !")
                Else
                    MsgBox("Vehicle has been added !" & vbCr & "To start working at it, double-click at it in the list above !")
                End If
            End If
        End If

    End Sub

    Private Sub MainForm_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim M As Boolean
        Dim setupfile As String
        setupfile = My.Application.Info.DirectoryPath & "\setup.xxml"
        Call ReleaseObjects()
        xmldoc = New MSXML2.DOMDocument
        xmldoc.resolveExternals = False
        ' Loaded again here because Shown fires after Load; a missing or unreadable setup file
        ' opens the setup dialog modally.
        M = xmldoc.load(setupfile)
        If M = True Then
        Else
            MsgBox("Der er ikke foretaget opsætning af systemet. Det skal du gøre nu" & vbCr & "SetUp has not been done yet. You will be guided into it now")
            setupform.ShowDialog()
        End If
        ' M receives the result of the comparison, so it is True when Form1_Load flagged setup as
        ' incomplete.
        M = setup_ok = "N"
        If M = True Then
            setupform.Activate()
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    ''' <summary>
    ''' End stops the whole application immediately; the menu item and PictureBox2 route here too.
    ''' </summary>
    Private Sub udigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udigen.Click
        End
    End Sub

    Private Sub SetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem.Click
        setupform.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        udigen_Click(udigen, New System.EventArgs())

    End Sub

    Private Sub demandsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles demandsToolStripMenuItem.Click
        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Systemet kræver ikke særlig mange resourcer : " & vbCr & "Windows XP (virker måske også på lavere versioner ??)" & vbCr & "Skærmopløsning mindst 1024*768")
        Else
            MsgBox("This system does not require many resources : " & vbCr & "Windows XP (it might work with older versions ??)" & vbCr & "Screen-resolution at least 1024*768")
        End If
    End Sub


    Private Sub File1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1.Click
        ' When nothing is selected, SelectedItem is Nothing and concatenates as an empty string,
        ' so the path ends in "\.xml", fails to load and reports an unknown vehicle.
        Dim P As String = MY_folder & "\" & File1.SelectedItem & ".xml"

        ' The shared xmldoc is replaced by the clicked vehicle's document, so later FindNodeText
        ' lookups read that vehicle, not the setup file.
        Call ReleaseObjects()

        xmldoc = New MSXML2.DOMDocument
        xmldoc.resolveExternals = False
        If xmldoc.load(P) = True Then
            VehichleName = File1.SelectedItem & ".xml"
            ' VehichleNameX is the file name with the four-character ".xml" suffix removed.
            VehichleNameX = Mid(VehichleName, 1, Len(VehichleName) - 4)
            Dim NPicFile As String
            MyFile = ""
            NPicFile = FindNodeText("/ROOT/EVENT", "STAM", "WELCOME", "?")
            ' The same relative-path rule as in Form1_Load, except that an empty WELCOME stays
            ' empty instead of becoming the folder path.
            If InStr(NPicFile, "\") = 0 And InStr(NPicFile, "/") = 0 And Len(NPicFile) > 0 Then
                NPicFile = MY_folder & "\" & NPicFile
            End If
            If LTrim(RTrim(NPicFile)) <> "" Then
                MyFile = Dir(NPicFile)
            End If
            ' A failing picture read jumps to label 1, which only repaints the box and keeps the
            ' previous image.
            On Error GoTo 1
            If MyFile <> "" Then
                PictureBox1.Image = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(NPicFile)))
            Else
                ' A vehicle without a usable picture shows the setup welcome picture, and only
                ' when none was found at load is the box cleared.
                If MY_setuppict <> "" Then
                    PictureBox1.Image = Bitmap.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(MY_setuppict)))
                Else
                    If PictureBox1.Image IsNot Nothing Then
                        PictureBox1.Image.Dispose()
                        PictureBox1.Image = Nothing
                    End If
                End If
            End If
            ' Leaving here keeps the success path from running the error label below.
            Exit Sub
1:
            PictureBox1.Refresh()
        Else
            If Mid(UCase(MY_Language), 1, 2) = "DA" Then
                MsgBox("Ukendt køretøj")
            Else
                MsgBox("Unknown vehicle")
            End If
        End If

    End Sub


    Private Sub File1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles File1.DoubleClick


        ' Opening is blocked when the license check left the exact " Illegal copy " text in Label6
        ' or the demo age exceeds licens_limit_3; in both cases nothing is shown.
        If Label6.Text <> " Illegal copy " Then
            If demo_age_system <= licens_limit_3 Then
                XMLOUTPATH = MY_folder & "\" & File1.SelectedItem & ".xml"
                Call ReleaseObjects()
                ' The vehicle is loaded into odoc, and VehichleName is set before stamform opens
                ' modally.
                odoc = New MSXML2.DOMDocument
                odoc.resolveExternals = False
                If odoc.load(XMLOUTPATH) = True Then
                    VehichleName = File1.SelectedItem & ".xml"
                    stamform.ShowDialog()
                Else
                    If Mid(UCase(MY_Language), 1, 2) = "DA" Then
                        MsgBox("Ukendt køretøj")
                    Else
                        MsgBox("Unknown vehicle")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub File1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles File1.DragEnter

    End Sub


    Private Sub File1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles File1.MouseClick

    End Sub

    Private Sub File1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles File1.MouseDown

    End Sub

    Private Sub File1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File1.SelectedIndexChanged

    End Sub

    Private Sub MainForm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub OmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OmToolStripMenuItem.Click
        omform.ShowDialog()

    End Sub

    Private Sub FutureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FutureToolStripMenuItem.Click
        If Mid(MY_Language, 1, 2) = "Da" Then
            MsgBox("Det overvejes pt at lave :" & vbCr & "- Bedre hjælpe-funktion" & vbCr & "- Ethvert ønske modtages gerne og overvejes")
        Else
            MsgBox("Currently I am considering to make :" & vbCr & "- Print functionality" & vbCr & "- Any input is gladly received")
        End If
    End Sub

    Private Sub VisDokToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisDokToolStripMenuItem.Click
        Dim DOCC As String
        ' The help file name uses the first two characters of the language, so "Da" opens
        ' helpdok_Da.txt from the program directory in Notepad.
        DOCC = "notepad " & My.Application.Info.DirectoryPath & "\" & "helpdok_" & Mid(MY_Language, 1, 2) & ".txt"
        Dim ret As Integer
        ret = Shell(DOCC, AppWinStyle.NormalFocus)

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        udigen_Click(udigen, New System.EventArgs())
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub GenopfriskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenopfriskToolStripMenuItem.Click
        ' Reloading rereads setup.xxml, so a data folder chosen with Browse is replaced by the one
        ' saved in setup.
        Call Form1_Load(Me, New System.EventArgs())
    End Sub

    Private Sub ExitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        udigen_Click(udigen, New System.EventArgs())
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim L As String
        ' The dialog opens at the current data folder; the chosen path is kept only in memory and
        ' is not written to setup.xxml.
        FolderBrowserDialog2.SelectedPath = MY_folder
        FolderBrowserDialog2.ShowDialog()
        MY_folder = FolderBrowserDialog2.SelectedPath
        ' The list is rebuilt with the same .xml scan as Form1_Load.
        File1.Items.Clear()
        L = Dir(MY_folder & "\*.xml")
        Do While Len(L) > 0
            If UCase(Mid(L, Len(L) - 3, 4)) = ".XML" Then
                File1.Items.Add(Mid(L, 1, Len(L) - 4))
            Else
            End If
            L = Dir()
        Loop

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The homepage string is passed to the shell, which opens it with the default handler for
        ' that kind of address.
        System.Diagnostics.Process.Start(MY_homepage)
    End Sub
End Class

''' <summary>
''' A setup form that reads and writes the program's settings (language, welcome picture, license
''' key and name, data folder) in setup.xxml beside the executable, through an MSXML DOM held in
''' xmldoc. Load fills the controls from that file, or creates a file with demo defaults when it
''' cannot be loaded. Shown sets every caption and tooltip in Danish or English, and choosing a
''' language in List1 runs Shown again. Save reloads the file, writes all five values back and
''' updates the shared MY_folder. The welcome box resolves picture names against MY_folder and
''' previews them in PictureBox1.
''' </summary>
Public Class setupform


    ''' <summary>
    ''' Each setting lives under the STAM entry of /ROOT/EVENT. Assigning List1.Text selects the
    ''' matching list item, which raises SelectedIndexChanged and so sets MY_Language. Assigning
    ''' welcome.Text runs the picture preview.
    ''' </summary>
    Private Sub setupform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim XMLPROGPATH As String

        List1.Items.Clear()
        List1.Items.Add("English/US")
        List1.Items.Add("Dansk/Danish")

        ' The same path is used again when no file loads and when saving, so the settings always
        ' live beside the executable.
        XMLPROGPATH = My.Application.Info.DirectoryPath & "\setup.xxml"

        ReleaseObjects()
        xmldoc = New MSXML2.DOMDocumentClass
        xmldoc.resolveExternals = False
        ' my_folder_ind keeps the data folder as it was when the form opened. command2_Click
        ' compares against it to warn about a changed path.
        my_folder_ind = ""

        ' A false result covers both a missing file and one MSXML cannot parse. Both lead to the
        ' demo defaults below, and saving them replaces the file.
        If xmldoc.load(XMLPROGPATH) Then
            List1.Text = FindNodeText("/ROOT/EVENT", "STAM", "LANGUAGE", "?")
            welcome.Text = FindNodeText("/ROOT/EVENT", "STAM", "WELCOME", "?")
            Text1.Text = FindNodeText("/ROOT/EVENT", "STAM", "LICENSEKEY", "?")
            Text2.Text = FindNodeText("/ROOT/EVENT", "STAM", "LICENSENAME", "?")
            TextBox1.Text = FindNodeText("/ROOT/EVENT", "STAM", "DATAFOLDER", "?")
            my_folder_ind = TextBox1.Text
        Else
            ' A fresh document is made from the COM ProgID, seeded with an empty ROOT, and given
            ' the STAM EVENT node before any values are added.
            XMLPROGPATH = My.Application.Info.DirectoryPath & "\setup.xxml"
            ReleaseObjects()
            odoc = New MSXML2.DOMDocumentClass
            ReleaseObjects()
            xmldoc = CreateObject("MSXML2.DOMDocument.3.0")
            xmldoc.loadXML("<?xml version='1.0'?><ROOT></ROOT>")
            insertnewnode("EVENT", "EVENTTYPE", "EVENTID", "STAM", "STAM", "STAM")
            Text1.Text = "DEMO"
            Text2.Text = "DEMO"
            ' Assigning this text starts the preview, which resolves the bare name against
            ' MY_folder as it stands at this point, before the next line changes it.
            welcome.Text = "example.jpg"
            MY_folder = My.Application.Info.DirectoryPath
            TextBox1.Text = MY_folder
            my_folder_ind = MY_folder
            ' Only these three values are written. LANGUAGE is left out, so List1 keeps no
            ' selection and Shown then asks the user to pick a language.
            InsertNewSub("/ROOT/EVENT", "STAM", "WELCOME", "", "", welcome.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "LICENSEKEY", "", "", Text1.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "LICENSENAME", "", "", Text2.Text)
            xmldoc.save(XMLPROGPATH)
        End If

    End Sub

    ''' <summary>
    ''' The first two letters of MY_Language decide the language, ignoring case. "Dansk/Danish"
    ''' gives "DA" and Danish captions. Any other value, an empty one included, gives English. Each
    ''' input control copies the tooltip of its label through GetToolTip, so each text is written
    ''' once per language.
    ''' </summary>
    Private Sub setupform_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Mid(UCase(MY_Language), 1, 2) = "DA" Then
            ToolTip1.SetToolTip(Label2, "Her skal licensnøgle indtastes. Denne udleveres ved køb af programmet. Skriv DEMO hvis du afprøver programmet")
            ToolTip1.SetToolTip(Text1, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label6, "Her skal navnet fra licens-udleveringen indtastes. Valgfrit ved DEMO")
            ToolTip1.SetToolTip(Text2, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(sprog, "Her vælges sproget som alle tekster skal vises i")
            ToolTip1.SetToolTip(List1, ToolTip1.GetToolTip(sprog))
            ToolTip1.SetToolTip(Label1, "Denne del af skærmen omhandler, hvordan man kan få et favorit-billede lagt ind på opstarts-billedet.")
            ToolTip1.SetToolTip(Label5, "Når man peger på et billede vha 'gennemse', vil det fulde navn blive indsat her. Man kan også indtaste navnet her direkte. Hvis det ikke er et validt billede, vil billede-feltet blive blankt !")
            ToolTip1.SetToolTip(welcome, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(PictureBox1, "Når man peger på et billede vil det blive vist her i denne boks. Hvis man peger på noget der ikke er et validt billede, vil det blive blankt !")
            ToolTip1.SetToolTip(command2, "Her klikkes for at gemme opsætningen")
            ToolTip1.SetToolTip(command1, "Her klikkes for at forlade opsætnings-billedet. Hvis du ikke har klikket på 'Gem opsætning' taber du evt. ændringer !")
            ToolTip1.SetToolTip(Label7, "Her kan du pege på en placering for dine data-filer !")
            ToolTip1.SetToolTip(TextBox1, ToolTip1.GetToolTip(Label7))
            Label3.Text = "KlassikerLog - En elektronisk kørebog designet til klassiske køretøjer ."
            Label4.Text = "Opsætning af systemet"
            Label2.Text = "Licensnøgle :"
            Label6.Text = "Licensnavn :"
            sprog.Text = "Sprog/Language :"
            Label1.Text = "Billede til opstartssiden :"
            Label5.Text = "Indsæt fuldt fil-navn til billede. Eller udvælg det ved at klikke på 'gennemse'"
            Button1.Text = "Gennemse"
            Button2.Text = "Gennemse"
            Label7.Text = "Placering af data :"
            command2.Text = "Gem opsætning"
            command1.Text = "Luk"
        Else
            ToolTip1.SetToolTip(Label2, "Here you have to enter the license-key. This was received when the program was bought. Type DEMO if you are validating the program.")
            ToolTip1.SetToolTip(Text1, ToolTip1.GetToolTip(Label2))
            ToolTip1.SetToolTip(Label6, "Here you have to enter the name from the license-information that was received at purchase. If DEMO type anything you like.")
            ToolTip1.SetToolTip(Text2, ToolTip1.GetToolTip(Label6))
            ToolTip1.SetToolTip(sprog, "Here you pick the language that the program will use")
            ToolTip1.SetToolTip(List1, ToolTip1.GetToolTip(sprog))
            ToolTip1.SetToolTip(Label1, "This part of the screen is dealing with, how you can get your favourite picture on the startup-panel !")
            ToolTip1.SetToolTip(Label5, "When you point to a picture-file by means of the 'browse'-button below, the full path/filename will be inserted here. You can type it in manually. If you point to a not-valid picture-file the box bill be blank !")
            ToolTip1.SetToolTip(welcome, ToolTip1.GetToolTip(Label5))
            ToolTip1.SetToolTip(PictureBox1, "When you point at a picture, it will be shown here. If you point to a file that is not a valid picture-file the box bill be blank !")
            ToolTip1.SetToolTip(command2, "Here you click to save the setup-information")
            ToolTip1.SetToolTip(command1, "Here you click to leave the setup. If you have not clicked the save-button, you will loose changes that you have made, if any !")
            ToolTip1.SetToolTip(Label7, "Here you point to a path where your data-files are to be stored !")
            ToolTip1.SetToolTip(TextBox1, ToolTip1.GetToolTip(Label7))
            Label3.Text = "ClassicVehicleLog - An electronic logbook written by an enthusiast."
            Label4.Text = "System set-up"
            Label2.Text = "Licensekey :"
            Label6.Text = "Licensename :"
            sprog.Text = "Language/sprog :"
            Label1.Text = "Picture for entrance-panel :"
            Label5.Text = "Insert full file-name for a picture. The picture can also be chosen by means of the 'Browse'-button below :"
            command2.Text = "Save changes"
            Button1.Text = "Browse"
            Button2.Text = "Browse"
            Label7.Text = "Path for data :"
            command1.Text = "Close"
        End If

        ' det eneste der er nødvendigt inden vi går videre er at vælge sprog
        If List1.Text = "" Then
            MsgBox("Vælg venligst sprog/Please choose your language")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Closes without writing anything, so unsaved edits are lost, as the close button's tooltip
    ''' warns.
    ''' </summary>
    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        Close()
    End Sub

    ''' <summary>
    ''' Runs Shown again at once, so the captions switch language as soon as a list item is picked.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.SelectedIndexChanged
        MY_Language = List1.Text
        setupform_Shown(List1, New EventArgs)
    End Sub

    ''' <summary>
    ''' The checks run in this order and stop at the first failure. Their messages hold both
    ''' languages, because no language may be chosen yet.
    ''' </summary>
    Private Sub command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command2.Click

        ' entry-checks 

        If List1.Text = "" Then
            MsgBox("Sprog skal vælges ! " & Chr(13) & Chr(13) & "You have to select a language")
            Exit Sub
        End If
        If Text1.Text = "" Then
            MsgBox("LicensNøgle skal indtastes. Evt til DEMO, hvis du evaluerer programmet! " & Chr(13) & Chr(13) & "You have to set a LicenseKey. Can be set to DEMO if you are evaluating !")
            Exit Sub
        End If
        If Text2.Text = "" Then
            MsgBox("LicensNavn skal indtastes. Typisk anvendes dit navn !" & Chr(13) & Chr(13) & "You have to set a License-Name. Typically you want to use your own name !")
            Exit Sub
        End If
        ' Only a warning. The save goes on, and files in the old folder are neither copied nor
        ' moved.
        If TextBox1.Text <> my_folder_ind Then
            ' Unlike Shown, this compare is case-sensitive. "Dansk/Danish" starts with "Da" and
            ' matches.
            If Mid(List1.Text, 1, 2) = "Da" Then
                MsgBox("Du har ændret stien til dine datafiler. Bemærk at du selv skal kopiere filerne til dine køretøjer til den nye position !")
            Else
                MsgBox("You have changed the path for your data-files. Please notice that you have to copy your files manually to be able to access them at the new location !")
            End If
        End If

        XMLOUTPATH = My.Application.Info.DirectoryPath & "\setup.xxml"

        ' The file is read again from disk rather than reusing the loaded document. If it fails to
        ' load, nothing is saved, no message is shown and the form stays open.
        xmldoc = New MSXML2.DOMDocumentClass
        xmldoc.resolveExternals = False

        If xmldoc.load(XMLOUTPATH) Then
            InsertNewSub("/ROOT/EVENT", "STAM", "LANGUAGE", "", "", List1.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "WELCOME", "", "", welcome.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "LICENSEKEY", "", "", Text1.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "LICENSENAME", "", "", Text2.Text)
            InsertNewSub("/ROOT/EVENT", "STAM", "DATAFOLDER", "", "", TextBox1.Text)

            ' MY_folder, which the rest of the program shares, changes only on this path, after
            ' the file has loaded.
            MY_folder = TextBox1.Text

            xmldoc.save(XMLOUTPATH)
            ' MY_Language was set when List1's selection changed, so the message follows the
            ' language just chosen.
            If Mid(UCase(MY_Language), 1, 2) = "DA" Then
                MsgBox("Opsætning er nu gemt !")
            Else
                MsgBox("Setup information is saved !")
            End If

            main_panel_control = "X"


            ' Closing happens only after a save.
            Close()
        End If
    End Sub

    ''' <summary>
    ''' A name with no slash or backslash counts as a bare file name in the data folder. With
    ''' MY_folder "C:\Log", "car.jpg" becomes "C:\Log\car.jpg". A name with either separator is used
    ''' as typed.
    ''' </summary>
    Private Sub welcome_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles welcome.TextChanged
        Dim filen As String

        If InStr(welcome.Text, "\") = 0 And InStr(welcome.Text, "/") = 0 Then
            filen = MY_folder & "\" & welcome.Text
        Else
            filen = welcome.Text
        End If

        ' Strips the data folder and its separator from the text so that pictures inside it are
        ' kept as bare file names, while filen keeps the full path for the lookup below. For
        ' example, with MY_folder "C:\Log", "C:\Log\car.jpg" becomes "car.jpg", while
        ' "C:\Logbook\car.jpg" is kept whole. Setting the text raises TextChanged again. A bare
        ' name gets the folder put back in front and then stripped again, so the text comes out
        ' the same and no further event is raised.
        If Mid(filen, 1, Len(MY_folder)) = MY_folder And Mid(filen, Len(MY_folder) + 1, 1) Like "[\/]" Then
            welcome.Text = Mid(filen, Len(MY_folder) + 2)
        End If

        ' Dir gives an empty string when no file matches, and the else branch below then clears
        ' the preview.
        MyFile = Dir(filen)

        ' If the file cannot be loaded as an image, the handler ends here and the PictureBox is
        ' left blank.
        On Error GoTo picnotfound

        If MyFile <> "" Then
            ' The bytes are read into memory first, so the image does not depend on the file
            ' staying open and the picture can still be replaced or deleted while it is shown.
            PictureBox1.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(filen)))
        Else
            ' The old image is disposed before the reference is cleared, freeing its resources at
            ' once rather than leaving them to garbage collection.
            If Not PictureBox1.Image Is Nothing Then
                PictureBox1.Image.Dispose()
                PictureBox1.Image = Nothing
            End If
        End If
        Exit Sub

picnotfound:
        PictureBox1.Image = Nothing

    End Sub

    ''' <summary>
    ''' Label4_Click, Label5_Click, Label2_Click, OpenFileDialog1_FileOk and both TextChanged
    ''' handlers below have empty bodies, so those events change nothing.
    ''' </summary>
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub


    ''' <summary>
    ''' This handler and the next have no Handles clause, and nothing in this class attaches them.
    ''' </summary>
    Private Sub drive1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub dir1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Picking a file sets welcome.Text. Its TextChanged handler then shows the preview, and
    ''' shortens a path inside the data folder to a bare name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Mid(MY_Language, 1, 2) = "Da" Then
            OpenFileDialog1.Filter = "billeder|*.gif;*.jpg;*.bmp;*.tif|Alle filer|*.*"
        Else
            OpenFileDialog1.Filter = "pictures|*.gif;*.jpg;*.bmp;*.tif|All files|*.*"
        End If
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then welcome.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub image1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub


    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged

    End Sub

    ''' <summary>
    ''' The dialog opens at the current data folder. On Cancel, SelectedPath keeps the value set
    ''' above, so the text box normally stays the same.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        FolderBrowserDialog2.SelectedPath = TextBox1.Text
        FolderBrowserDialog2.ShowDialog()
        TextBox1.Text = FolderBrowserDialog2.SelectedPath

    End Sub
End Class

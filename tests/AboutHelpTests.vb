Imports System.Diagnostics
Imports ClassicVehicleLogGUI.Module1
Public Class AboutHelpTests
    ''' <summary>Waits for a window of that name, as the stand-ins show them, and closes it.</summary>
    Private Shared Function Shows(name As String) As Boolean
        ' Polls up to 50 times with a 200 ms pause, so a window has about ten seconds to appear
        ' before the method returns False.
        For n = 1 To 50
            Dim id = Program.Window(name)
            ' A non-empty id from Program.Window is taken as a found window and passed to xdotool.
            If id <> "" Then
                ' WaitForExit lets xdotool finish, so the window is gone before True is returned
                ' and the next check starts with nothing open.
                Process.Start("xdotool", "windowkill " & id).WaitForExit()
                Return True
            End If
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

    <Fact>
    Public Sub AboutShowsVersionAuthorAndAddressesInBothLanguages()
        ' Gathers one pipe-joined line per language, so both runs can be compared with a single
        ' assertion after the loop.
        Dim seen As New List(Of String)
        For Each language In {"English/US", "Dansk/Danish"}
            Ui.Run(Sub()
                       Program.Setup(language, "DEMO")
                       Dim main = Program.Start()
                       Ui.OnShown("omform", Sub(f)
                                                Dim about = DirectCast(f, omform)
                                                ' The field order matches the expected strings:
                                                ' Label10, then Label1 to Label4, then the caption
                                                ' of command1.
                                                seen.Add(String.Join("|", about.Label10.Text, about.Label1.Text, about.Label2.Text, about.Label3.Text, about.Label4.Text, about.command1.Text))
                                                ' Presses the button whose caption is the close
                                                ' text, so the About form does not stay open once
                                                ' its text is read.
                                                about.command1.PerformClick()
                                            End Sub)
                       Ui.Raise(main, "OmToolStripMenuItem_Click")
                   End Sub)
        Next
        ' The & in the captions is the WinForms mnemonic marker, which stays in the Text property.
        Assert.Equal({"ClassicVehicleLog|Version 1.0.0.0|Written by Jens Holm 2006|Homepage : www.bravivo.com/classicvehiclelog|E-mail : classiclog@bravivo.com|&Close",
                      "KlassikerLog|Version 1.0.0.0|Skrevet af Jens Holm 2006|Hjemmeside : www.bravivo.com/classicvehiclelog|E-mail : classiclog@bravivo.com|&Luk"}, seen)
    End Sub

    <Fact>
    Public Sub ShowHelptextOpensTheHelpFileOfTheLanguage()
        For Each language In {"En", "Da"}
            ' The help file for each language must already sit in Program.Folder; the menu item is
            ' expected to open it in a window titled with the file name.
            Assert.True(File.Exists(Path.Combine(Program.Folder, "helpdok_" & language & ".txt")))
            Ui.Run(Sub()
                       Program.Setup(If(language = "En", "English/US", "Dansk/Danish"), "DEMO")
                       Ui.Raise(Program.Start(), "VisDokToolStripMenuItem_Click")
                   End Sub)
            ' Shows also closes the editor window, so the second language starts with no help
            ' window open.
            Assert.True(Shows("helpdok_" & language & ".txt - Notepad"))
        Next
    End Sub

    <Fact>
    Public Sub HomepageLinkOpensTheAddressInTheBrowser()
        Ui.Run(Sub()
                   Program.Setup("English/US", "DEMO")
                   ' The handler is raised directly rather than through a real click, so the event
                   ' args carry a Nothing link.
                   Ui.Raise(Program.Start(), "LinkLabel1_LinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
               End Sub)
        Assert.True(Shows("www.bravivo.com/classicvehiclelog - Web browser"))
    End Sub

    <Fact>
    Public Sub ShowPictureOpensTheViewerOrSaysThePictureIsMissing()
        Ui.Run(Sub()
                   Dim data = Program.Setup("English/US", "DEMO")
                   ' Creates a real 40x30 picture in the data folder, so the first lookup finds a
                   ' file; gone.jpg is never created, and that leads to the missing-picture
                   ' message.
                   Process.Start("convert", "-size 40x30 xc:red """ & Path.Combine(data, "front.jpg") & """").WaitForExit()
                   ' MY_folder is set by hand to the folder that holds front.jpg.
                   MY_folder = data
                   Dim pictures = Ui.Forms.urlform
                   pictures.Show()
                   pictures.eventurl.Text = "front.jpg"
                   Ui.Raise(pictures, "VisBilledeToolStripMenuItem_Click")
                   pictures.eventurl.Text = "gone.jpg"
                   Ui.Raise(pictures, "VisBilledeToolStripMenuItem_Click")
               End Sub)
        ' The first raise opens a viewer titled front.jpg, and only the second raise produces a
        ' message.
        Assert.True(Shows("front.jpg"))
        Assert.Equal({"The requested picture is not at the indicated position !"}, Ui.Messages)
    End Sub
End Class

Imports System.Diagnostics
''' <summary>The program folder the tests run in, its setup.xxml and a fresh data folder.</summary>
Public Module Program
    Public ReadOnly Folder As String = ClassicVehicleLogGUI.My.MyProject.Application.Info.DirectoryPath

    Public ReadOnly Property SetupFile As String
        Get
            Return Path.Combine(Folder, "setup.xxml")
        End Get
    End Property

    Public Function DataFolder() As String
        Dim data = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "cvl-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(data)
        Return data
    End Function

    ''' <summary>Writes setup.xxml as setupform saves it, with a new empty data folder.</summary>
    Public Function Setup(language As String, key As String, Optional name As String = "DEMO") As String
        Dim data = DataFolder()
        File.WriteAllText(SetupFile, "<ROOT><EVENT EVENTID=""STAM""><EVENTTYPE STAM=""STAM""/><WELCOME>example.jpg</WELCOME>" &
            "<LICENSEKEY>" & key & "</LICENSEKEY><LICENSENAME>" & name & "</LICENSENAME><LANGUAGE>" & language & "</LANGUAGE>" &
            "<DATAFOLDER>" & data & "</DATAFOLDER></EVENT></ROOT>")
        Return data
    End Function

    ''' <summary>A vehicle file holding the STAM event and the given events (type, date, km, price, text).</summary>
    Public Sub Vehicle(data As String, name As String, ParamArray events As String()())
        Dim xml = "<ROOT><EVENT EVENTID=""STAM""><EVENTTYPE STAMP=""STAM""/><MARK_MODEL>Morris</MARK_MODEL></EVENT>"
        For Each e In events
            xml &= "<EVENT EVENTID=""" & e(0) & """><EVENTTYPE STAMP=""" & e(0) & "-" & e(1) & " " & e(2) & """/><DATE>" & e(1) &
                "</DATE><MILAGE>" & e(2) & "</MILAGE><PRICE>" & e(3) & "</PRICE><TEXT>" & e(4) & "</TEXT></EVENT>"
        Next
        File.WriteAllText(Path.Combine(data, name & ".xml"), xml & "</ROOT>")
    End Sub

    ''' <summary>Starts the built program in its own process and waits for its main window.</summary>
    Public Function Launch() As Process
        Dim run = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Folder, "ClassicVehicleLogGUI.exe") & """") With {.UseShellExecute = False})
        Dim deadline = DateTime.Now.AddSeconds(30)
        While Window("Clas.Log Main") = "" AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(200)
        End While
        If Window("Clas.Log Main") = "" Then run.Kill() : Throw New TimeoutException("the main window did not show")
        Return run
    End Function

    ''' <summary>The first visible window whose title matches the pattern, or "".</summary>
    Public Function Window(title As String) As String
        Dim xdotool = Process.Start(New ProcessStartInfo("xdotool", "search --onlyvisible --name """ & title & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim id = xdotool.StandardOutput.ReadToEnd().Trim()
        xdotool.WaitForExit()
        Return id.Split(CChar(vbLf))(0)
    End Function

    ''' <summary>Types keys into the program's main window with xdotool.</summary>
    Public Sub Keys(run As Process, keys As String)
        Process.Start("xdotool", "windowactivate --sync " & Window("Clas.Log Main") & " key " & keys).WaitForExit()
    End Sub

    ''' <summary>Opens the record of the first vehicle in the main window's list, as a double-click
    ''' does, and runs the action in it.</summary>
    Public Sub Open(main As MainForm, action As Action(Of stamform))
        Ui.OnShown("stamform", Sub(f) action(DirectCast(f, stamform)))
        main.File1.SelectedIndex = 0
        Ui.Raise(main, "File1_DoubleClick")
    End Sub

    ''' <summary>Starts the main window as the program does and waits for its start to finish.</summary>
    Public Function Start() As MainForm
        Dim main = Ui.Forms.MainForm
        main.Show()
        Ui.Until(Function() Ui.Done)
        Application.DoEvents()
        Return main
    End Function
End Module

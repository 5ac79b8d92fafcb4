Public Class MainFormTests
    <Fact>
    Public Sub FirstRunWritesDemoSetupAndShowsTheMainWindow()
        Ui.Run(Sub()
                   File.Delete(Program.SetupFile)
                   Ui.OnShown("setupform", Sub(f)
                                               Dim setup = DirectCast(f, setupform)
                                               setup.List1.SelectedIndex = 0
                                               setup.command2.PerformClick()
                                           End Sub)
                   Dim main = Program.Start()
                   Ui.Until(Function() Not Ui.Forms.setupform.Visible)
                   Ui.Raise(main, "Form1_Activated")
                   Assert.Contains("SetUp has not been done yet", Ui.Messages(0))
                   Assert.Contains("Setup information is saved !", Ui.Messages)
                   Assert.Contains("<LICENSEKEY>DEMO</LICENSEKEY>", File.ReadAllText(Program.SetupFile))
                   Assert.Equal("DEMO", main.Label6.Text)
                   Assert.Equal(0, main.File1.Items.Count)
               End Sub)
    End Sub
End Class

''' <summary>
''' Shows an about box in Danish or English, chosen by MY_Language, with the program name, the
''' running version, the homepage and the e-mail address, and a button that closes it.
''' </summary>
Public Class omform

    Private Sub omform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Mid(MY_Language, 1, 2) = "Da" Then
            Label10.Text = "KlassikerLog"
            Label11.Text = "En elektronisk kørebog designet til klassiske køretøjer"
            ' The version is read from the running assembly, so it follows the build without any
            ' change here.
            Label1.Text = "Version " & My.Application.Info.Version.ToString
            Label2.Text = "Skrevet af Jens Holm 2006"
            Label3.Text = "Hjemmeside : " & MY_homepage
            Label4.Text = "E-mail : " & MY_email
            command1.Text = "&Luk"
        Else
            Label10.Text = "ClassicVehicleLog"
            Label11.Text = "An electronic logbook written by an enthusiast for enthusiasts"
            Label1.Text = "Version " & My.Application.Info.Version.ToString
            Label2.Text = "Written by Jens Holm 2006"
            Label3.Text = "Homepage : " & MY_homepage
            Label4.Text = "E-mail : " & MY_email
            command1.Text = "&Close"
        End If
    End Sub

    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        Me.Close()
    End Sub
End Class

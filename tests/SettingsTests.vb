''' <summary>
''' Fetch puts a connection code into the settings window and calls GetRemoteSettings against the
''' local server. The tests then check the labels, the saved settings, the tunnel files, the stored
''' host key, the rebuilt connections menu and the order of the dialogs. A fetch needs a MachineID,
''' and it asks before replacing stored settings when a connection code is already set.
''' </summary>
Public Class SettingsTests

    ''' <summary>Fetches the settings of this code from the settings server stand-in.</summary>
    Private Shared Sub Fetch(ByVal code As String, Optional ByVal url As String = TestServer.Address & "settings/getSettings.asp")
        ' The default address is the local server that TestServer.Start runs; other addresses
        ' drive the failure cases.
        Settings.SettingsURL = url
        Forms.settingsForm.ConnectionCode.Text = code
        Forms.settingsForm.GetRemoteSettings()
    End Sub

    <Fact>
    Public Sub FetchedSettingsFillTheLabelsStopTheTunnelAndAreSavedWithTheTunnelFilesAndTheMenu()
        TestServer.Start()
        Ui.Run(Sub()
                   ' Without a MachineID the fetch stops with the empty installation code message,
                   ' as the mistakes test shows.
                   Settings.MachineID = "0123456789ABCDEF0123456789ABCDEF"
                   ShowMain().GetSSH()
                   ' GetSSH must have started exactly one tunnel process for the fetch to stop.
                   Dim tunnel As Process = Assert.Single(Process.GetProcessesByName("myentunnel"))
                   ' With no stored code the fetch replaces nothing, so no question is asked and
                   ' the only dialog is the success message.
                   Settings.ConnectionCode = ""
                   Fetch("12345")
                   ' The tunnel may take a moment to end; up to 5000 ms are allowed before
                   ' checking that none is left.
                   tunnel.WaitForExit(5000)
                   Assert.Empty(Process.GetProcessesByName("myentunnel"))
                   Assert.Equal({"Τα στοιχεία αποθηκεύτηκαν με επιτυχία!"}, Dialogs)
                   Dim form As Ralmelin.settingsForm = Forms.settingsForm
                   Assert.Equal({"Elrorix Demo Ltd", "Άδεια χρήσης για 5 σταθμούς εργασίας", "NAI"}, {form.CompNameLabel.Text, form.LisencesLabel.Text, form.UseSSHLabel.Text})
                   Settings.Reload()
                   ' Reload confirms the values were persisted; the update address points at the
                   ' same local server on port 8765.
                   Assert.Equal({"12345", "ELX01", "http://127.0.0.1:8765/update/version.asp", "5", "1"}, {Settings.ConnectionCode, Settings.CompCode, Settings.UpdateURL, Settings.NoOfLisences.ToString, Settings.UseSSH.ToString})
                   ' Connections are stored one per line, joined by CRLF, each as four fields
                   ' separated by "|".
                   Assert.Equal("1|0|Intranet|http://intranet.example/" & vbCrLf & "0|1|Accounting over SSH|http://127.0.0.1:8080/accounting", Settings.Connections)
                   ' Local forwards are written as "port:host:port", one per line with CRLF
                   ' between them and none after the last.
                   Assert.Equal("8080:127.0.0.1:80" & vbCrLf & "8443:127.0.0.1:443", IO.File.ReadAllText("SSH/localports.txt"))
                   Assert.Equal("3389:127.0.0.1:3389", IO.File.ReadAllText("SSH/remoteports.txt"))
                   ' The tunnel ini holds a single Connection section with exactly these keys in
                   ' this order.
                   Assert.Equal({"[Connection]", "Host=127.0.0.1", "Port=22", "Username=quavitra", "PasswordSalt1=4F1A", "PasswordSalt2=9C2E", "Pacdmbpl=8U9Q1S6QjvQwjDkF9TbChy=="}, IO.File.ReadAllLines("SSH/myentunnel.ini"))
                   Assert.Equal("0x23,0xc3f1a5b7e9d2", Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\SimonTatham\PuTTY\SshHostKeys", "rsa2@22:127.0.0.1", ""))
                   ' The menu is rebuilt with one item per connection, then a separator with empty
                   ' text, then the edit item.
                   Assert.Equal({"Intranet", "Accounting over SSH", "", "Προσθήκη / Επεξεργασία Συνδέσεων"}, Forms.mainForm.ConnectionsToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   ' Only the connection whose first field is "1" opens as a page.
                   Assert.Equal("http://intranet.example/", Forms.mainForm.KryptonNavigator1.Pages.Single().Tag)
                   Assert.True(Forms.mainForm.ConnectionsToolStripMenuItem.DropDown.Visible)
                   ' The fetch leaves the connections drop-down open; it is closed so that it does
                   ' not remain open after the test.
                   Forms.mainForm.ConnectionsToolStripMenuItem.HideDropDown()
               End Sub)
    End Sub

    <Fact>
    Public Sub ReplacingStoredSettingsAsksFirst()
        TestServer.Start()
        Ui.Run(Sub()
                   Settings.MachineID = "0123456789ABCDEF0123456789ABCDEF"
                   ShowMain()
                   ' The first answer declines the question, so nothing is replaced and CompName
                   ' keeps its empty default.
                   Answers.Enqueue(DialogResult.No)
                   Fetch("54321")
                   Assert.Equal("", Settings.CompName)
                   Answers.Enqueue(DialogResult.Yes)
                   Fetch("54321")
                   Dim form As Ralmelin.settingsForm = Forms.settingsForm
                   Assert.Equal({"Elrorix Web Only", "Άδεια χρήσης για απεριόριστους σταθμούς εργασίας", "OXI"}, {form.CompNameLabel.Text, form.LisencesLabel.Text, form.UseSSHLabel.Text})
                   Assert.Equal({"54321", "Elrorix Web Only", "0", "0"}, {Settings.ConnectionCode, Settings.CompName, Settings.NoOfLisences.ToString, Settings.UseSSH.ToString})
                   ' Each fetch asks one question, whose text begins with a fixed phrase; only the
                   ' accepted fetch adds the success message.
                   Assert.Equal({"question", "question", "Τα στοιχεία αποθηκεύτηκαν με επιτυχία!"}, Dialogs.Select(Function(d) If(d.StartsWith("Με την ανανέωση"), "question", d)))
                   ' Settings without SSH leave the local forwards file empty.
                   Assert.Equal("", IO.File.ReadAllText("SSH/localports.txt"))
                   Forms.mainForm.ConnectionsToolStripMenuItem.HideDropDown()
               End Sub)
    End Sub

    <Fact>
    Public Sub MistakesAreShownAndNothingIsSaved()
        TestServer.Start()
        Ui.Run(Sub()
                   ' Each call adds one dialog, in order: empty code, a code that is not five
                   ' digits, an empty MachineID, a code the server does not know, a page that does
                   ' not answer with settings, and an unreachable port.
                   Fetch("")
                   Fetch("1234")
                   Fetch("12345")
                   Settings.MachineID = "0123456789ABCDEF0123456789ABCDEF"
                   Fetch("99999")
                   Fetch("12345", TestServer.Address & "version.asp")
                   ' Nothing listens on port 1, so the request raises a WebException, which the
                   ' error window reports under a general description.
                   Fetch("12345", "http://127.0.0.1:1/settings/getSettings.asp")
                   Assert.Equal({"Ο κωδικός σύνδεσης δεν μπορεί να είναι κενός!", "Ο κωδικός σύνδεσης πρέπει αποτελείτε από 5 ψηφία!",
                                 "Ο κωδικός εγκατάστασης είναι κενός!", "Ο κωδικός σύνδεσης 99999 δεν βρέθηκε.",
                                 "Πρόβλημα επικοινωνίας με τον κεντρικό server της Elrorix. Παρακαλούμε προσπαθήστε πάλι αργότερα.",
                                 "Σφάλμα προγράμματος"}, Dialogs)
                   Assert.Equal("Πρόβλημα επικοινωνίας με τον κεντρικό server της Elrorix.", Forms.errorForm.errorDescriptionLabel.Text)
                   Assert.Contains("WebException", Forms.errorForm.errorDetailBox.Text)
                   ' None of the failed fetches stored a connection code.
                   Assert.Equal("", Settings.ConnectionCode)
               End Sub)
    End Sub

End Class

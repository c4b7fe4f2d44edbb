''' <summary>
''' Fetches this installation's configuration from a remote settings URL and stores it locally. The
''' user enters a five-character connection code and confirms it with the link or the Return key.
''' GetRemoteSettings sends the code, the stored machine ID and the computer name in an HTTP GET. It
''' parses a fixed-layout reply into the class fields, shows the results on the labels and calls
''' SaveSettings. SaveSettings writes those fields to My.Settings, two port files, an INI file and
''' the registry, then has mainForm stop SSH and rebuild its connection menu.
''' </summary>
Public Class settingsForm
    'Declare the helper class
    Public h_Class As New helperFunctions

    ''' <summary>
    ''' Filled only by a successful GetRemoteSettings parse and read by SaveSettings, so the
    ''' new-data path of SaveSettings depends on GetRemoteSettings having run first.
    ''' </summary>
    Dim MachineIDText, ConnCode, CompCode, CompName, QuavitraConnections, UseSSH, SSH_Host, SSH_Port, SSH_User, SSH_PasswordSalt1, SSH_PasswordSalt2, SSH_Password As String
    Dim UpdateURL As String
    Dim SSHConnection_local, SSHConnection_remote, SSH_HostKeyName, SSH_HostKey As String
    Dim NoOfLisences As String

    ''' <summary>
    ''' Starts at 0 and is set to 1 after a SUCCESS reply. Nothing here resets it, so every later
    ''' SaveSettings call takes the overwrite path.
    ''' </summary>
    Dim NewDataFlag As Integer = 0 'This variables shows if the settings are from web or from user's settings

    Dim ResultRows() As Object
    Dim ResultString As String

    Private Sub settingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Load previously saved settings
        ConnectionCode.Text = My.Settings.ConnectionCode
        CompNameLabel.Text = My.Settings.CompName
        MachineID.Text = My.Settings.MachineID.ToString
        ' A stored count of 0 means unlimited workstations, 5 gives "for 5 workstations", and a
        ' negative count leaves the label blank.
        If My.Settings.NoOfLisences = 0 Then
            LisencesLabel.Text = "Άδεια χρήσης για απεριόριστους σταθμούς εργασίας"
        ElseIf My.Settings.NoOfLisences > 0 Then
            LisencesLabel.Text = "Άδεια χρήσης για " & My.Settings.NoOfLisences.ToString & " σταθμούς εργασίας"
        Else
            LisencesLabel.Text = ""
        End If

        ' 1 shows "NAI", 0 shows "OXI", and any other stored value leaves the label empty.
        If My.Settings.UseSSH = 1 Then
            UseSSHLabel.Text = "NAI"
        ElseIf My.Settings.UseSSH = 0 Then
            UseSSHLabel.Text = "OXI"
        Else
            UseSSHLabel.Text = ""
        End If

        ' Puts the caret in the code box so the user can type a code and press Return straight
        ' away.
        ConnectionCode.Focus()
        ConnectionCode.Select()
    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked
        GetRemoteSettings()
    End Sub

    ''' <summary>
    ''' Return in the code box runs the same fetch as the link label.
    ''' </summary>
    Private Sub CompCodeKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ConnectionCode.PreviewKeyDown
        If e.KeyCode = Keys.Return Then
            GetRemoteSettings()
        End If
    End Sub

    Public Sub GetRemoteSettings()
        Dim DialogResponse As MsgBoxResult = MsgBoxResult.Yes
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ConnCode = ConnectionCode.Text
        MachineIDText = My.Settings.MachineID

        ' The WaitCursor was set above, so each early exit restores the default cursor itself.
        If String.IsNullOrEmpty(ConnCode) Then
            MsgBox("Ο κωδικός σύνδεσης δεν μπορεί να είναι κενός!", MsgBoxStyle.Critical, "Κωδικός σύνδεσης")
            ConnectionCode.Select()
            Me.Cursor = Windows.Forms.Cursors.Default
            Return
        ElseIf ConnCode.Length <> 5 Then
            MsgBox("Ο κωδικός σύνδεσης πρέπει αποτελείτε από 5 ψηφία!", MsgBoxStyle.Critical, "Κωδικός σύνδεσης")
            ConnectionCode.Select()
            Me.Cursor = Windows.Forms.Cursors.Default
            Return
        ElseIf String.IsNullOrEmpty(MachineIDText) Then
            MsgBox("Ο κωδικός εγκατάστασης είναι κενός!", MsgBoxStyle.Critical, "Κωδικός εγκατάστασης")
            Me.Cursor = Windows.Forms.Cursors.Default
            Return
        End If

        Try
            Dim ComputerName As String = Environment.MachineName.ToString

            'Connect to the quavitra web page and get the settings
            Dim strmRdr As System.IO.StreamReader
            Dim WebReq As System.Net.HttpWebRequest
            Dim WebResp As System.Net.HttpWebResponse

            'Clear the label settings
            LisencesLabel.Text = ""
            UseSSHLabel.Text = ""
            CompNameLabel.Text = ""


            ' Values are concatenated as they are. Code 12345 gives
            ' "<SettingsURL>?ConnCode=12345&MachineID=<id>&ComputerName=<name>".
            WebReq = System.Net.WebRequest.Create(My.Settings.SettingsURL & "?ConnCode=" & ConnCode & "&MachineID=" & MachineIDText & "&ComputerName=" & ComputerName)

            WebResp = WebReq.GetResponse()
            ' The reply is decoded with the system's default ANSI code page.
            strmRdr = New System.IO.StreamReader( _
               WebResp.GetResponseStream, System.Text.Encoding.Default)

            'Get the result
            Try
                ResultString = strmRdr.ReadToEnd()
            Finally
                ' Runs in Finally, so the reader is closed even if reading fails.
                strmRdr.Close()
            End Try

            ' A valid reply starts with "SUCCESS", and rows 1 to 15 hold "key=value" pairs in this
            ' fixed order. Keys are ignored and only position matters. Splitting with a limit of 2
            ' keeps any "=" inside a value, so "Password=a=b" yields "a=b". Fewer rows, or a row
            ' without "=", raises an index exception that the outer Catch reports.
            If Mid(ResultString, 1, 7) = "SUCCESS" Then
                'help us read every row of our output
                ResultRows = Split(ResultString, vbCrLf)
                'help us read every word of our output
                CompCode = Split(ResultRows(1), "=", 2)(1)
                CompName = Split(ResultRows(2), "=", 2)(1)
                QuavitraConnections = Split(ResultRows(3), "=", 2)(1)
                UpdateURL = Split(ResultRows(4), "=", 2)(1)
                NoOfLisences = Split(ResultRows(5), "=", 2)(1)
                SSH_Host = Split(ResultRows(6), "=", 2)(1)
                SSH_Port = Split(ResultRows(7), "=", 2)(1)
                SSH_User = Split(ResultRows(8), "=", 2)(1)
                SSH_PasswordSalt1 = Split(ResultRows(9), "=", 2)(1)
                SSH_PasswordSalt2 = Split(ResultRows(10), "=", 2)(1)
                SSH_Password = Split(ResultRows(11), "=", 2)(1)
                SSHConnection_local = Split(ResultRows(12), "=", 2)(1)
                SSHConnection_remote = Split(ResultRows(13), "=", 2)(1)
                SSH_HostKeyName = Split(ResultRows(14), "=", 2)(1)
                SSH_HostKey = Split(ResultRows(15), "=", 2)(1)

                ' Set before SaveSettings so that it takes the overwrite path rather than a plain
                ' save.
                NewDataFlag = 1

                ' SSH counts as enabled exactly when the host row has a value.
                If String.IsNullOrEmpty(SSH_Host) Then
                    UseSSH = 0
                Else
                    UseSSH = 1
                End If

                'Show the remote settings
                CompNameLabel.Text = CompName

                ' Compared as a string here, unlike the numeric test in Load. An empty value
                ' leaves the label blank.
                If NoOfLisences = "0" Then
                    LisencesLabel.Text = "Άδεια χρήσης για απεριόριστους σταθμούς εργασίας"
                ElseIf NoOfLisences <> "0" And Not String.IsNullOrEmpty(NoOfLisences) Then
                    LisencesLabel.Text = "Άδεια χρήσης για " & NoOfLisences & " σταθμούς εργασίας"
                Else
                    LisencesLabel.Text = ""
                End If


                If UseSSH = 1 Then
                    UseSSHLabel.Text = "NAI"
                ElseIf UseSSH = 0 Then
                    UseSSHLabel.Text = "OXI"
                Else
                    UseSSHLabel.Text = ""
                End If

                'Set the result
                SaveSettings()

            ElseIf Mid(ResultString, 1, 5) = "ERROR" Then
                MsgBox(Split(ResultString, vbCrLf)(1), MsgBoxStyle.Critical, "Πρόβλημα στον εντοπισμό των ρυθμίσεων")
                Me.Cursor = Windows.Forms.Cursors.Default
                Return
            Else
                MsgBox("Πρόβλημα επικοινωνίας με τον κεντρικό server της Elrorix. Παρακαλούμε προσπαθήστε πάλι αργότερα.")
                Me.Cursor = Windows.Forms.Cursors.Default
                Return
            End If

        Catch ex As Exception
            h_Class.ShowError("Πρόβλημα επικοινωνίας με τον κεντρικό server της Elrorix.", ex.ToString)
        End Try

        Me.Cursor = Windows.Forms.Cursors.Default
        Return
    End Sub

    ''' <summary>
    ''' Persists settings. With NewDataFlag at 1 it copies the parsed server values everywhere, and
    ''' with 0 it only saves My.Settings as they stand.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            If NewDataFlag = 0 Then
                'Save the settings if no new data has been downloaded
                My.Settings.Save()

            Else
                'If new data has been downloaded from web server then try to save it
                If Not String.IsNullOrEmpty(My.Settings.ConnectionCode) Then
                    If MsgBox("Με την ανανέωση των στοιχείων θα αντικατασταθούν όλες οι ρυθμίσεις του προγράμματος !" & vbCrLf & vbCrLf & "Να συνεχιστεί η διαδικασία?", MsgBoxStyle.YesNo, "Ανανέωση στοιχείων") <> MsgBoxResult.Yes Then
                        Return
                    End If
                End If

                My.Settings.UpdateURL = UpdateURL
                My.Settings.CompCode = CompCode
                My.Settings.CompName = CompName
                My.Settings.ConnectionCode = ConnCode
                ' The server sends the connection list separated by ";". It is stored one entry
                ' per line, so "a;b" becomes two lines.
                If QuavitraConnections <> "" Then
                    QuavitraConnections = Replace(QuavitraConnections, ";", vbCrLf)
                End If
                My.Settings.Connections = QuavitraConnections
                My.Settings.NoOfLisences = NoOfLisences
                My.Settings.UseSSH = UseSSH
                ' From this point My.Settings is already saved. A failure in the file or registry
                ' steps below still leaves those values stored.
                My.Settings.Save()

                'Kill SSH instance
                mainForm.KillSSH()

                'Replace ";" with "vbCrLf"
                If SSHConnection_local <> "" Then
                    SSHConnection_local = Replace(SSHConnection_local, ";", vbCrLf)
                End If
                If SSHConnection_remote <> "" Then
                    SSHConnection_remote = Replace(SSHConnection_remote, ";", vbCrLf)
                End If
                'Save the SSH ports
                Dim SaveFile As New System.IO.StreamWriter(".\SSH\localports.txt", False)
                SaveFile.Write(SSHConnection_local)
                SaveFile.Close()

                SaveFile = New System.IO.StreamWriter(".\SSH\remoteports.txt", False)
                SaveFile.Write(SSHConnection_remote)
                SaveFile.Close()

                'Save the SSH connection settings
                Dim MyEnTunnelIni As IniFile = New IniFile(".\SSH\myentunnel.ini")

                MyEnTunnelIni.WriteString("Connection", "Host", SSH_Host)
                MyEnTunnelIni.WriteString("Connection", "Port", SSH_Port)
                MyEnTunnelIni.WriteString("Connection", "Username", SSH_User)
                MyEnTunnelIni.WriteString("Connection", "PasswordSalt1", SSH_PasswordSalt1)
                MyEnTunnelIni.WriteString("Connection", "PasswordSalt2", SSH_PasswordSalt2)
                MyEnTunnelIni.WriteString("Connection", "Password", SSH_Password)

                'Add the ssh hostkey to the registry
                If Not String.IsNullOrEmpty(SSH_HostKeyName) And Not String.IsNullOrEmpty(SSH_HostKey) Then
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\SimonTatham\PuTTY\SshHostKeys\", SSH_HostKeyName, SSH_HostKey)
                End If

                MsgBox("Τα στοιχεία αποθηκεύτηκαν με επιτυχία!")

                'Reload and show the new menu
                mainForm.CreateConnMenu(1)
                mainForm.ConnectionsToolStripMenuItem.ShowDropDown()
            End If
        Catch ex As Exception
            ' Any failure after the confirmation, whether settings, files, INI or registry, ends
            ' here, and the steps already done stay done.
            h_Class.ShowError("Πρόβλημα στην αποθήκευση των στοιχείων.", ex.ToString)
        End Try
    End Sub

    Private Sub KryptonButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.Close()
    End Sub
End Class

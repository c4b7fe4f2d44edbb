' Runs the main window of a tabbed browser: on load it restores the theme, a machine ID, the
' window geometry and the saved connection list, then opens a tab for each active connection.
' Connections live in one settings string, one CRLF-separated entry per line with four '|' fields.
' CreateConnMenu turns each entry into a menu item and a grid row, and each item's Tag carries
' "tunnel flag|link" on to CreateNewTabBrowser. That method reuses a tab already showing the link,
' or else builds a page with a close button and a WebBrowser, starting the tunnel program first
' when the flag is 1.
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Docking
Imports System.Threading

Public Class mainForm

    Public h_Class As New helperFunctions
    ''' <summary>
    ''' Used only for update checks here; each browser tab gets its own separate JavaScriptClass
    ''' instance for scripting.
    ''' </summary>
    Public j_Class As New JavaScriptClass

    Public UpdateURL As String = ""
    Public UpdateLocalPath As String = ""
    ''' <summary>
    ''' Read once, when the form is constructed, and shown in the status bar by the Load handler.
    ''' </summary>
    Public LocalVersion As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Elrorix\Quavitra", "Version", "")

    Private Sub mainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim it As ToolStripMenuItem
        Dim MachineID As String

        ' With no saved theme, the default palette is applied but no Themes menu item is ticked.
        If String.IsNullOrEmpty(My.Settings.ThemeCode) = True Then
            KryptonManager.GlobalPaletteMode = PaletteModeManager.Office2010Blue
        Else
            KryptonManager.GlobalPaletteMode = My.Settings.ThemeCode
            ' Separators are skipped because the DirectCast below would throw on them; each item's
            ' Tag holds the palette mode it stands for.
            For i As Integer = 0 To ThemesMenu.DropDownItems.Count - 1
                If ThemesMenu.DropDownItems(i).GetType IsNot GetType(ToolStripSeparator) Then
                    it = DirectCast(ThemesMenu.DropDownItems(i), ToolStripMenuItem)

                    If it.Tag = My.Settings.ThemeCode Then
                        it.Checked = True
                    Else
                        it.Checked = False
                    End If
                End If
            Next
        End If

        MachineID = My.Settings.MachineID

        ' The ID comes from settings first, then the machine-wide registry value, and only when
        ' both are empty is a new one made. A new ID is a GUID with its dashes removed and
        ' upper-cased, giving 32 hex characters.
        If MachineID = "" Then
            MachineID = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Elrorix\Quavitra\", "MachineKey", "")
            If String.IsNullOrEmpty(MachineID) = True Then
                MachineID = UCase(Replace(Guid.NewGuid().ToString(), "-", ""))
                ' A user without rights to the machine-wide key keeps the ID in the settings alone.
                Try
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Elrorix\Quavitra\", "MachineKey", MachineID)
                Catch ex As UnauthorizedAccessException
                Catch ex As Security.SecurityException
                End Try

                My.Settings.MachineID = MachineID
            Else
                My.Settings.MachineID = MachineID
            End If

            My.Settings.Save()
        End If

        VersionLabel.Text = "Έκδοση: " & LocalVersion
        AutoUpdateMenuItem.Checked = My.Settings.AutoUpdate

        ' Bounds are applied before the window state, so a form saved as maximized still returns
        ' to its last normal size when restored.
        Me.Width = My.Settings.mainFormWidth
        Me.Height = My.Settings.mainFormHeight
        Me.Top = My.Settings.mainFormTop
        Me.Left = My.Settings.mainFormLeft

        Me.WindowState = My.Settings.mainFormState

        connectionsForm.MinimizeBox = False
        connectionsForm.MaximizeBox = False

        ToolStripStatusLabel1.Text = ""
        CreateConnMenu(1)
        ' The form is shown before the modal settings dialog opens, so that dialog appears over a
        ' visible main window on first run.
        Me.Show()

        Dim ConnectionCode As String = My.Settings.ConnectionCode
        If String.IsNullOrEmpty(ConnectionCode) = True Then
            settingsForm.ShowDialog()
        End If

    End Sub

    Private Sub mainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If My.Settings.AutoUpdate Then
            ' Runs only when the setting is on; the manual menu check passes 0 instead of 1.
            j_Class.CheckForUpdate(1)
        End If
    End Sub

    Private Sub mainForm_Close(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Bounds are stored only in the normal state, so minimizing or maximizing keeps the last
        ' normal size and position for the next start.
        If Me.WindowState = FormWindowState.Minimized Then
            My.Settings.mainFormState = 1
        ElseIf Me.WindowState = FormWindowState.Maximized Then
            My.Settings.mainFormState = 2
        Else
            My.Settings.mainFormWidth = Me.Width
            My.Settings.mainFormHeight = Me.Height
            My.Settings.mainFormTop = Me.Top
            My.Settings.mainFormLeft = Me.Left
            My.Settings.mainFormState = 0
        End If

    End Sub

    Private Sub ChangeTabTitle(sender As Object, e As EventArgs)
        ' The title is written to the page that owns the sender, whichever page is selected.
        sender.Parent.Text = sender.Tag & " - " & sender.DocumentTitle
        sender.Parent.ToolTipTitle = sender.Tag & " - " & sender.DocumentTitle
        Me.Text = "Ralmelin - " & sender.DocumentTitle
    End Sub

    Private Sub ChangeStatusText(sender As Object, e As EventArgs)
        ' Late-bound: the sender is a WebBrowser, and its StatusText goes to the status bar.
        ToolStripStatusLabel1.Text = sender.StatusText
    End Sub

    ''' <summary>
    ''' The sender's Tag must be "flag|link" with at least one '|', or indexing element 1 of the
    ''' split throws. For example, a Tag "1|&lt;link&gt;" gives OverTunnel "1" and TabLink
    ''' "&lt;link&gt;".
    ''' </summary>
    Public Sub CreateNewTabBrowser(sender As Object, e As EventArgs)
        Dim Browser As New WebBrowser
        Dim newButtonSpec As ButtonSpecAny
        Dim newPage As New KryptonPage
        Dim OverTunnel As String = Split(sender.Tag, "|")(0)
        Dim TabLink As String = Split(sender.Tag, "|")(1)

        ' Pages are tagged with their link, so a link that is already open selects its existing
        ' tab instead of opening a duplicate.
        For i As Integer = 0 To KryptonNavigator1.Pages.Count - 1
            If KryptonNavigator1.Pages(i).Tag = TabLink Then
                KryptonNavigator1.SelectedPage = KryptonNavigator1.Pages(i)
                Exit Sub
            End If
        Next

        newButtonSpec = New ButtonSpecAny
        newButtonSpec.Style = PaletteButtonStyle.Form
        newButtonSpec.Type = PaletteButtonSpecStyle.FormClose
        ' The close button keeps its page in its Tag so that ClosePage can hand that page to the
        ' navigator's close action.
        newButtonSpec.Tag = newPage
        AddHandler newButtonSpec.Click, AddressOf ClosePage
        newPage.ButtonSpecs.Add(newButtonSpec)

        Browser.ObjectForScripting = New JavaScriptClass
        Browser.Name = "browser" & KryptonNavigator1.Pages.Count + 1
        Browser.Dock = DockStyle.Fill
        ' ChangeTabTitle later reads this Tag as the prefix of the tab title.
        Browser.Tag = sender.Text
        newPage.Name = "page" & KryptonNavigator1.Pages.Count + 1
        newPage.Tag = TabLink
        newPage.Text = sender.Text
        newPage.ToolTipTitle = sender.Text
        KryptonNavigator1.Pages.Add(newPage)
        KryptonNavigator1.SelectedPage = newPage
        newPage.Controls.Add(Browser)

        If OverTunnel = "1" Then
            ' This must run before Navigate, because GetSSH waits for the tunnel program to start
            ' before the browser loads the link.
            GetSSH()
        End If

        Browser.Navigate(TabLink)
        AddHandler Browser.DocumentCompleted, AddressOf ChangeTabTitle
        AddHandler Browser.StatusTextChanged, AddressOf ChangeStatusText
    End Sub

    ''' <summary>
    ''' When OpenLinks is 1, every entry whose first field is 1 also opens a tab; the grid in
    ''' connectionsForm is rebuilt at the same time.
    ''' </summary>
    Public Sub CreateConnMenu(OpenLinks As Integer)
        Dim Connections As Object
        Dim Connection() As Object
        Dim ConnectionPart() As Object
        Dim SizeOf As Integer = ConnectionsToolStripMenuItem.DropDownItems.Count
        Dim NewTab As System.EventArgs = System.EventArgs.Empty
        Dim newMenu As ToolStripMenuItem
        Dim active As Boolean
        Dim opentab As Boolean

        connectionsForm.KryptonDataGridView1.Rows.Clear()

        ' The loop count is fixed when the For starts, so it runs Count - 2 times and removes
        ' items from the top. With 7 items, it removes 5 and leaves the last two fixed entries.
        SizeOf -= 3
        For i As Integer = 0 To SizeOf
            ConnectionsToolStripMenuItem.DropDownItems.RemoveAt(0)
            SizeOf -= 1
        Next

        Connections = My.Settings.Connections
        If String.IsNullOrEmpty(Connections) = False Then
            ' Each line holds active|tunnel|title|link. The Tag rebuilt below keeps only the
            ' tunnel flag and the link, in the form CreateNewTabBrowser expects.
            Connection = Split(Connections, Chr(13) & Chr(10))
            For i As Integer = 0 To Connection.Length - 1
                newMenu = New ToolStripMenuItem
                ' Blank lines, such as one after a trailing CRLF, are skipped, but the index still
                ' advances.
                If String.IsNullOrEmpty(Connection(i)) = False Then
                    ConnectionPart = Split(Connection(i), "|")
                    newMenu.Text = ConnectionPart(2)
                    newMenu.Tag = ConnectionPart(1) & "|" & ConnectionPart(3)
                    If ConnectionPart(0) = 1 Then
                        newMenu.Checked = True
                        If OpenLinks = 1 Then
                            CreateNewTabBrowser(newMenu, NewTab)
                        End If
                    Else
                        newMenu.Checked = False
                    End If

                    AddHandler newMenu.Click, AddressOf CreateNewTabBrowser

                    ConnectionsToolStripMenuItem.DropDownItems.Insert(i, newMenu)

                    If ConnectionPart(0) = "1" Then
                        active = True
                    Else
                        active = False
                    End If
                    If ConnectionPart(1) = "1" Then
                        opentab = True
                    Else
                        opentab = False
                    End If

                    ' The second grid value comes from field 1, the same field used as the tunnel
                    ' flag in the menu Tag.
                    connectionsForm.KryptonDataGridView1.Rows.Insert(i, active, opentab, ConnectionPart(2), ConnectionPart(3))

                End If
            Next
        End If
    End Sub

    Public Sub ClosePage(sender As Object, e As EventArgs)
        ' The Tag here is the KryptonPage stored when the close button was created.
        KryptonNavigator1.PerformCloseAction(sender.tag)
    End Sub

    Public Sub GetSSH()
        Dim proc As New Process
        Dim processCollection() As Process

        processCollection = Process.GetProcesses

        ' The name is compared in lower case, so any running instance, whatever its case, stops a
        ' second one from starting.
        For Each p As Process In processCollection
            If LCase(p.ProcessName) = "myentunnel" Then
                Exit Sub
            End If
        Next

        ' The path is relative to the current working directory, and the two-second sleep blocks
        ' the UI thread to give the tunnel time to come up.
        Process.Start(".\SSH\myentunnel.exe")
        System.Threading.Thread.Sleep(2000)
    End Sub

    Private Sub CaptureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CaptureToolStripMenuItem.Click
        Dim bmpScreenCapture As Image

        bmpScreenCapture = SCapture.Control(Me.Handle, True)

        ' Date fields are not zero-padded. Day 5, month 3, 14:07 gives names like
        ' Quavitra_5.3.<year>_14.7.png.
        SaveFileDialog1.FileName = ("Quavitra_" & Date.Now.Day) & "." & Date.Now.Month & "." & Date.Now.Year & "_" & Date.Now.Hour & "." & Date.Now.Minute & ".png"
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        SaveFileDialog1.Filter = "Png Image (*.png)|*.png"

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            bmpScreenCapture.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
        End If
        ' The capture is disposed whether or not the user saved it.
        bmpScreenCapture.Dispose()
    End Sub

    Private Sub ChangeTheme(ByVal sender As Object, ByVal e As EventArgs) Handles Office2010BlackToolStripMenuItem.Click, ProfessionalSystemToolStripMenuItem.Click, Office2010SilverToolStripMenuItem.Click, Office2010BlueToolStripMenuItem.Click, Office2007SilverToolStripMenuItem.Click, Office2007BlueToolStripMenuItem.Click, Office2007BlackToolStripMenuItem.Click, SparkleOrangeToolStripMenuItem.Click, SparklePurpleToolStripMenuItem.Click, SparkleBlueToolStripMenuItem.Click, ProfessionalOffice2003ToolStripMenuItem.Click
        Dim it As ToolStripMenuItem

        ' The Tag of the clicked item is both applied as the palette mode and stored as the theme
        ' setting, so menu Tags must hold valid palette mode values.
        KryptonManager.GlobalPaletteMode = sender.tag
        My.Settings.ThemeCode = sender.tag

        sender.checked = True

        ' Step over each top level menu item
        For i As Integer = 0 To ThemesMenu.DropDownItems.Count - 1
            If ThemesMenu.DropDownItems(i).GetType IsNot GetType(ToolStripSeparator) Then
                it = DirectCast(ThemesMenu.DropDownItems(i), ToolStripMenuItem)

                ' Ticks the item whose Tag matches the chosen theme and unticks every other one.
                If it.Tag = sender.tag Then
                    it.Checked = True
                Else
                    it.Checked = False

                End If
            End If
        Next

        My.Settings.Save()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        connectionsForm.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        aboutForm.ShowDialog()
    End Sub

    Private Sub ΣτοιχείαΕταιρείαςToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ΣτοιχείαΕταιρείαςToolStripMenuItem.Click
        settingsForm.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        helpForm.ShowDialog()
    End Sub

    Private Sub ElrorixWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ElrorixWebsiteToolStripMenuItem.Click
        ' Opens its tab through the same path as a connection, so this item's Tag must also have
        ' the "flag|link" form.
        CreateNewTabBrowser(sender, e)
    End Sub

    Private Sub AutoUpdateMenuItem_Click(sender As Object, e As EventArgs) Handles AutoUpdateMenuItem.Click
        If AutoUpdateMenuItem.Checked = True Then
            AutoUpdateMenuItem.Checked = False
        Else
            AutoUpdateMenuItem.Checked = True
        End If
        ' Only the setting is changed here; it takes effect at the next start, when the Shown
        ' handler reads it.
        My.Settings.AutoUpdate = AutoUpdateMenuItem.Checked
    End Sub

    Private Sub CheckUpdateMenu_Click(sender As Object, e As EventArgs) Handles CheckUpdateMenu.Click
        j_Class.CheckForUpdate(0)
    End Sub

    ''' <summary>
    ''' Kills every process with either name, not just one started by GetSSH.
    ''' </summary>
    Public Sub KillSSH()
        Dim procs1() As Process = Process.GetProcessesByName("myentunnel")
        Dim procs2() As Process = Process.GetProcessesByName("plink")

        For Each proc As Process In procs1
            proc.Kill()
        Next proc

        For Each proc As Process In procs2
            proc.Kill()
        Next proc

    End Sub

End Class

''' <summary>
''' Each test prepares the registry and settings, shows the main window or closes it, and checks
''' what the start restores or what closing saves. Ui.Run resets every setting to its default before
''' each block, so values set in one block do not carry over, while the registry values do.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartRestoresThemeBoundsVersionAndOpensActiveConnections()
        Ui.Run(Sub()
                   ' The version label is read from this machine-wide registry value.
                   Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Elrorix\Quavitra", "Version", "3.0.1")
                   Settings.ThemeCode = "8"
                   Settings.mainFormWidth = 700
                   Settings.mainFormHeight = 400
                   Settings.mainFormTop = 30
                   Settings.mainFormLeft = 40
                   ' Both connections get menu items, but only the one whose first field is "1"
                   ' opens as a page at start.
                   Dim form As Ralmelin.mainForm = ShowMain("1|0|Intranet|http://intranet.example/" & vbCrLf & "0|0|Portal|http://portal.example/" & vbCrLf)
                   Assert.Equal(PaletteModeManager.SparkleBlue, form.KryptonManager.GlobalPaletteMode)
                   Assert.True(form.SparkleBlueToolStripMenuItem.Checked)
                   Assert.False(form.Office2010BlueToolStripMenuItem.Checked)
                   ' The bounds come from the settings as left 40, top 30, width 700 and height
                   ' 400.
                   Assert.Equal(New Rectangle(40, 30, 700, 400), form.Bounds)
                   Assert.Equal("Έκδοση: 3.0.1", form.VersionLabel.Text)
                   Assert.Equal({"Intranet", "Portal", "", "Προσθήκη / Επεξεργασία Συνδέσεων"}, form.ConnectionsToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                   Assert.Equal("http://intranet.example/", form.KryptonNavigator1.Pages.Single().Tag)
                   ' A start with a connection code and automatic update off opens no dialog.
                   Assert.Empty(Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub MachineIdComesFromSettingsElseRegistryElseIsCreatedInBoth()
        Const key As String = "HKEY_LOCAL_MACHINE\Software\Elrorix\Quavitra\"
        Ui.Run(Sub()
                   ' A MachineID already in the settings wins over the registry value.
                   Settings.MachineID = "FROMSETTINGS"
                   Microsoft.Win32.Registry.SetValue(key, "MachineKey", "FROMREGISTRY")
                   ShowMain().Close()
                   Assert.Equal("FROMSETTINGS", Settings.MachineID)
               End Sub)
        ' Run resets MachineID to its empty default, while the registry value written above
        ' remains, so the start takes that value.
        Ui.Run(Sub()
                   ShowMain().Close()
                   Assert.Equal("FROMREGISTRY", Settings.MachineID)
               End Sub)
        Ui.Run(Sub()
                   ' With both empty, the start creates a new ID of 32 upper-case hexadecimal
                   ' digits and writes it to the registry as well.
                   Microsoft.Win32.Registry.SetValue(key, "MachineKey", "")
                   ShowMain().Close()
                   Assert.Matches("^[0-9A-F]{32}$", Settings.MachineID)
                   Assert.Equal(Settings.MachineID, Microsoft.Win32.Registry.GetValue(key, "MachineKey", ""))
               End Sub)
    End Sub

    <Fact>
    Public Sub StartWithoutConnectionCodeOpensTheSettingsDialog()
        Ui.Run(Sub()
                   ' Shown without ShowMain, ConnectionCode keeps its empty default, so the start
                   ' opens the settings dialog; automatic update is off so that no update dialog
                   ' comes first.
                   Settings.AutoUpdate = False
                   Forms.mainForm.Show()
                   Assert.Equal({"Παράμετροι προγράμματος"}, Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseKeepsTheBoundsOfTheNormalWindow()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   form.Bounds = New Rectangle(50, 60, 800, 500)
                   form.Close()
                   ' The last value, mainFormState, is 0 for a window in the normal state.
                   Assert.Equal({50, 60, 800, 500, 0}, {Settings.mainFormLeft, Settings.mainFormTop, Settings.mainFormWidth, Settings.mainFormHeight, Settings.mainFormState})
               End Sub)
    End Sub

End Class

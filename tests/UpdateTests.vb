Public Class UpdateTests
    Private Const Quavitra As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Elrorix\Quavitra"

    <Fact>
    Public Sub ANewerVersionAtStartIsDownloadedAndInstalledAndTheWindowsClose()
        TestServer.Start("3.0.2")
        IO.File.Delete("updates/setup.exe")
        ' Written to the registry's file now, so that this process's copy of the key is not written over the
        ' installer's version later.
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Elrorix\Quavitra")
            key.SetValue("Version", "3.0.0")
            key.Flush()
        End Using
        Dim running As Integer() = Process.GetProcesses().Select(Function(p) p.Id).ToArray()
        Dim form As Ralmelin.mainForm = Nothing
        Dim progress As String = ""
        Ui.Run(Sub()
                   form = Forms.mainForm
                   AddHandler Forms.DownloadUpdate.FormClosed, Sub() progress = Forms.DownloadUpdate.lblProgress.Text
                   Settings.UpdateURL = TestServer.Address & "version.asp"
                   Settings.ConnectionCode = "12345"
                   ' With a machine ID, the start writes nothing to that registry key.
                   Settings.MachineID = "0123456789ABCDEF0123456789ABCDEF"
                   Forms.mainForm.Show()
               End Sub)
        ' The update runs when the main window has been shown, and closes every window of the program.
        For i As Integer = 1 To 100
            If form.IsDisposed Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(form.IsDisposed)
        Assert.Equal(2, Dialogs.Count)
        Assert.StartsWith("Υπάρχει νεότερη έκδοση του προγράμματος (Quavitra v.3.0.2)", Dialogs(0))
        Assert.StartsWith("Η λήψη ολοκληρώθηκε κανονικά.", Dialogs(1))
        Assert.Matches("^(\S+ \w+) of \1 downloaded$", progress)
        Assert.Equal(IO.File.ReadAllBytes("setup.exe"), IO.File.ReadAllBytes("updates/setup.exe"))
        ' The installer stand-in records its version in the registry's file, which this process does not reread.
        Dim values As String = "/etc/mono/registry/LocalMachine/software/elrorix/quavitra/values.xml"
        For i As Integer = 1 To 100
            If IO.File.ReadAllText(values).Contains(">3.0.1<") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(">3.0.1<", IO.File.ReadAllText(values))
        ' The installer stand-in may still be ending: waited for, so that the next test's process scan does not meet it.
        For Each started As Process In Process.GetProcesses().Where(Function(p) Not running.Contains(p.Id))
            started.WaitForExit(10000)
        Next
    End Sub

    <Fact>
    Public Sub UpToDateIsSaidOnlyWhenAskedAndAFailedDownloadIsShown()
        Microsoft.Win32.Registry.SetValue(Quavitra, "Version", "3.0.1")
        TestServer.Start("3.0.1")
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   Settings.UpdateURL = TestServer.Address & "version.asp"
                   form.j_Class.CheckForUpdate(1)
                   form.CheckUpdateMenu.PerformClick()
                   Assert.Equal({"Το πρόγραμμα είναι ενημερωμένο με την τελευταία έκδοση του Quavitra."}, Dialogs)
               End Sub)
        ' 3.1 is newer than 3.0.1, though it has fewer digits.
        TestServer.Start("3.1", "missing.exe")
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   Settings.UpdateURL = TestServer.Address & "version.asp"
                   form.CheckUpdateMenu.PerformClick()
                   Assert.Equal(2, Dialogs.Count)
                   Assert.StartsWith("Παρουσιάστικε σφάλμα κατά την λήψη του αρχείου: ", Dialogs(1))
                   Assert.True(form.Visible)
               End Sub)
    End Sub

End Class

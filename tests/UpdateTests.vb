Public Class UpdateTests
    Private Const Quavitra As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Elrorix\Quavitra"

    <Fact>
    Public Sub ANewerVersionAtStartIsDownloadedAndInstalledAndTheWindowsClose()
        TestServer.Start("3.0.2")
        IO.File.Delete("updates/setup.exe")
        Microsoft.Win32.Registry.SetValue(Quavitra, "Version", "3.0.0")
        Dim form As Ralmelin.mainForm = Nothing
        Dim progress As String = ""
        Ui.Run(Sub()
                   form = Forms.mainForm
                   AddHandler Forms.DownloadUpdate.FormClosed, Sub() progress = Forms.DownloadUpdate.lblProgress.Text
                   Settings.UpdateURL = TestServer.Address & "version.asp"
                   Settings.ConnectionCode = "12345"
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
        TestServer.Start("3.0.2", "missing.exe")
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

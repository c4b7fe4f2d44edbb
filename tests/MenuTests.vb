''' <summary>
''' Each test resets the program's forms and settings through Ui.Run, usually shows the main window
''' with ShowMain, clicks a menu item with PerformClick, then checks the window, the stored settings
''' and the texts of the dialogs that Ui answered. Dialogs holds one entry per modal dialog in the
''' order they opened.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub ThemeMenuChecksOnlyTheChosenItemAndSavesIt()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   Dim colour As Color = form.BackColor
                   form.Office2007BlackToolStripMenuItem.PerformClick()
                   Assert.Equal(PaletteModeManager.Office2007Black, form.KryptonManager.GlobalPaletteMode)
                   Assert.NotEqual(colour, form.BackColor)
                   Assert.Equal({"Office 2007 Black"}, form.ThemesMenu.DropDownItems.OfType(Of ToolStripMenuItem).Where(Function(i) i.Checked).Select(Function(i) i.Text))
                   ' Reload reads the stored settings back, so the check covers what the click
                   ' saved and not only the value in memory.
                   Settings.Reload()
                   ' The saved code for this theme is "4"; the start test restores code "8" as
                   ' SparkleBlue.
                   Assert.Equal("4", Settings.ThemeCode)
               End Sub)
    End Sub

    <Fact>
    Public Sub CaptureMenuAndF3SaveTheMainWindowAsPng()
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        IO.Directory.CreateDirectory(desktop)
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   ' Both paths must save a capture: the menu click, and a WM_KEYDOWN message
                   ' (&H100) whose wParam is F3, passed through PreProcessMessage.
                   For Each capture As Action In {Sub() form.CaptureToolStripMenuItem.PerformClick(),
                                                  Sub() form.PreProcessMessage(Message.Create(form.Handle, &H100, New IntPtr(Keys.F3), IntPtr.Zero))}
                       ' Earlier captures are removed first, so Single finds exactly the file just
                       ' written and fails if none or two exist.
                       Array.ForEach(IO.Directory.GetFiles(desktop, "Quavitra_*.png"), AddressOf IO.File.Delete)
                       capture()
                       Using image As Image = Image.FromFile(IO.Directory.GetFiles(desktop, "Quavitra_*.png").Single())
                           ' The picture has the size of the whole window, frame included, not
                           ' only its client area.
                           Assert.Equal(form.Size, image.Size)
                       End Using
                   Next
                   ' Each capture opens one Save As dialog, which Ui accepts by clicking its Save
                   ' button.
                   Assert.Equal({"Save As", "Save As"}, Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpAndAboutOpenAsDialogs()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   form.HelpToolStripMenuItem.PerformClick()
                   form.AboutToolStripMenuItem.PerformClick()
                   Assert.Equal({"Οδηγίες για την χρήση Quavitra", "Σχετικά"}, Dialogs)
                   ' The about dialog's label is the version prefix followed by the main window's
                   ' LocalVersion.
                   Assert.Equal("Έκδοση: " & form.LocalVersion, Forms.aboutForm.VersionLabel.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WebsiteOpensAsATab()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain()
                   form.ElrorixWebsiteToolStripMenuItem.PerformClick()
                   ' The website opens as a navigator page whose Tag holds the address and whose
                   ' Text is the item's caption.
                   Assert.Equal("http://www.elrorix.example", form.KryptonNavigator1.SelectedPage.Tag)
                   Assert.Equal("Elrorix website", form.KryptonNavigator1.SelectedPage.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoUpdateItemFlipsItsCheckAndTheSetting()
        Ui.Run(Sub()
                   Settings.AutoUpdate = True
                   ' The form is taken but never shown, so only the menu item and the setting are
                   ' exercised.
                   Dim form As Ralmelin.mainForm = Forms.mainForm
                   form.AutoUpdateMenuItem.PerformClick()
                   ' Or makes the check fail if either the check mark or the setting is still set
                   ' after the first click.
                   Assert.False(form.AutoUpdateMenuItem.Checked Or Settings.AutoUpdate)
                   form.AutoUpdateMenuItem.PerformClick()
                   ' And requires both to be set again after the second click.
                   Assert.True(form.AutoUpdateMenuItem.Checked And Settings.AutoUpdate)
               End Sub)
    End Sub

End Class

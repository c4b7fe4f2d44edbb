''' <summary>
''' Tests the scripting object that a page opened from the connections menu receives: its printer,
''' machine and user answers, its window capture and error display, and its FRPrint calls. FRPrint
''' is checked through the lines that TfrxReport writes to standard output for each print or
''' preview.
''' </summary>
Public Class BridgeTests

    ''' <summary>The script bridge of a page that the program opened.</summary>
    Private Shared Function OpenPageBridge() As Ralmelin.JavaScriptClass
        ' One connection line, so the first menu item opens exactly one page.
        ShowMain("0|0|Intranet|http://intranet.example/")
        Forms.mainForm.ConnectionsToolStripMenuItem.DropDownItems(0).PerformClick()
        ' Single also asserts that the selected page holds exactly one WebBrowser.
        Return Forms.mainForm.KryptonNavigator1.SelectedPage.Controls.OfType(Of WebBrowser).Single().ObjectForScripting
    End Function

    <Fact>
    Public Sub BridgeAnswersPrintersMachineAndUserCapturesTheWindowAndShowsErrors()
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        IO.Directory.CreateDirectory(desktop)
        ' Earlier captures are deleted so that the Assert.Single below counts only this call's
        ' file.
        Array.ForEach(IO.Directory.GetFiles(desktop, "Quavitra_*.png"), AddressOf IO.File.Delete)
        Ui.Run(Sub()
                   Settings.MachineID = "0123456789ABCDEF0123456789ABCDEF"
                   Dim bridge As Ralmelin.JavaScriptClass = OpenPageBridge()
                   Assert.Contains("Office_Laser", bridge.GetPrinterArray().Split(";"c))
                   Assert.Equal("Office_Laser", bridge.GetDefaultPrinterName())
                   ' The expected form is one or more "name<tab>integer" pairs joined by "^".
                   Assert.Matches("^[^\t^]+\t-?\d+(\^[^\t^]+\t-?\d+)*$", bridge.GetPrinterBins("Office_Laser"))
                   Assert.Equal("0123456789ABCDEF0123456789ABCDEF", bridge.GetMachineKey())
                   Assert.Equal(Environment.MachineName, bridge.GetComputerName())
                   Assert.Equal(Environment.UserName, bridge.GetWinLogonName())
                   bridge.ScreenCupture()
                   Assert.Single(IO.Directory.GetFiles(desktop, "Quavitra_*.png"))
                   bridge.ShowError("Σφάλμα της σελίδας", "details")
                   ' Dialogs is expected to have recorded the capture's Save As first, then the
                   ' error form's title.
                   Assert.Equal({"Save As", "Σφάλμα προγράμματος"}, Dialogs)
                   Assert.Equal({"Σφάλμα της σελίδας", "details"}, {Forms.errorForm.errorDescriptionLabel.Text, Forms.errorForm.errorDetailBox.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub FRPrintSendsTheReportToThePrinterOrThePreviewAndShowsItsErrors()
        Dim output As New IO.StringWriter
        Dim standardOutput As IO.TextWriter = Console.Out
        ' Console output is redirected so that the report lines can be checked; the Finally block
        ' restores it even when an assertion inside fails.
        Console.SetOut(output)
        Try
            Ui.Run(Sub()
                       Dim bridge As Ralmelin.JavaScriptClass = OpenPageBridge()
                       ' Two copies with two names joined by "^" are expected to become CopyName1
                       ' and CopyName2, printed with no dialog.
                       bridge.FRPrint("<prepared/>", "Office_Laser", 2, "Πρωτότυπο^Αντίγραφο", "Invoice 7", "0", "0")
                       ' With "1" in the sixth argument the report is expected to be previewed,
                       ' with the print dialog on.
                       bridge.FRPrint("<prepared/>", "Office_Laser", 1, "", "Invoice 8", "1", "0")
                       ' A null report must raise one error dialog showing ArgumentNullException
                       ' and write no FastReport line.
                       bridge.FRPrint(Nothing, "Office_Laser", 1, "", "Invoice 9", "0", "0")
                       Assert.Equal({"Σφάλμα προγράμματος"}, Dialogs)
                       Assert.StartsWith("Παρουσιάστηκε σφάλμα κατά την εκτέλεση ή την εκτύπωση της αναφοράς.", Forms.errorForm.errorDescriptionLabel.Text)
                       Assert.Contains("ArgumentNullException", Forms.errorForm.errorDetailBox.Text)
                   End Sub)
        Finally
            Console.SetOut(standardOutput)
        End Try
        ' "report=11 bytes" is the length of "<prepared/>"; the Where clause drops any other
        ' console lines, and the split handles both line endings.
        Assert.Equal({"FastReport PrintReport: file=Invoice 7; printer=Office_Laser; copies=2; dialog=False; variables=CopyName1=Πρωτότυπο,CopyName2=Αντίγραφο; report=11 bytes",
                      "FastReport ShowPreparedReport: file=Invoice 8; printer=Office_Laser; copies=1; dialog=True; variables=; report=11 bytes"},
                     output.ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.StartsWith("FastReport")))
    End Sub

End Class

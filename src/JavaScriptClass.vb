' Exposes desktop services to COM clients such as script: printer lookup, report printing or
' preview, screen capture, machine and user identity, and an update check. Lists go back as
' delimited strings that the caller splits: ";" between printers, "^" between bins or copy names.
' Most failures are shown through helperFunctions.ShowError in the modal errorForm and are not
' thrown. The update check reads a "version;url" reply and hands the url and a local setup path to
' mainForm before opening DownloadUpdate.
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft
Imports System.Net

''' <summary>
''' With an AutoDual class interface, COM clients created by this ProgId bind to the public members,
''' so adding, removing or reordering them changes the interface those clients see.
''' </summary>
<ComVisible(True)> _
<ClassInterface(ClassInterfaceType.AutoDual)> _
<ProgId("Project1.JavaScriptClass")> _
Public Class JavaScriptClass
    ''' <summary>
    ''' Used by the catch blocks below to show failures instead of returning them to the COM caller.
    ''' </summary>
    Public h_Class As New helperFunctions
    Private WithEvents _Downloader As WebFileDownloader

    ''' <summary>
    ''' Printer names are joined with ";", e.g. "A" and "B" give "A;B;", then "A;B"; no printers and
    ''' failure both give "".
    ''' </summary>
    Public Function GetPrinterArray() As String
        Dim printer As String = ""
        Dim printerList As String = ""
        Try
            For Each printer In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                printerList += printer + ";"
            Next
            ' The guard matters because on an empty string Len - 1 is -1, and Left rejects a
            ' negative length.
            If printerList <> "" Then printerList = Microsoft.VisualBasic.Left(printerList, Len(printerList) - 1)
            Return printerList
        Catch ex As Exception
            h_Class.ShowError("Παρουσιάστηκε σφάλμα κατά την εκτέλεση της διαδικασίας: 'GetPrinterArray'" & vbCrLf & "Παρακαλώ προσπαθήστε αργότερα και αν παρουσιαστεί το ίδιο πρόβλημα ξανά δηλώστε το στο σύστημα τεχνικής υποστήριξης.", ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' A new PrinterSettings starts on the system default printer, so its name is the default;
    ''' nothing is caught, so errors reach the caller.
    ''' </summary>
    Public Function GetDefaultPrinterName() As String
        Dim PS As New PrinterSettings, PDN As String, DPN As String
        PDN = PS.PrinterName()
        DPN = PDN
        Return DPN
    End Function

    ''' <summary>
    ''' Each bin becomes "SourceName&lt;TAB&gt;RawKind", joined by "^", e.g. "Tray
    ''' 1&lt;TAB&gt;257^Manual&lt;TAB&gt;4", with the last "^" trimmed.
    ''' </summary>
    Public Function GetPrinterBins(ByVal pName As String) As String
        Try
            Dim PageSetting As New PrinterSettings, paperSources As PrinterSettings.PaperSourceCollection, Bins As String, index As Integer
            Bins = ""
            ' The name is set before PaperSources is read, so the sources belong to pName.
            PageSetting.PrinterName = pName
            paperSources = PageSetting.PaperSources
            For index = 0 To paperSources.Count - 1
                Bins = Bins & (paperSources(index).SourceName) & vbTab & (paperSources(index).RawKind & "^")
            Next
            If Bins <> "" Then Return Microsoft.VisualBasic.Left(Bins, Len(Bins) - 1) Else Return ""
        Catch ex As Exception
            h_Class.ShowError("Παρουσιάστηκε σφάλμα κατά την εκτέλεση της διαδικασίας: 'GetPrinterBins'" & vbCrLf & "Παρακαλώ προσπαθήστε αργότερα και αν παρουσιαστεί το ίδιο πρόβλημα ξανά δηλώστε το στο σύστημα τεχνικής υποστήριξης.", ex.ToString)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' ReportString is prepared-report text loaded as UTF-8. toScreen "0" prints directly and any
    ''' other value opens a modal preview.
    ''' </summary>
    Public Sub FRPrint(ByVal ReportString As String, ByVal PrinterName As String, ByVal Copies As Integer, ByVal AntigrafaStr As String, ByVal DocName As String, ByVal toScreen As String, ByVal ShowDialog As String)
        Dim stream As MemoryStream, buffer As [Byte](), copyNames() As Object
        Dim fmResultReport As FastReport.TfrxReport, Antigrafo As Integer
        Try
            stream = New MemoryStream()
            fmResultReport = New FastReport.TfrxReport
            fmResultReport.EngineOptions.SilentMode = FastReport.frxSilentMode.simSilent
            fmResultReport.EngineOptions.DestroyForms = False
            fmResultReport.EngineOptions.UseGlobalDatasetList = False
            fmResultReport.EngineOptions.UseFilecache = False
            fmResultReport.DisableDialogs = True
            fmResultReport.Resources.LoadLanguageResourcesFromFile("Greek.frc")
            buffer = System.Text.Encoding.UTF8.GetBytes(ReportString)
            stream.Write(buffer, 0, buffer.Length)
            fmResultReport.LoadPreparedReportFromStream(stream)
            fmResultReport.FileName = DocName
            fmResultReport.PrintOptions.Copies = Copies
            'Set global variables to replace Copy Names
            If AntigrafaStr <> "" Then
                ' "Original^Copy" sets CopyName1 to "Original" and CopyName2 to "Copy".
                copyNames = Split(AntigrafaStr, "^")
                For Antigrafo = 0 To UBound(copyNames)
                    fmResultReport.SetGlobalVariable("CopyName" & (Antigrafo + 1), copyNames(Antigrafo))
                Next
            End If
            'set the printer of the report
            fmResultReport.PrintOptions.Printer = PrinterName
            'set the show dialog property
            If (ShowDialog = "0" And toScreen = "0") = True Then
                fmResultReport.PrintOptions.ShowDialog = False
            Else
                fmResultReport.PrintOptions.ShowDialog = True
            End If
            'print the report
            If toScreen = "0" Then
                fmResultReport.PrintReport()
            Else
                fmResultReport.PreviewOptions.Maximized = False
                fmResultReport.PreviewOptions.Modal = True
                fmResultReport.PreviewOptions.Buttons = "20479"
                fmResultReport.PreviewOptions.AllowEdit = True
                fmResultReport.PreviewOptions.ZoomMode = FastReport.frxZoomMode.zmPageWidth
                fmResultReport.ShowPreparedReport()
            End If
            'clean datasets and report elements what where added to global variables
            fmResultReport.ClearDatasets()
            fmResultReport.ClearReport()
        Catch ex As Exception
            ' The exception is shown, not rethrown, so the COM caller gets a normal return.
            h_Class.ShowError("Παρουσιάστηκε σφάλμα κατά την εκτέλεση ή την εκτύπωση της αναφοράς." & vbCrLf & "Παρακαλώ προσπαθήστε αργότερα και αν παρουσιαστεί το ίδιο πρόβλημα ξανά δηλώστε το στο σύστημα τεχνικής υποστήριξης.", ex.ToString)
        End Try
    End Sub

    'Function, to take a screen cupture and save it as a file
    Public Sub ScreenCupture()
        Dim adImage As System.Drawing.Image
        ' Captures mainForm by its window handle; the image is disposed whether or not the user
        ' saves it.
        adImage = SCapture.Control(mainForm.Handle, True)
        With mainForm.SaveFileDialog1
            ' Date parts are not zero-padded, so minute 7 is written as "7".
            .FileName = "Quavitra_" & System.DateTime.Now.Day & "." & System.DateTime.Now.Month & "." & System.DateTime.Now.Year & "_" & System.DateTime.Now.Hour & "." & System.DateTime.Now.Minute & ".png"
        End With
        mainForm.SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        mainForm.SaveFileDialog1.Filter = "Png Image (*.png)|"
        If mainForm.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            adImage.Save(mainForm.SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
        End If
        adImage.Dispose()
    End Sub

    'Function to Get the MachineKey from the settings
    Public Function GetMachineKey() As String
        Return My.Settings.MachineID
    End Function

    'Function to Get the ComputerName
    Public Function GetComputerName() As String
        Return My.Computer.Name
    End Function

    'Function to Get the Windows Login Name
    Public Function GetWinLogonName() As String
        Dim userName As String = My.User.Name

        If InStr(userName, "\") > 0 Then
            Return Split(userName, "\")(1)
        Else
            Return userName
        End If

    End Function

    ''' <summary>
    ''' Same behaviour as helperFunctions.ShowError, but reachable from COM; the modal form blocks
    ''' until it is closed.
    ''' </summary>
    Public Sub ShowError(ByVal msg As String, ByVal dtls As String)
        errorForm.errorDescriptionLabel.Text = msg
        errorForm.errorDetailBox.Text = dtls
        errorForm.ShowDialog()
    End Sub


    ''' <summary>
    ''' A reply of "" does nothing. When auto is 0, a user asked for the check and is told when
    ''' there is nothing newer; otherwise that message is skipped.
    ''' </summary>
    Public Sub CheckForUpdate(ByVal auto As Integer)
        Dim UpdateURL As String = My.Settings.UpdateURL, VersionStr As String, VersionNum As Version, Vdtls As String()
        Dim currentpath As String, VOnline As String, VLocal As String, VersionURL As Version = Nothing
        Dim compCode As String = My.Settings.CompCode, req As HttpWebRequest, reqQ As HttpWebResponse, HMTL As String
        Dim reader As StreamReader
        VersionNum = Nothing
        currentpath = Environment.CurrentDirectory
        ' The request and response sit outside the Try, so network errors propagate to the caller.
        req = DirectCast(HttpWebRequest.Create(UpdateURL & "?CompCode=" & compCode), HttpWebRequest)
        reqQ = DirectCast(req.GetResponse(), HttpWebResponse)
        ' Encoding.Default is the system ANSI code page.
        reader = New StreamReader(reqQ.GetResponseStream(), System.Text.Encoding.[Default])
        Try
            HMTL = reader.ReadToEnd()
        Finally
            reader.Close()
        End Try
        If HMTL <> "" Then
            Vdtls = HMTL.Split(";")
            VersionStr = Vdtls(0)
            VLocal = mainForm.LocalVersion
            ' Version compares part by part, so a local "2.3.1" is older than a remote "2.10.0"
            ' because 3 < 10, where string order would say the opposite.
            VersionURL = New Version(VersionStr)
            VersionNum = New Version(VLocal)
            If (VersionNum < VersionURL) Then
                MsgBox("Υπάρχει νεότερη έκδοση του προγράμματος (Quavitra v." & VersionStr & ")" + vbNewLine + vbNewLine + "Πατήστε ΟΚ για να αρχίσει η λήψη του προγράμματος αναβάθμισης.", MsgBoxStyle.Information, "Αναβάθμιση Quavitra")
                ' The second ";" field is the download location that DownloadUpdate reads from
                ' mainForm.
                mainForm.UpdateURL = HMTL.Split(";")(1)
                ' This path is built from the current directory, which need not be the
                ' executable's folder.
                mainForm.UpdateLocalPath = currentpath + "\updates" + "\setup.exe"
                DownloadUpdate.ShowDialog()
            Else
                If auto = 0 Then
                    MsgBox("Το πρόγραμμα είναι ενημερωμένο με την τελευταία έκδοση του Quavitra.", MsgBoxStyle.Information, "Αναβάθμιση εφαρμογής")
                End If
            End If
        End If
    End Sub
End Class


''' <summary>
''' Error display used internally; it has no COM attributes of its own.
''' </summary>
Public Class helperFunctions
    Public Sub ShowError(ByVal msg As String, ByVal dtls As String)
        errorForm.errorDescriptionLabel.Text = msg
        errorForm.errorDetailBox.Text = dtls
        errorForm.ShowDialog()
    End Sub
End Class

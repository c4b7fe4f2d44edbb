''' <summary>
''' Downloads the update installer with a progress display, then starts it silently and ends the
''' application thread. Showing the form starts the download, and the downloader's events drive
''' everything after that. The size event sets the bar's maximum, progress events advance the bar,
''' completion runs setup, and failure reports the error and closes the form.
''' </summary>
Public Class DownloadUpdate

    Private WithEvents _Downloader As WebFileDownloader

    Private Sub DownloadUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Shown fires after the window is first displayed, so the progress updates land on a visible
    ''' form.
    ''' </summary>
    Private Sub DownloadUpdate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Try

            'Instantiate downloader class
            _Downloader = New WebFileDownloader

            'Start download
            _Downloader.DownloadFileWithProgress(mainForm.UpdateURL, mainForm.UpdateLocalPath)


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    Private Sub _Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles _Downloader.FileDownloadSizeObtained

        'Set progress bar values
        ProgBar.Value = 0
        ' The maximum is in bytes, so each progress value maps directly onto the bar.
        ProgBar.Maximum = Convert.ToInt32(iFileSize)

    End Sub

    Private Sub _Downloader_FileDownloadComplete() Handles _Downloader.FileDownloadComplete

        'Update user
        ProgBar.Value = ProgBar.Maximum
        MsgBox("Η λήψη ολοκληρώθηκε κανονικά." & vbNewLine & "Πατήστε ΟΚ για να αρχίσει η εγκατάσταση της αναβαθμισμένης έκδοσης του Quavitra.", MsgBoxStyle.Information, "Αναβάθμιση Quavitra")

        'Run the setup
        System.Diagnostics.Process.Start(mainForm.UpdateLocalPath, " /SILENT")
        ' Setup is launched before the shutdown calls, and as a separate process it is not ended
        ' by them.
        mainForm.KillSSH()

        Me.Close()
        ' Closing this form alone does not stop the program; ExitThread ends this thread's message
        ' loop.
        Application.ExitThread()

    End Sub

    Private Sub _Downloader_FileDownloadFailed(ByVal ex As System.Exception) Handles _Downloader.FileDownloadFailed

        'Notify user
        MessageBox.Show("Παρουσιάστικε σφάλμα κατά την λήψη του αρχείου: " & ex.Message)
        Me.Close()

    End Sub

    Private Sub _Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles _Downloader.AmountDownloadedChanged

        'Update the UI
        ProgBar.Value = Convert.ToInt32(iNewProgress)
        lblProgress.Text = WebFileDownloader.FormatFileSize(iNewProgress) & " of " & WebFileDownloader.FormatFileSize(Me.ProgBar.Maximum) & " downloaded"
        ' DoEvents processes pending window messages so the bar and label repaint between progress
        ' events.
        System.Windows.Forms.Application.DoEvents()

    End Sub

End Class

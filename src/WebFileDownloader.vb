''' <summary>
''' Downloads a file over HTTP, reporting its size first and the bytes received as they arrive.
''' </summary>
Public Class WebFileDownloader

    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    Public Sub DownloadFileWithProgress(ByVal URL As String, ByVal Location As String)
        Dim buffer(4095) As Byte, read As Integer, total As Long

        Try
            Using response As Net.WebResponse = Net.WebRequest.Create(URL).GetResponse()
                ' ContentLength can be -1 when the response states no length, and handlers get it
                ' as it is.
                RaiseEvent FileDownloadSizeObtained(response.ContentLength)
                IO.Directory.CreateDirectory(Left(Location, Location.LastIndexOfAny({"\"c, "/"c})))
                ' FileMode.Create overwrites any existing file at Location.
                Using source As IO.Stream = response.GetResponseStream(), target As New IO.FileStream(Location, IO.FileMode.Create)
                    Do
                        read = source.Read(buffer, 0, buffer.Length)
                        If read = 0 Then Exit Do
                        target.Write(buffer, 0, read)
                        total += read
                        ' Handlers receive the running total of bytes written, not the size of
                        ' this chunk.
                        RaiseEvent AmountDownloadedChanged(total)
                    Loop
                End Using
            End Using
        Catch ex As Exception
            ' Exceptions from event handlers raised inside the Try also end up here, and the
            ' Return means that FileDownloadComplete is not raised after a failure.
            RaiseEvent FileDownloadFailed(ex)
            Return
        End Try

        ' Raised only after both streams are closed, so the file is complete on disk.
        RaiseEvent FileDownloadComplete()
    End Sub

    ''' <summary>A size in bytes as text: bytes, KB, MB or GB.</summary>
    Public Shared Function FormatFileSize(ByVal Size As Long) As String
        If Size < 1024 Then Return Size & " bytes"
        ' Division is in floating point and the format follows the current culture, so 1536 gives
        ' "1.50 KB", or "1,50 KB" where a comma is the decimal separator.
        If Size < 1024 ^ 2 Then Return (Size / 1024).ToString("0.00") & " KB"
        If Size < 1024 ^ 3 Then Return (Size / 1024 ^ 2).ToString("0.00") & " MB"
        Return (Size / 1024 ^ 3).ToString("0.00") & " GB"
    End Function

End Class

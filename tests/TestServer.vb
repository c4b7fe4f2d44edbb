''' <summary>
''' The settings server stand-in, started once on 127.0.0.1:8765 from a copy of its data that tests may change.
''' </summary>
Friend Module TestServer
    Public Const Address As String = "http://127.0.0.1:8765/"
    ''' <summary>
    ''' The process ID keeps the data folders of concurrent test processes apart.
    ''' </summary>
    Public ReadOnly DataFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ralmelin-data-" & Process.GetCurrentProcess().Id)
    Private _server As Process

    Public Sub Start(Optional ByVal version As String = "3.0.1", Optional ByVal setup As String = "setup.exe")
        IO.Directory.CreateDirectory(DataFolder)
        ' The version file is rewritten on every call, even while the server runs, so each test
        ' chooses the offered version and setup file, stored as "version;address".
        IO.File.WriteAllText(IO.Path.Combine(DataFolder, "version.txt"), version & ";" & Address & setup)
        If _server IsNot Nothing Then Return
        ' The server works on a copy of the settings data, overwriting any earlier copy, so tests
        ' may change it.
        Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(IO.Path.Combine("data", "settings"), IO.Path.Combine(DataFolder, "settings"), True)
        _server = Process.Start(New ProcessStartInfo("mono", "SettingsServer.exe 8765 " & DataFolder) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() _server.Kill()
        ' Polling allows about ten seconds (100 tries of 100 ms) for the server to answer; if it
        ' never does, the loop ends without an error.
        For i As Integer = 1 To 100
            Try
                Net.WebRequest.Create(Address & "version.asp").GetResponse().Close()
                Return
            Catch ex As Net.WebException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub
End Module

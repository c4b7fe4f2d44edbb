' Stand-in for Elrorix's settings and update server, which cannot be reached from here: an HTTP server on
' 127.0.0.1 that answers from its data folder.
' Usage: SettingsServer <port> [data folder, by default the data folder beside it]
'   getSettings.asp?ConnCode=…  SUCCESS and the rows of settings\<code>.txt, or ERROR and a message
'   version.asp?CompCode=…      version.txt: "version;setupURL"
'   /setup.exe                  the installer stand-in beside it
Module SettingsServer
    Sub Main(ByVal args As String())
        Dim dataFolder As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"))
        Dim listener As New Net.HttpListener

        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Settings server listening on 127.0.0.1:" & args(0))
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim path As String = context.Request.Url.AbsolutePath
            Dim code As String = context.Request.QueryString("ConnCode")
            Dim settingsFile As String = IO.Path.Combine(dataFolder, "settings", code & ".txt")
            Dim body As Byte() = Nothing

            Console.WriteLine(context.Request.RawUrl)
            If path.EndsWith("/getSettings.asp") Then
                If code Like "#####" AndAlso IO.File.Exists(settingsFile) Then
                    body = Text.Encoding.UTF8.GetBytes("SUCCESS" & vbCrLf & String.Join(vbCrLf, IO.File.ReadAllLines(settingsFile)))
                Else
                    body = Text.Encoding.UTF8.GetBytes("ERROR" & vbCrLf & "Ο κωδικός σύνδεσης " & code & " δεν βρέθηκε.")
                End If
            ElseIf path.EndsWith("/version.asp") Then
                body = IO.File.ReadAllBytes(IO.Path.Combine(dataFolder, "version.txt"))
            ElseIf path = "/setup.exe" Then
                body = IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "setup.exe"))
            Else
                context.Response.StatusCode = 404
                body = {}
            End If
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub
End Module

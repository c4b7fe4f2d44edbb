''' <summary>
''' Checks that a key written again under a different case of section and key name replaces its line
''' with the new spelling, that a new key joins the end of its section, that a new section is
''' appended at the end, and that comments and other sections stay in place.
''' </summary>
Public Class IniFileTests

    <Fact>
    Public Sub WriteStringReplacesOrAddsKeysAndSectionsAndKeepsTheOtherLines()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
        Dim ini As New Ralmelin.IniFile(path)
        ini.WriteString("Connection", "Host", "old")
        ' Lines are appended behind the writer, so the expected result shows that later writes
        ' work on what is in the file now.
        IO.File.AppendAllLines(path, {"", "; other", "[Other]", "Keep=1"})
        ini.WriteString("connection", "HOST", "127.0.0.1")
        ini.WriteString("Connection", "Port", "22")
        ini.WriteString("Tunnel", "Local", "8080")
        Assert.Equal({"[Connection]", "HOST=127.0.0.1", "Port=22", "", "; other", "[Other]", "Keep=1", "[Tunnel]", "Local=8080"}, IO.File.ReadAllLines(path))
        IO.File.Delete(path)
    End Sub

End Class

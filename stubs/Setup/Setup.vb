' Stand-in for Quavitra's installer (setup.exe, run by DownloadUpdate with /SILENT): it installs nothing;
' it records its own version as the installed one, where mainForm reads it, and exits.
Module Setup
    Sub Main()
        Dim version As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString(3)
        Microsoft.Win32.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Elrorix\Quavitra", "Version", version)
        Console.WriteLine("Quavitra " & version & " installed")
    End Sub
End Module

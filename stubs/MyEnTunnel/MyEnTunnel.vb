' Stand-in for the SSH tunnel program (SSH\myentunnel.exe) that mainForm.GetSSH starts and KillSSH ends:
' it opens no tunnel and runs until it is ended. ralmelin.sh bundles it into a native executable so that
' its process is named myentunnel.
Module MyEnTunnel
    Sub Main()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module

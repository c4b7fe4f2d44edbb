Imports System.Net.Mail

Public Class errorForm
    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.Close()

    End Sub

    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click

        Try
            'set body-message and subject  
            Dim body As String = "Computer Name: " & SystemInformation.ComputerName & vbNewLine & "User Name: " & SystemInformation.UserName & vbNewLine & "Netowork Status: " & SystemInformation.Network.ToString & vbNewLine & vbNewLine & "Περιγραφή: " & vbNewLine & errorDescriptionLabel.Text & vbNewLine & vbNewLine & "Error details:" & vbNewLine & errorDetailBox.Text

            'create instance of SmtpClient  

            Dim smtp As New SmtpClient  'set smtp-server with port number  
            Dim mail As New MailMessage
            'add username and password for authentication  
            smtp.Credentials = New Net.NetworkCredential(My.Settings.SmtpUser, My.Settings.SmtpPassword)
            'the port that you want to send
            'the port that you want to send
            smtp.Port = 587
            smtp.EnableSsl = True

            smtp.Timeout = 15000 'milliseconds 
            smtp.Host = "smtp.gmail.com"
            Dim msg As New MailMessage  'fromaddress  
            msg.From = New MailAddress("errors@mailer.example")  'add toaddress  
            msg.To.Add("support@helpdesk.example")
            'add subject  
            msg.Subject = "Quavitra error"
            'add body  
            msg.Body = body
            'send mail  
            smtp.Send(msg)
            msg.Dispose()
            smtp.Dispose()
            Me.Close()

        Catch ex As Exception
            MsgBox("Η αποστολή του σφάλματος απέτυχε." & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Αποστολή σφάλματος")
        End Try

    End Sub

    Private Sub errorForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class

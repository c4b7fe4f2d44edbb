''' <summary>
''' Shows mainForm.LocalVersion in its label after a Greek "Version" caption, and closes when its
''' button is clicked.
''' </summary>
Public Class aboutForm

    Private Sub aboutForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VersionLabel.Values.Text = "Έκδοση: " & mainForm.LocalVersion
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.Close()
    End Sub
End Class

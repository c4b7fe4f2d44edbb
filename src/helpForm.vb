''' <summary>
''' A form whose only code closes it when its button is clicked.
''' </summary>
Public Class helpForm

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.Close()
    End Sub
End Class

Public Class connectionsForm
    ''' <summary>
    ''' Cleared on load and after a button save, set by cell edits and confirmed deletions, and read
    ''' when the form closes.
    ''' </summary>
    Dim ChangeConnections As Boolean = False
    Private Sub ValidFlag(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles KryptonDataGridView1.RowValidating
        Dim result As Boolean = True
        ' The empty new-row placeholder is skipped so the user can leave it without filling it in.
        If sender.Rows.Item(e.RowIndex).IsNewRow = True Then Return

        Dim line As String

        If sender.Rows.Item(e.RowIndex).Cells.Item(2).Value = "" Then
            MsgBox("Πρέπει να συμπληρώσετε την περιγραφή!")
            sender.Rows.Item(e.RowIndex).Cells.Item(2).Selected = True
            ' Both checks run, so both messages can appear, and cancelling keeps the focus on the
            ' invalid row.
            e.Cancel = True
            result = False
        End If

        If sender.Rows.Item(e.RowIndex).Cells.Item(3).Value = "" Then
            MsgBox("Πρέπει να συμπληρώσετε την διεύθυνση!")
            sender.Rows.Item(e.RowIndex).Cells.Item(3).Selected = True
            e.Cancel = True
            result = False
        Else
            line = sender.Rows.Item(e.RowIndex).Cells.Item(3).Value
            If (InStr(line, "http://") <> 1) And (InStr(line, "https://") <> 1) Then sender.Rows.Item(e.RowIndex).Cells.Item(3).Value = "http://" + line
        End If

    End Sub
    Private Sub saveConnectionSettings()
        Dim massacre As String = ""
        Dim install As String
        Dim remove As String
        Dim desc As String
        Dim url As String
        Dim line As String

        ' Count - 2 leaves out the last row, which this loop treats as the new-row placeholder.
        For i As Integer = 0 To KryptonDataGridView1.Rows.Count - 2

            If KryptonDataGridView1.Rows(i).Cells(0).Value = True Then
                install = "1"
            Else
                install = "0"
            End If


            If KryptonDataGridView1.Rows(i).Cells(1).Value = True Then
                remove = "1"
            Else
                remove = "0"
            End If

            desc = KryptonDataGridView1.Rows(i).Cells(2).Value
            url = KryptonDataGridView1.Rows(i).Cells(3).Value

            If (desc <> "" And url <> "") Or KryptonDataGridView1.Rows(i).IsNewRow = False Then
                line = install + "|" + remove + "|" + desc + "|" + url + vbCrLf
                massacre = massacre + line
            End If

        Next

        My.Settings.Connections = massacre
        My.Settings.Save()

        mainForm.CreateConnMenu(0)

    End Sub
    Private Sub BeforeFormClose(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ChangeConnections = True Then
            Dim ans As MsgBoxResult

            ' Yes saves, No discards the edits, and Cancel keeps the form open.
            ans = MsgBox("Να αποθηκευτούν οι αλλαγές?", MsgBoxStyle.YesNoCancel, "Αποθήκευση")

            If ans = MsgBoxResult.Yes Then
                saveConnectionSettings()
            End If

            If ans = MsgBoxResult.Cancel Then
                e.Cancel = True
                Return
            End If

            mainForm.CreateConnMenu(0)
        End If
    End Sub
    Private Sub ConfirmRowDetele(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles KryptonDataGridView1.UserDeletingRow
        Dim ans As MsgBoxResult

        ans = MsgBox("Να διαγραφή η σύνδεση?", MsgBoxStyle.YesNo, "Διαγραφή σύνδεσης")


        If ans = MsgBoxResult.No Then
            e.Cancel = True
            Return
        Else
            e.Cancel = False
            ' Only a confirmed deletion marks the list as changed.
            ChangeConnections = True
        End If

    End Sub
    Private Sub CellChange(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles KryptonDataGridView1.CellValueChanged
        ChangeConnections = True
    End Sub
    Private Sub connectionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeConnections = False
    End Sub
    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        saveConnectionSettings()
        ' Clearing the flag first stops the FormClosing handler from asking again when Me.Close
        ' runs.
        ChangeConnections = False
        Me.Close()
    End Sub
End Class

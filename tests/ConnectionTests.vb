''' <summary>
''' Tests the connection menu, its tabs and SSH tunnel, and the connections grid's editing,
''' validation, deletion and saving. Each connection line is "flag|flag|description|URL"; the tests
''' treat a 1 in the second field as the SSH flag. They read the results through the form's controls
''' and through Settings.Connections, Dialogs, which records shown messages in order, and Answers,
''' which queues the replies to them.
''' </summary>
Public Class ConnectionTests
    ''' <summary>
    ''' Both lines end in vbCrLf, so a third line can be appended directly, as the SSH and save
    ''' tests do.
    ''' </summary>
    Private Const Two As String = "0|0|Intranet|http://intranet.example/" & vbCrLf & "0|1|Accounting|http://127.0.0.1:8080/accounting" & vbCrLf

    Private Shared Function Grid() As DataGridView
        Return Forms.connectionsForm.KryptonDataGridView1
    End Function

    ''' <summary>A key pressed in the connections grid.</summary>
    Private Shared Sub Press(ByVal key As Keys)
        ' ProcessDataGridViewKey is protected, so reflection calls it; Invoke dispatches to the
        ' grid's override, which is where Delete asks before removing rows.
        GetType(DataGridView).GetMethod("ProcessDataGridViewKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid(), {New KeyEventArgs(key)})
    End Sub

    <Fact>
    Public Sub AConnectionOpensOneTabThatItsCloseButtonCloses()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain("0|0|Intranet|http://intranet.example/" & vbCrLf & "0|0|Portal|http://portal.example/")
                   Dim menu As ToolStripItemCollection = form.ConnectionsToolStripMenuItem.DropDownItems
                   menu(0).PerformClick()
                   menu(1).PerformClick()
                   ' Clicking Intranet a second time must select its existing tab rather than open
                   ' another, as the two-page and Same assertions check.
                   menu(0).PerformClick()
                   Dim navigator = form.KryptonNavigator1
                   Assert.Equal({"Intranet", "Portal"}, navigator.Pages.Select(Function(p) p.Text))
                   Assert.Same(navigator.Pages(0), navigator.SelectedPage)
                   Dim portal As WebBrowser = navigator.Pages(1).Controls.OfType(Of WebBrowser).Single()
                   Assert.IsType(Of Ralmelin.JavaScriptClass)(portal.ObjectForScripting)
                   ' A page that completes while another is selected titles its own tab.
                   GetType(WebBrowser).GetMethod("OnDocumentCompleted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(portal, {New WebBrowserDocumentCompletedEventArgs(Nothing)})
                   Assert.Equal({"Intranet", "Portal - " & portal.DocumentTitle, "Portal - " & portal.DocumentTitle}, {navigator.Pages(0).Text, navigator.Pages(1).Text, navigator.Pages(1).ToolTipTitle})
                   ' Each close button's Tag is a ButtonSpecAny whose own Tag is expected to be
                   ' its page; the Tag.Tag chain is late-bound.
                   Dim closeButton As Button = navigator.Controls.OfType(Of FlowLayoutPanel).Single().Controls.OfType(Of Button).Single(Function(b) b.Tag.Tag Is navigator.Pages(0))
                   closeButton.PerformClick()
                   Assert.Equal("Portal - " & portal.DocumentTitle, navigator.Pages.Single().Text)
                   ' After the selected Intranet tab closes, the remaining Portal page becomes the
                   ' selected one.
                   Assert.Same(navigator.Pages(0), navigator.SelectedPage)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnSshConnectionStartsTheTunnelOnce()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain(Two & "0|1|Reports|http://127.0.0.1:8080/reports")
                   ' Ends any tunnel left by an earlier test so that the counts below start from
                   ' none.
                   form.KillSSH()
                   form.ConnectionsToolStripMenuItem.DropDownItems(0).PerformClick()
                   ' The first connection has 0 in the second field and must not start the tunnel.
                   Assert.Empty(Process.GetProcessesByName("myentunnel"))
                   form.ConnectionsToolStripMenuItem.DropDownItems(1).PerformClick()
                   form.ConnectionsToolStripMenuItem.DropDownItems(2).PerformClick()
                   ' Two SSH connections opened in a row must leave exactly one myentunnel
                   ' process.
                   Dim tunnel As Process = Assert.Single(Process.GetProcessesByName("myentunnel"))
                   form.KillSSH()
                   ' Waits up to five seconds for the ended process to exit before the final
                   ' count.
                   tunnel.WaitForExit(5000)
                   Assert.Empty(Process.GetProcessesByName("myentunnel"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndCloseStoresTheRowsAndRebuildsTheMenu()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain(Two)
                   Forms.connectionsForm.Show()
                   ' Added at index 2, before the new row, with the two check boxes, then the
                   ' description and URL.
                   Grid().Rows.Add(True, False, "Reports", "reports.example")
                   Grid().CurrentCell = Grid().Rows(2).Cells(2)
                   Grid().CurrentCell = Grid().Rows(0).Cells(2)
                   Forms.connectionsForm.KryptonButton1.PerformClick()
                   ' True and False are expected to be saved as 1 and 0, with the scheme added.
                   Assert.Equal(Two & "1|0|Reports|http://reports.example" & vbCrLf, Settings.Connections)
                   Assert.Equal("Reports", form.ConnectionsToolStripMenuItem.DropDownItems(2).Text)
                   Assert.False(Forms.connectionsForm.Visible)
                   Assert.Empty(Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub ARowNeedsADescriptionAndAUrlAndGetsAScheme()
        Ui.Run(Sub()
                   ShowMain(Two)
                   Forms.connectionsForm.Show()
                   ' The new row's description, then its URL cell, then the row left from the URL's edit.
                   For Each cell As Object() In {({2, "Wiki"}), ({3, "wiki.example/home"})}
                       Grid().CurrentCell = Grid().Rows(2).Cells(cell(0))
                       Grid().BeginEdit(True)
                       Grid().EditingControl.Text = cell(1)
                   Next
                   ' Leaving the new row from the URL edit moves the current cell to row 1, passes
                   ' validation and adds the scheme.
                   Press(Keys.Up)
                   Assert.Empty(Dialogs)
                   Assert.Equal(1, Grid().CurrentCell.RowIndex)
                   Assert.Equal("http://wiki.example/home", Grid().Rows(2).Cells(3).Value)
                   For Each cells As String() In {({"", "https://reports.example"}), ({"Reports", ""})}
                       ' First the description is blank, then the URL; each Up press is expected
                       ' to be refused with one message.
                       Grid().Rows(2).SetValues(True, False, cells(0), cells(1))
                       Grid().CurrentCell = Grid().Rows(2).Cells(2)
                       Press(Keys.Up)
                   Next
                   ' Both refused moves keep the current cell in row 2.
                   Assert.Equal(2, Grid().CurrentCell.RowIndex)
                   Assert.Equal({"Πρέπει να συμπληρώσετε την περιγραφή!", "Πρέπει να συμπληρώσετε την διεύθυνση!"}, Dialogs)
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletingAndClosingWithChangesAskFirst()
        Ui.Run(Sub()
                   Dim form As Ralmelin.mainForm = ShowMain(Two)
                   Forms.connectionsForm.Show()
                   Grid().Rows(0).Selected = True
                   Answers.Enqueue(DialogResult.No)
                   Press(Keys.Delete)
                   ' Three rows count the two connections plus the grid's new row, so the No reply
                   ' leaves all of them.
                   Assert.Equal(3, Grid().Rows.Count)
                   Answers.Enqueue(DialogResult.Yes)
                   Press(Keys.Delete)
                   Assert.Equal(2, Grid().Rows.Count)
                   Answers.Enqueue(DialogResult.Cancel)
                   Forms.connectionsForm.Close()
                   ' Cancel on the save prompt must keep the form open.
                   Assert.True(Forms.connectionsForm.Visible)
                   Answers.Enqueue(DialogResult.No)
                   Forms.connectionsForm.Close()
                   ' No discards the deletion, so the stored connections and the menu stay as they
                   ' were.
                   Assert.Equal(Two, Settings.Connections)
                   Assert.Equal("Intranet", form.ConnectionsToolStripMenuItem.DropDownItems(0).Text)
                   Assert.Equal({"Να διαγραφή η σύνδεση?", "Να διαγραφή η σύνδεση?", "Να αποθηκευτούν οι αλλαγές?", "Να αποθηκευτούν οι αλλαγές?"}, Dialogs)
               End Sub)
    End Sub

End Class

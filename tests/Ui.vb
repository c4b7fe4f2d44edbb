''' <summary>
''' Runs test code on one Windows Forms thread, as the program runs, after forgetting the program's forms
''' and settings as at a new start; and answers the dialogs that the program opens there: each is recorded
''' with its text, then closed with the next queued answer (OK when none is queued).
''' </summary>
Friend Module Ui
    Public ReadOnly Dialogs As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private _host As Form

    Public ReadOnly Property Settings As Ralmelin.My.MySettings
        Get
            Return Ralmelin.My.MySettings.Default
        End Get
    End Property

    Public ReadOnly Property Forms As Ralmelin.My.MyProject.MyForms
        Get
            Return Ralmelin.My.MyProject.Forms
        End Get
    End Property

    Public Sub Run(ByVal action As Action)
        ' On .NET the update ends the program by closing every window of its thread, this one too.
        If _host Is Nothing OrElse _host.IsDisposed Then
            Dim ready As New Threading.ManualResetEvent(False)
            Dim thread As New Threading.Thread(
                Sub()
                    Dim host As New Form
                    _host = host
                    Dim handle As IntPtr = host.Handle
                    Dim timer As New Timer With {.Interval = 150, .Enabled = True}
                    AddHandler timer.Tick, AddressOf AnswerDialog
                    Dim current As Threading.Thread = Threading.Thread.CurrentThread
                    ' At exit the windows close and the loop ends, so that the runtime does not abort this thread
                    ' while it paints.
                    AddHandler AppDomain.CurrentDomain.ProcessExit,
                        Sub()
                            If Not host.IsDisposed Then host.BeginInvoke(Sub()
                                                                             Application.ExitThread()
                                                                             host.Dispose()
                                                                         End Sub)
                            current.Join(10000)
                        End Sub
                    ready.Set()
                    ' Under Mono the update's quit message may end this loop rather than the dialog's, and the
                    ' host window stays: the loop then runs again, for the calls still queued to the host.
                    Do
                        Application.Run()
                    Loop Until host.IsDisposed
                End Sub)
            thread.SetApartmentState(Threading.ApartmentState.STA)
            thread.IsBackground = True
            thread.Start()
            ready.WaitOne()
        End If
        Dialogs.Clear()
        Answers.Clear()
        Dim failure As Exception = Nothing
        _host.Invoke(Sub()
                         Try
                             Forms.mainForm = Nothing
                             Forms.settingsForm = Nothing
                             Forms.connectionsForm = Nothing
                             Forms.errorForm = Nothing
                             Forms.DownloadUpdate = Nothing
                             For Each setting As Configuration.SettingsProperty In Settings.Properties
                                 Settings(setting.Name) = Convert.ChangeType(setting.DefaultValue, setting.PropertyType)
                             Next
                             Settings.Save()
                             action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                     End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Shows the main window as a start with a connection code does, with these connections.</summary>
    Public Function ShowMain(Optional ByVal connections As String = "") As Ralmelin.mainForm
        Settings.ConnectionCode = "12345"
        Settings.AutoUpdate = False
        Settings.Connections = connections
        Forms.mainForm.Show()
        Return Forms.mainForm
    End Function

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).Reverse()
            ' The download dialog closes itself when its download ends.
            If open.Modal AndAlso Not TypeOf open Is Ralmelin.DownloadUpdate Then
                Dim text As Object = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(open)
                Dim answer As DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Dim save As Button = open.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save")
                Dialogs.Add(If(text, open.Text))
                If save IsNot Nothing AndAlso answer = DialogResult.OK Then save.PerformClick() Else open.DialogResult = answer
                Exit For
            End If
        Next
    End Sub
End Module

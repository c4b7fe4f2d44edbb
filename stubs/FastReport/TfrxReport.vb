' Stand-in for FastReport's COM report engine (FastReport.TfrxReport), which cannot be had here.
' It keeps what it is given; instead of printing or previewing, it writes one line to standard output
' that names the action and what the report was asked to do. Only the members that Ralmelin calls.
Namespace FastReport

    Public Enum frxSilentMode
        simSilent
    End Enum

    Public Enum frxZoomMode
        zmPageWidth
    End Enum

    Public Class TfrxEngineOptions
        Public Property SilentMode As frxSilentMode
        Public Property DestroyForms As Boolean
        Public Property UseGlobalDatasetList As Boolean
        Public Property UseFilecache As Boolean
    End Class

    Public Class TfrxResources
        Public Property LanguageFile As String

        Public Sub LoadLanguageResourcesFromFile(ByVal fileName As String)
            LanguageFile = fileName
        End Sub
    End Class

    Public Class TfrxPrintOptions
        Public Property Copies As Integer = 1
        Public Property Printer As String = ""
        Public Property ShowDialog As Boolean = True
    End Class

    Public Class TfrxPreviewOptions
        Public Property Maximized As Boolean
        Public Property Modal As Boolean
        Public Property Buttons As Integer
        Public Property AllowEdit As Boolean
        Public Property ZoomMode As frxZoomMode
    End Class

    Public Class TfrxReport
        Private _preparedReport As Byte() = {}
        Private ReadOnly _variables As New List(Of String)

        Public ReadOnly Property EngineOptions As New TfrxEngineOptions
        Public ReadOnly Property Resources As New TfrxResources
        Public ReadOnly Property PrintOptions As New TfrxPrintOptions
        Public ReadOnly Property PreviewOptions As New TfrxPreviewOptions
        Public Property DisableDialogs As Boolean
        Public Property FileName As String = ""

        Public Sub LoadPreparedReportFromStream(ByVal stream As Stream)
            Dim copy As New MemoryStream
            stream.Position = 0
            stream.CopyTo(copy)
            _preparedReport = copy.ToArray()
        End Sub

        ''' <summary>
        ''' Each call appends a name=value entry, so setting one name twice keeps both entries here,
        ''' whereas the real engine holds one value per variable.
        ''' </summary>
        Public Sub SetGlobalVariable(ByVal name As String, ByVal value As Object)
            _variables.Add(name & "=" & value)
        End Sub

        Public Sub PrintReport()
            WriteAction("PrintReport")
        End Sub

        Public Sub ShowPreparedReport()
            WriteAction("ShowPreparedReport")
        End Sub

        ''' <summary>
        ''' Empty in this stub; the real engine empties its list of datasets.
        ''' </summary>
        Public Sub ClearDatasets()
        End Sub

        Public Sub ClearReport()
            _preparedReport = {}
        End Sub

        Private Sub WriteAction(ByVal action As String)
            Console.WriteLine("FastReport {0}: file={1}; printer={2}; copies={3}; dialog={4}; variables={5}; report={6} bytes",
                              action, FileName, PrintOptions.Printer, PrintOptions.Copies, PrintOptions.ShowDialog,
                              String.Join(",", _variables), _preparedReport.Length)
        End Sub
    End Class

End Namespace

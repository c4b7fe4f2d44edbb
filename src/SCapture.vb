''' <summary>
''' Captures a window as it stands on the screen.
''' </summary>
Public NotInheritable Class SCapture

    ''' <summary>An image of the window with this handle: the whole window, or only its client area.</summary>
    Public Shared Function Control(ByVal handle As IntPtr, ByVal fullWindow As Boolean) As Image
        Dim window As Global.System.Windows.Forms.Control = Global.System.Windows.Forms.Control.FromHandle(handle)
        Dim area As Rectangle

        If fullWindow Then
            area = window.Bounds
        Else
            area = window.RectangleToScreen(window.ClientRectangle)
        End If

        Dim capture As New Bitmap(area.Width, area.Height)
        Using g As Graphics = Graphics.FromImage(capture)
            g.CopyFromScreen(area.Location, Point.Empty, area.Size)
        End Using
        Return capture
    End Function

End Class

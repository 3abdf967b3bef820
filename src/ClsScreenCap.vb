Imports System.Drawing.Imaging

''' <summary>
''' Captures the whole screen to an image file.
''' </summary>
Public Class ClsScreenCap

    Public Sub CaptureScreenToFile(ByVal FileName As String, ByVal Format As ImageFormat)
        Dim Bounds As Rectangle = Screen.PrimaryScreen.Bounds
        ' The bitmap matches only the primary screen's size, so other monitors are not part of the
        ' image.
        Using bmp As New Bitmap(Bounds.Width, Bounds.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The copy starts at the screen's top-left corner and lands at the bitmap's
                ' origin, because Point.Empty is (0, 0).
                g.CopyFromScreen(Bounds.Location, Point.Empty, Bounds.Size)
            End Using
            ' FileMode.Create replaces any existing file of that name.
            Using fs As New IO.FileStream(FileName, IO.FileMode.Create)
                bmp.Save(fs, Format)
            End Using
        End Using
    End Sub
End Class

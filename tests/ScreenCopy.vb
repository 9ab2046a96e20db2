''' <summary>
''' Reads back what a form drew, from the screen itself: Form2 draws through CreateGraphics, which
''' a repaint or DrawToBitmap loses.
''' </summary>
Module ScreenCopy
    Sub Settle()
        For i = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    Function Pixel(ByVal p As Point) As Color
        Settle()
        Return Shot(New Rectangle(p, New Size(1, 1))).GetPixel(0, 0)
    End Function

    Function Shot(ByVal c As Control) As Bitmap
        Return Shot(c.RectangleToScreen(c.ClientRectangle))
    End Function

    Function Shot(ByVal r As Rectangle) As Bitmap
        Dim bmp As New Bitmap(r.Width, r.Height)
        Using g = Graphics.FromImage(bmp)
            g.CopyFromScreen(r.Location, Point.Empty, r.Size)
        End Using
        Return bmp
    End Function
End Module

Module Module1
    ' Form2's drawing frame, set once in Form2_Load: the picture box's size, the origin's offsets
    ' from its left and bottom edges, the axes' lengths and the pixels in one unit, all in pixels.
    Public BoxW, BoxH, xo, yo, Xl, Yl, Unit As Double
    Public Ndim As Integer
    Public frm1 As Form1

    Sub Main()
        frm1 = New Form1
        Application.Run(frm1)
    End Sub

    ''' <summary>
    ''' The outline of a circle centred on pixel (x, y) with radius r pixels. The arguments are
    ''' whole pixels, so the same call always covers the same pixels and erases by repeating it
    ''' in the background colour.
    ''' </summary>
    Sub circle(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, ByVal cl As Color)
        g.DrawEllipse(New Pen(cl, 1), x - r, y - r, 2 * r, 2 * r)
    End Sub

    ''' <summary>
    ''' The filled disc of the same circle as circle draws.
    ''' </summary>
    Sub circleFill(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal r As Integer, ByVal cl As Color)
        g.FillEllipse(New SolidBrush(cl), x - r, y - r, 2 * r, 2 * r)
    End Sub
End Module

''' <summary>
''' Form2's jobs, each through Form2 as Form1's button opens it: buttons pressed, the picture
''' box's own mouse events raised, and what was drawn read back from the screen. Places are in
''' Form2's units: x along the axis from the origin, y up from it.
''' </summary>
Public Class Form2Tests
    Implements IDisposable

    ReadOnly f As Form2
    ReadOnly Headings As String() = {"     直径　", "     円周　", " ", "  円周率　"}
    ReadOnly Gray As Color = Color.FromArgb(150, 150, 150)
    ReadOnly Turn As Double = 2 * Math.PI * 3

    Public Sub New()
        frm1 = New Form1
        frm1.Show()
        frm1.Button1.PerformClick()
        f = Application.OpenForms.OfType(Of Form2)().Single()
        Settle()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Close()
        frm1.Close()
    End Sub

    Function Px(ByVal x As Double) As Integer
        Return CInt(xo + x * Unit)
    End Function

    Function Py(ByVal y As Double) As Integer
        Return CInt(BoxH - yo - y * Unit)
    End Function

    Sub Mouse(ByVal handler As String, ByVal x As Double, ByVal y As Double)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, Px(x), Py(y), 0)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PictureBox1, {e})
    End Sub

    Sub Drag(ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double)
        Mouse("OnMouseDown", x0, y0)
        Mouse("OnMouseMove", x1, y1)
    End Sub

    ''' <summary>Whether colour c is on pixel (x, y) of the box or one of its neighbours.</summary>
    Function Near(ByVal shot As Bitmap, ByVal x As Integer, ByVal y As Integer, ByVal c As Color) As Boolean
        For dx = -1 To 1
            For dy = -1 To 1
                If shot.GetPixel(x + dx, y + dy).ToArgb() = c.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>The columns of row y of the box that hold colour c.</summary>
    Function Columns(ByVal shot As Bitmap, ByVal y As Integer, ByVal c As Color) As Integer()
        Return Enumerable.Range(0, shot.Width).Where(Function(x) shot.GetPixel(x, y).ToArgb() = c.ToArgb()).ToArray()
    End Function

    ''' <summary>Sizes the circle by dragging up from the origin to height r, then confirms it.</summary>
    Sub MakeCircle(ByVal r As Double)
        f.Button1.PerformClick()
        Drag(0, 0, 0, r)
        Mouse("OnMouseDown", 0, r)
    End Sub

    <Fact>
    Public Sub OpeningPromptsForCircleListsHeadingsAndDrawsAxesFromOrigin()
        Assert.Contains("円よ現れよボタンを押します。", f.Label3.Text)
        Assert.Equal(Headings, f.ListBox1.Items.Cast(Of String)())
        Dim shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.True(Near(shot, Px(0), Py(0), Gray))
        Assert.True(Near(shot, Px(15.5), Py(0), Gray))
        Assert.True(Near(shot, Px(0), Py(5.5), Gray))
        Assert.False(Near(shot, Px(-0.5), Py(0), Gray))
        Assert.False(Near(shot, Px(0), Py(-0.5), Gray))
        ' Every tenth tick along the x axis is long.
        Assert.True(Near(shot, Px(10), Py(0) + 15, Color.Black))
        Assert.False(Near(shot, Px(9), Py(0) + 15, Color.Black))
    End Sub

    <Fact>
    Public Sub DragSizesCircleAndSecondClickConfirmsItRoundedToTenth()
        f.Button1.PerformClick()
        Drag(0, 0, 0, 3.04)
        Assert.Contains("半径＝3" & Chr(10), f.Label2.Text)
        Assert.Contains("直径＝6" & Chr(10), f.Label2.Text)
        Mouse("OnMouseDown", 0, 3.04)

        Dim shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.True(Near(shot, Px(0), Py(3), Color.Red))
        ' The confirmed radius is 3, not the 3.04 dragged to: the circle's top is at 6.
        Dim top = Enumerable.Range(0, Py(3)).First(Function(y) shot.GetPixel(Px(0), y).ToArgb() = Color.Blue.ToArgb())
        Assert.InRange(top, Py(6) - 1, Py(6) + 1)
        Assert.True(Near(shot, Px(3), Py(3), Color.Blue))
    End Sub

    <Fact>
    Public Sub RollingLeavesLineAsLongAsRolledAndStopsAfterOneTurn()
        ' Before any circle is confirmed the radius is 0, and dragging and clicking must not throw.
        f.Button2.PerformClick()
        Drag(0, 0, 10, 0)
        Mouse("OnMouseDown", 10, 0)
        MakeCircle(3)
        f.Button2.PerformClick()
        Drag(0, 3, 10, 3)
        Dim shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.True(Near(shot, Px(9.5), Py(0) + 2, Color.Black))
        Assert.False(Near(shot, Px(10.5), Py(0) + 2, Color.Black))
        Assert.True(Near(shot, Px(10), Py(6), Color.Blue))

        ' Past one turn the circle stops at 2π·3 while dragging, and where the second click lands.
        Dim stopped = Sub(atTurn As Bitmap)
                          Assert.True(Near(atTurn, Px(Turn - 0.4), Py(0) + 2, Color.Black))
                          Assert.False(Near(atTurn, Px(Turn + 0.6), Py(0) + 2, Color.Black))
                          Assert.True(Near(atTurn, Px(Turn), Py(6), Color.Blue))
                      End Sub
        Mouse("OnMouseMove", 25, 3)
        stopped(ScreenCopy.Shot(f.PictureBox1))
        Mouse("OnMouseDown", 25, 3)
        stopped(ScreenCopy.Shot(f.PictureBox1))
    End Sub

    <Fact>
    Public Sub RatioDrawsDiametersAndScaleAndMarkerStopsAtCircumference()
        MakeCircle(3)
        f.Button2.PerformClick()
        Drag(0, 3, 25, 3)
        Mouse("OnMouseDown", 25, 3)
        f.Button3.PerformClick()
        Dim shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.True(Near(shot, Px(Turn + 2.5), Py(3), Color.Red))
        Assert.True(Near(shot, Px(5.5), Py(-1.5), Color.Red))
        Assert.False(Near(shot, Px(6.5), Py(-1.5), Color.Red))
        ' The scale's long ticks are one diameter apart.
        Assert.True(Near(shot, Px(6), Py(-3) + 15, Color.Blue))
        Assert.False(Near(shot, Px(5.4), Py(-3) + 15, Color.Blue))

        Dim marker = Function() Columns(ScreenCopy.Shot(f.PictureBox1), Py(-1), Color.DeepPink)
        Drag(0, -2, 10, -2)
        Assert.All(marker(), Sub(x) Assert.InRange(x, Px(10) - 1, Px(10) + 1))
        Mouse("OnMouseMove", 25, -2)
        Assert.All(marker(), Sub(x) Assert.InRange(x, Px(Turn) - 1, Px(Turn) + 1))
        Assert.NotEmpty(marker())
        ' The second click leaves the marker where it is.
        Mouse("OnMouseDown", 25, -2)
        Mouse("OnMouseMove", 12, -2)
        Assert.All(marker(), Sub(x) Assert.InRange(x, Px(Turn) - 1, Px(Turn) + 1))
    End Sub

    <Fact>
    Public Sub ResultsListDiameterCircumferenceAndPi()
        MakeCircle(3.04)
        f.Button5.PerformClick()
        Assert.Equal({"     直径　6         ", "     円周　18.84   ", " ", "  円周率　3.14      "}, f.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ClearLeavesAxesAndHeadingsAndSizesNewCircle()
        MakeCircle(3)
        f.Button2.PerformClick()
        f.Button5.PerformClick()
        f.Button6.PerformClick()
        Dim shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.False(Near(shot, Px(0), Py(6), Color.Blue))
        Assert.True(Near(shot, Px(15.5), Py(0), Gray))
        Assert.Equal(Headings, f.ListBox1.Items.Cast(Of String)())

        Drag(0, 0, 0, 2)
        Mouse("OnMouseDown", 0, 2)
        shot = ScreenCopy.Shot(f.PictureBox1)
        Assert.True(Near(shot, Px(0), Py(4), Color.Blue))
        Assert.False(Near(shot, Px(0), Py(6), Color.Blue))
    End Sub
End Class

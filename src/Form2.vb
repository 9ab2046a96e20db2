' Runs a step-by-step demonstration that the circumference of a circle is about 3.14 diameters.
' First the user sizes a circle along the Y axis, then rolls it one turn along the X axis, then
' compares the rolled-out length with a scale marked in diameters. Each button sets modeFlag and
' clears ifMove. Mouse clicks toggle ifMove, and while it is true MouseMove erases the previous
' drawing by redrawing it in the background color and then draws it again at the new position. All
' drawing goes through CreateGraphics, so Paint restores only the axes.
Option Strict Off
Public Class Form2
    ''' <summary>
    ''' Selects what mouse clicks and moves do: 0 after load does nothing, 1 (Button1 or Button6)
    ''' sizes the circle, 2 (Button2) rolls it, 3 (Button3) drags the measuring marker.
    ''' </summary>
    Dim modeFlag As Integer
    ''' <summary>
    ''' Flips on every click in modes 1 to 3, so clicks alternate between starting and stopping a
    ''' drag. Every button sets it back to False, so the next click always starts a drag.
    ''' </summary>
    Dim ifMove As Boolean
    ''' <summary>
    ''' Circle centre in axis units: Xcir is the distance rolled, and Ycir always equals Rcir
    ''' because the circle rests on the X axis. Angcir is the turn angle in radians.
    ''' </summary>
    Dim Xcir As Double
    Dim Ycir As Double
    Dim Rcir As Double
    Dim Angcir As Double
    ''' <summary>
    ''' Copy of the picture box background. GetBaseCircle and GetMovingCircle compare their color
    ''' argument with it to choose between erasing and drawing.
    ''' </summary>
    Dim deleteColor As Color
    ''' <summary>
    ''' Only X is read later: it holds the position of the pink marker, in axis units, during mode
    ''' 3.
    ''' </summary>
    Dim movingPnt As PointF
    ''' <summary>
    ''' Row captions of the result list. Button5 appends values to them, and Button6 restores the
    ''' bare captions.
    ''' </summary>
    Dim lstr1, lstr2, lstr3 As String
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Top Label Setting
        Dim hl As String
        hl = " " & Chr(10) & " 円よ現れよボタンを押します。" & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " "
        Label3.BackColor = Color.White
        Label3.ForeColor = Color.Red
        Label3.Text = hl

        lstr1 = "     直径　"
        lstr2 = "     円周　"
        lstr3 = "  円周率　"
        ListBox1.Items.Add(lstr1)
        ListBox1.Items.Add(lstr2)
        ListBox1.Items.Add(" ")
        ListBox1.Items.Add(lstr3)

        ' Picture Box settings
        BoxW = PictureBox1.Width
        ' Pixels map to axis units as x → xo + x·Unit and y → BoxH − (yo + y·Unit). Example: a
        ' 600×400 box gives xo 120, yo 100, Xl 420 and Unit 14 pixels per unit.
        BoxH = PictureBox1.Height
        xo = BoxW * 0.2
        yo = BoxH * 0.25
        Xl = BoxW * 0.7
        Yl = BoxH * 0.5
        Ndim = 30
        Unit = Xl / (Ndim)
        PictureBox1.BackColor = Color.FromArgb(255, 250, 250, 250)
        deleteColor = PictureBox1.BackColor

        modeFlag = 0
        ifMove = False

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Exit
        frm1.BringToFront()
        frm1.Show()
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim g = PictureBox1.CreateGraphics()
        Dim p1 As Point
        Dim p2 As Point
        Dim pm As Pen
        Dim xi As Double
        Dim yi As Double

        ' Inverts the pixel mapping, flipping Y because screen rows grow downward. With BoxH 400,
        ' yo 100 and Unit 14, a click at y = 258 gives yi = (400 − 100 − 258) / 14 = 3.
        xi = (e.X - xo) / Unit
        yi = (BoxH - yo - e.Y) / Unit

        If modeFlag = 1 Then ' Base Circle
            ifMove = Not ifMove
            If ifMove Then
                '円よ現れよボタンを押したのち、最初の一回目のクリック
                Xcir = 0
                Ycir = 0
                Rcir = 0
            Else
                '円よ現れよボタンを押したのち、二回目のクリック時
                g.Clear(PictureBox1.BackColor)
                DrawAxis(g)

                Ycir = Math.Round(yi, 1)
                Rcir = Ycir
                GetBaseCircle(g, Color.Blue)
            End If

            'Rotating Circle 円が回っている状況
        ElseIf modeFlag = 2 Then '１回点目ののクリック

            ' The first click starts rolling wherever it lands. Only the second click, which
            ' returns ifMove to False, draws the final picture on a clean box.
            ifMove = Not ifMove
            If Not ifMove Then '転がしている間　２回目のクリックのとき

                g.Clear(PictureBox1.BackColor)
                DrawAxis(g)

                ' Caps rolling at one full turn, 2πR. For R = 3 the centre stops at 18.85 units.
                If xi > 2 * Math.PI * Rcir Then xi = 2 * Math.PI * Rcir

                Xcir = xi
                GetMovingCircle(g, Color.Blue)

                ' The purple line at centre height marks the path the centre travels.
                p1 = New Point(xo, BoxH - (yo + Ycir * Unit))
                p2 = New Point(xo + Xl, BoxH - (yo + Ycir * Unit))
                pm = New Pen(Color.Purple, 1)
                g.DrawLine(pm, p1, p2)
            End If


        ElseIf modeFlag = 3 Then

            ' The first click places the marker at the click position. The second click only stops
            ' the drag, leaving the marker where it is.
            ifMove = Not ifMove

            If ifMove Then

                movingPnt.X = xi
                movingPnt.Y = -2

            End If


        End If


    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Dim g = PictureBox1.CreateGraphics()
        Dim p1 As Point
        Dim p2 As Point
        Dim pm As Pen
        Dim xi As Double
        Dim yi As Double
        Dim msg As String

        xi = (e.X - xo) / Unit
        yi = (BoxH - yo - e.Y) / Unit

        ' The old circle is erased before Ycir changes, because erasing needs the old size. The
        ' new size uses the unrounded yi, while the label shows rounded values. DrawAxis runs last
        ' to repaint axis pixels that the erase covered.
        If modeFlag = 1 And ifMove Then
            ' Rotating Base Circle 原点から始まり、Y軸上を動く

            GetBaseCircle(g, PictureBox1.BackColor)

            Ycir = yi
            Rcir = Ycir
            GetBaseCircle(g, Color.Blue)
            msg = " " & Chr(10) & "   半径＝" & Math.Round(Ycir, 1) & Chr(10) & "   直径＝" & 2 * Math.Round(Ycir, 1) & Chr(10) & " " & Chr(10) & " "

            Label2.Text = msg
            DrawAxis(g)

        ElseIf modeFlag = 2 And ifMove Then ' Rotating Circle 

            '     Erase Circle
            GetMovingCircle(g, PictureBox1.BackColor)

            If xi > 2 * Math.PI * Rcir Then xi = 2 * Math.PI * Rcir
            Xcir = xi
            DrawAxis(g)

            GetMovingCircle(g, Color.Blue)

            p1 = New Point(xo, BoxH - (yo + Ycir * Unit))
            p2 = New Point(xo + Xl, BoxH - (yo + Ycir * Unit))

            pm = New Pen(Color.Purple, 2)
            g.DrawLine(pm, p1, p2)


        ElseIf modeFlag = 3 And ifMove Then
            ' Moving a scale by a mouse
            ' Delete

            p1 = New Point(xo + movingPnt.X * Unit, BoxH - (yo - 0.5 * Unit))
            p2 = New Point(xo + movingPnt.X * Unit, BoxH - (yo - 2.5 * Unit))
            pm = New Pen(Color.White, 1)
            g.DrawLine(pm, p1, p2)

            ' Keeps the marker within one circumference of the origin.
            If xi > 2 * Math.PI * Rcir Then xi = 2 * Math.PI * Rcir
            movingPnt.X = xi

            p1 = New Point(xo + movingPnt.X * Unit, BoxH - (yo - 0.5 * Unit))
            p2 = New Point(xo + movingPnt.X * Unit, BoxH - (yo - 2.5 * Unit))

            pm = New Pen(Color.DeepPink, 1)
            g.DrawLine(pm, p1, p2)

            ' Redraws the red diameter and the green track, because erasing the marker cut through
            ' both.
            pm = New Pen(Color.Red, 2)
            p1 = New Point(xo, BoxH - (yo - 1.5 * Unit))
            p2 = New Point(xo + 2 * Rcir * Unit, BoxH - (yo - 1.5 * Unit))
            g.DrawLine(pm, p1, p2)

            p1 = New Point(xo, BoxH - (yo - 2 * Unit))
            p2 = New Point(xo + Xl, BoxH - (yo - 2 * Unit))
            pm = New Pen(Color.FromArgb(255, 150, 180, 150), 1)
            g.DrawLine(pm, p1, p2)

        End If

        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws or erases the circle centred on the Y axis at height Ycir with radius Rcir, so its
    ''' bottom touches the origin. A color equal to deleteColor erases; any other color draws a blue
    ''' circle with a red centre, whatever color is passed.
    ''' </summary>
    Sub GetBaseCircle(ByVal g As Graphics, ByVal cl As Color)

        ' by Ycir By Rcir
        Dim xp As Double
        Dim yp As Double
        Dim Rp As Double
        Dim p1X As Integer
        Dim p1Y As Integer

        Dim brs As SolidBrush

        xp = xo
        yp = BoxH - (yo + Ycir * Unit)
        Rp = Rcir * Unit

        If cl = deleteColor Then
            circle(g, xp, yp, Rp, cl)
            circleFill(g, xp, yp, 4, cl)
        Else
            circle(g, xp, yp, Rp, Color.Blue)
            circleFill(g, xp, yp, 4, Color.Red)
        End If

        p1X = xo
        p1Y = BoxH - yo

        ' The origin square is always painted red, even when erasing, so the starting point stays
        ' visible.
        brs = New SolidBrush(Color.Red)
        g.FillRectangle(brs, p1X, p1Y, 4, 4)

    End Sub
    ''' <summary>
    ''' Draws the picture after rolling Xcir units. It shows a 5-pixel black line from the origin to
    ''' the contact point (the rolled-out circumference), the circle moved to Xcir, and a red square
    ''' where the original contact point has gone. With deleteColor, all three are painted in the
    ''' background color instead.
    ''' </summary>
    Sub GetMovingCircle(ByVal g As Graphics, ByVal cl As Color)

        ' by Ycir By Rcir
        Dim xp As Double
        Dim yp As Double
        Dim Rp As Double
        Dim p1X As Integer
        Dim p1Y As Integer
        Dim p1 As Point
        Dim p2 As Point
        Dim pm As Pen
        Dim brs As SolidBrush

        '     Erase Line
        If cl = deleteColor Then
            pm = New Pen(cl, 5)
        Else
            pm = New Pen(Color.Black, 5)
        End If

        p2 = New Point(xo, BoxH - yo)
        p1 = New Point(xo + Xcir * Unit, BoxH - yo)

        g.DrawLine(pm, p2, p1)

        xp = xo + Xcir * Unit
        yp = BoxH - (yo + Ycir * Unit)
        Rp = Rcir * Unit
        '     erase circle

        If cl = deleteColor Then
            circle(g, xp, yp, Rp, cl)
            circleFill(g, xp, yp, 4, cl)
        Else
            circle(g, xp, yp, Rp, Color.Blue)
            circleFill(g, xp, yp, 4, Color.Red)

        End If

        ' delete traggered rectangle
        If Rcir <> 0 Then Angcir = Xcir / Rcir

        ' Dim equation by ycir By rcir Angcir
        p1X = xo + (Xcir - Rcir * Math.Sin(Angcir)) * Unit
        ' Rolling without slipping turns the circle by distance over radius, so Angcir = Xcir /
        ' Rcir radians; with no circle confirmed yet (Rcir = 0) it stays at 0. The red square
        ' follows the point that touched the line at the start: x = Xcir - R·sin θ, height R -
        ' R·cos θ. For R = 3 it starts at the origin and lands on the line again at Xcir = 2π·3 ≈
        ' 18.85.
        p1Y = BoxH - (yo + (Rcir - Rcir * Math.Cos(Angcir)) * Unit)

        If cl = deleteColor Then
            brs = New SolidBrush(cl)
        Else
            brs = New SolidBrush(Color.Red)
        End If
        ' The 6×6 square's top-left corner sits on the computed point.
        g.FillRectangle(brs, p1X, p1Y, 6, 6)

    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Repainting restores only the axes. Circles and lines drawn earlier are lost when the box
        ' repaints.
        DrawAxis(e.Graphics)

    End Sub
    Sub DrawAxis(ByVal g As Graphics)

        Dim pm As Pen
        Dim p1 As Point
        Dim p2 As Point
        Dim strX As Integer
        Dim strY As Integer

        Dim f As New Font("MS UI Gothic", 14)
        Dim brs As New SolidBrush(Color.Black)
        Dim i As Integer

        ' Both axes start at the origin: the X axis runs Xl pixels to the right and the Y axis Yl
        ' pixels upward.
        pm = New Pen(Color.FromArgb(255, 150, 150, 150), 2)

        p1 = New Point(xo, BoxH - yo)
        p2 = New Point(xo + Xl, BoxH - yo)

        g.DrawLine(pm, p1, p2)

        p2 = New Point(xo, BoxH - (yo + Yl))

        g.DrawLine(pm, p1, p2)


        Dim s As String = "円の径"
        strX = xo - 20
        ' Places the caption 40 pixels above the top of the Y axis.
        strY = BoxH - (yo + Yl + 40)
        g.DrawString(s, f, brs, strX, strY)


        pm = New Pen(Color.Black, 2)
        ' Draws Ndim ticks one Unit apart hanging below the X axis. Every 10th tick is 20 pixels
        ' long instead of 10.
        For i = 1 To Ndim
            p1 = New Point(xo + i * Unit, BoxH - yo)
            If i Mod 10 = 0 Then
                p2 = New Point(xo + i * Unit, BoxH - (yo - 20))
            Else
                p2 = New Point(xo + i * Unit, BoxH - (yo - 10))
            End If
            g.DrawLine(pm, p1, p2)
        Next

        i = 1
        ' Adds Y-axis ticks to the left while they fit within Yl. With Yl 200 and Unit 14 that
        ' gives 14 ticks.
        Do While i * Unit <= Yl
            p1 = New Point(xo - 10, BoxH - (yo + i * Unit))
            p2 = New Point(xo, BoxH - (yo + i * Unit))
            g.DrawLine(pm, p1, p2)

            i += 1
        Loop

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Base Circle
        Dim g = PictureBox1.CreateGraphics()
        Dim msg As String
        Label2.Text = ""
        msg = " " & Chr(10) & " 原点をクリックして、Ｙ軸に沿って" & Chr(10) & " ドラッグします。" & Chr(10) & " " & Chr(10) & " 円が現れます。" & Chr(10) & " ２度目のクリックで、円を確定します。" & Chr(10) & " " & Chr(10) & " つぎに、１周回れボタンを押します。" & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " "
        Label3.ForeColor = Color.Gray
        Label3.Text = msg


        g.Clear(PictureBox1.BackColor)

        DrawAxis(g)

        ' Enters sizing mode with ifMove False, so the next click starts a new circle. The result
        ' list is left as it is.
        modeFlag = 1
        ifMove = False
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim g = PictureBox1.CreateGraphics()
        Dim msg As String
        Dim p1 As Point
        Dim p2 As Point
        Dim pm As Pen

        msg = " " & Chr(10) & " 円の中心の赤丸をクリック、水平に" & Chr(10) & " ドラッグして移動します。" & Chr(10) & " " & Chr(10) & " 円が回転し、回転した円周が現れます。" & Chr(10) & " １回転したところで、２度目のクリック" & Chr(10) & " をし、回転を止めます。" & Chr(10) & " " & Chr(10) & " つぎに、直径と円の比ボタンを押します" & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " "
        Label3.BackColor = Color.White
        Label3.ForeColor = Color.Red
        Label3.Text = msg

        ' Marks the centre's rolling path before any drag begins.
        p1 = New Point(xo, BoxH - (yo + Ycir * Unit))
        p2 = New Point(xo + Xl, BoxH - (yo + Ycir * Unit))
        pm = New Pen(Color.Purple, 1)
        g.DrawLine(pm, p1, p2)

        modeFlag = 2
        ifMove = False
        ' Resets the angle, because GetMovingCircle keeps the previous Angcir while Rcir is 0.
        Angcir = 0
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim g = PictureBox1.CreateGraphics()
        Dim msg As String
        Dim p1 As Point
        Dim p2 As Point
        Dim pm As Pen
        Dim brs As SolidBrush
        Dim f As New Font("MS UI Gothic", 14)
        Dim segNum As Integer

        Dim strX As Integer
        Dim strY As Integer


        '/-------------Bottom Label Setting----------/
        msg = " " & Chr(10) & " 直径の下の薄緑の線の左端(青丸）を" & Chr(10) & " クリックし、水平にドラッグします。" & Chr(10) & " ドラッグは、黒の円周に来たら２度目の" & Chr(10) & " クリックで止めます。" & Chr(10) & " " & Chr(10) & " 直径単位のメモリもついています。" & Chr(10) & " " & Chr(10) & " つぎは、結果の整理ボタンを押します。" & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " "
        Label3.ForeColor = Color.Gray
        Label3.Text = msg

        '----------Draw Base Line----------/

        p1 = New Point(xo + (Xcir - Rcir) * Unit, BoxH - (yo + Ycir * Unit))
        p2 = New Point(xo + (Xcir + Rcir) * Unit, BoxH - (yo + Ycir * Unit))

        pm = New Pen(Color.Red, 3)
        g.DrawLine(pm, p1, p2)

        p1 = New Point(xo, BoxH - (yo - 1.5 * Unit))
        p2 = New Point(xo + 2 * Rcir * Unit, BoxH - (yo - 1.5 * Unit))

        g.DrawLine(pm, p1, p2)

        ' The light-green track 2 units below the axis is the line whose left end, the blue dot,
        ' is dragged in mode 3.
        p1 = New Point(xo, BoxH - (yo - 2 * Unit))
        p2 = New Point(xo + Xl, BoxH - (yo - 2 * Unit))
        pm = New Pen(Color.FromArgb(255, 150, 180, 150), 2)
        g.DrawLine(pm, p1, p2)


        p1 = New Point(xo, BoxH - (yo - 3 * Unit))
        p2 = New Point(xo + Xl, BoxH - (yo - 3 * Unit))
        pm = New Pen(Color.Blue, 2)
        g.DrawLine(pm, p1, p2)

        ''Draw segments of one unit diameter and Base Line

        Dim unitD As Double
        ' Ticks fall every tenth of a diameter, and 40 ticks cover four diameters with a long tick
        ' at each whole one. For R = 3: ticks every 0.6 units, long ticks at 6, 12, 18 and 24. The
        ' 18.85 circumference lands just past the third long tick, about 3.14 diameters.
        unitD = 2 * Rcir / 10

        segNum = 1

        Do

            p1 = New Point(xo + segNum * unitD * Unit, BoxH - (yo - 3 * Unit))
            If segNum Mod 10 = 0 Then
                p2 = New Point(xo + segNum * unitD * Unit, BoxH - (yo - 3 * Unit - 20))
            Else
                p2 = New Point(xo + segNum * unitD * Unit, BoxH - (yo - 3 * Unit - 10))
            End If
            g.DrawLine(pm, p1, p2)

            segNum += 1
        Loop Until segNum > 40

        msg = "円周"
        ' The captions are placed 2 or 5 units left of the origin, at the heights of their lines.
        strX = xo - 2 * Unit
        strY = BoxH - (yo + 4)
        brs = New SolidBrush(Color.Black)
        g.DrawString(msg, f, brs, strX, strY)

        msg = "直径"
        strX = xo - 2 * Unit
        strY = BoxH - (yo - 1.5 * Unit + 4)
        brs = New SolidBrush(Color.Red)

        g.DrawString(msg, f, brs, strX, strY)

        ' The blue dot marks the drag start of the green track.
        Call circleFill(g, xo, BoxH - (yo - 2 * Unit), 6, Color.Blue)

        msg = "直径単位目盛"
        strX = xo - 5 * Unit
        strY = BoxH - (yo - 3 * Unit + 4)
        brs = New SolidBrush(Color.Blue)

        g.DrawString(msg, f, brs, strX, strY)

        ' Enters measuring mode with ifMove False, so the next click places the marker.
        modeFlag = 3
        ifMove = False

    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click

        ListBox1.Items.Clear()
        ' Values are appended to the stored captions themselves. Clicking again without Button6
        ' adds a second copy.
        lstr1 = lstr1 & CStr(2 * Rcir) & "         "
        ListBox1.Items.Add(lstr1)

        ' The circumference is computed as 6.28·R rather than taken from Xcir, and the pi row is
        ' always 3.14. For R = 3 the list shows 6 and 18.84.
        lstr2 = lstr2 & CStr(6.28 * Rcir) & "   "
        ListBox1.Items.Add(lstr2)

        ListBox1.Items.Add(" ")

        lstr3 = lstr3 & CStr(3.14) & "      "
        ListBox1.Items.Add(lstr3)

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Base Circle
        Dim g = PictureBox1.CreateGraphics()
        Dim msg As String
        Label2.Text = ""
        msg = " " & Chr(10) & " 原点をクリックして、Ｙ軸に沿って" & Chr(10) & " ドラッグします。" & Chr(10) & " " & Chr(10) & " 円が現れます。" & Chr(10) & " ２度目のクリックで、円を確定します。" & Chr(10) & " " & Chr(10) & " つぎに、１周回れボタンを押します。" & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " " & Chr(10) & " "
        Label3.ForeColor = Color.Gray
        Label3.Text = msg

        g.Clear(PictureBox1.BackColor)

        DrawAxis(g)

        modeFlag = 1
        ifMove = False

        ' Unlike Button1, this also rebuilds the list from bare captions, so Button5 starts fresh.
        ListBox1.Items.Clear()

        lstr1 = "     直径　"
        lstr2 = "     円周　"
        lstr3 = "  円周率　"
        ListBox1.Items.Add(lstr1)
        ListBox1.Items.Add(lstr2)
        ListBox1.Items.Add(" ")
        ListBox1.Items.Add(lstr3)
    End Sub
End Class

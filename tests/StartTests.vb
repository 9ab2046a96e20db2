<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ''' <summary>
    ''' Sub Main runs Form1; its button opens Form2 over it, 終了 brings Form1 forward with Form2
    ''' left open, and the button brings the same Form2 forward again.
    ''' </summary>
    <Fact>
    Public Sub Form1OpensForm2AndEndBringsForm1Forward()
        Dim seen As New List(Of Color)
        Dim opened As Form2 = Nothing, reopened As Form2 = Nothing
        Dim openAfterEnd As Boolean
        Dim failure As Exception = Nothing
        Dim check As EventHandler = Nothing
        check = Sub()
                    RemoveHandler Application.Idle, check
                    Try
                        Dim b = frm1.Button1
                        Dim p = b.PointToScreen(New Point(b.Width \ 2, b.Height \ 2))
                        seen.Add(ScreenCopy.Pixel(p))
                        b.PerformClick()
                        opened = Application.OpenForms.OfType(Of Form2)().Single()
                        seen.Add(ScreenCopy.Pixel(p))
                        opened.Button4.PerformClick()
                        seen.Add(ScreenCopy.Pixel(p))
                        openAfterEnd = opened.Visible
                        b.PerformClick()
                        reopened = Application.OpenForms.OfType(Of Form2)().Single()
                        seen.Add(ScreenCopy.Pixel(p))
                    Catch ex As Exception
                        failure = ex
                    Finally
                        For Each f In Application.OpenForms.OfType(Of Form2)().ToList()
                            f.Close()
                        Next
                        frm1.Close()
                    End Try
                End Sub
        AddHandler Application.Idle, check
        Main()

        Assert.Null(failure)
        Assert.True(openAfterEnd)
        Assert.Same(opened, reopened)
        ' Form1's yellow button shows only while Form1 is in front of Form2.
        Dim onTop = seen.Select(Function(c) c.ToArgb() = Color.Yellow.ToArgb())
        Assert.Equal({True, False, True, False}, onTop)
    End Sub
End Class

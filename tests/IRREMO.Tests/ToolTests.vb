Public Class ToolTests

    ' The colour drawn on the screen at a point of the pulse view's picture.
    Public Shared Function Drawn(ByVal view As IRREMO_VB.IRRemoPulseView, ByVal x As Integer, ByVal y As Integer) As Color
        Return DirectCast(view.Invoke(New Func(Of Color)(Function()
                                                            Using shot As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(shot)
                                                                g.CopyFromScreen(view.PictureBox1.PointToScreen(New Point(x, y)), Point.Empty, New Size(1, 1))
                                                                Return shot.GetPixel(0, 0)
                                                            End Using
                                                        End Function)), Color)
    End Function

    ' Opens the pulse view, checks its lists and draws recording 1 in the first row: a high sample
    ' is drawn 20 px above the row's base line at y = 60.
    Public Shared Sub ViewShowsRecordingOne(ByVal app As App)
        app.Click(app.Main.mnuToolPulseView)
        Dim view = app.Dialog(Of IRREMO_VB.IRRemoPulseView)()
        Assert.Equal(101, view.ComboBox10.Items.Count)
        Assert.Equal("001  TV POWER        ", view.ComboBox1.Items(1))
        App.WaitFor(Function() Drawn(view, 10, 60).ToArgb() = Color.Black.ToArgb())
        Assert.NotEqual(Color.Black.ToArgb(), Drawn(view, 10, 40).ToArgb())
        view.Invoke(New Action(Sub() view.ComboBox1.SelectedIndex = 1))
        App.WaitFor(Function() Drawn(view, 10, 40).ToArgb() = Color.Black.ToArgb())
        view.Invoke(New Action(Sub() view.Close()))
        App.WaitFor(Function() Not view.Visible)
    End Sub

    <Fact>
    Public Sub PulseViewListsTheCommentsAndDrawsTheChosenRecording()
        Using app As New App()
            FileTests.Open(app, FileTests.Save("pulses.ird", FileTests.Data(True)))
            ViewShowsRecordingOne(app)
        End Using
    End Sub

End Class

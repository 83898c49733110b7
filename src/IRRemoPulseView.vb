''' <summary>
''' Builds a viewer that lets the user pick up to ten stored pulse patterns from Form1.AllData_buf
''' and draws each as a square-wave trace on PictureBox1. Load fills ten combo boxes with the same
''' 100 names read from the buffer, and each selection handler records its combo index in
''' PulseNoSelect. Drawing happens only in PulseDisp, called from Timer1_Tick, which turns the timer
''' off again, so the timer works as a one-shot deferred redraw. Load, every selection change and
''' every Paint of PictureBox1 re-arm it, and several requests before a tick collapse into one
''' redraw.
''' </summary>
Public Class IRRemoPulseView

    ''' <summary>
    ''' Holds one combo index per trace row, slots 0 to 9; slot 10 is never used. A value of 0 makes
    ''' PulseDisp draw a flat line for that row.
    ''' </summary>
    Dim PulseNoSelect(10) As Integer 'パルス　データナンバーセレクト　1〜10

    Private Sub IRRemoPulseView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strKeep As String
        Dim strData As String
        Dim AdrNo As Integer

        Me.Text = "パルスビュー : " & Form1.FileName
        strKeep = ""
        AdrNo = &H6440  'パルストップ
        For PulseNo As Integer = 0 To 99

            ' Each name is the 16 raw bytes of its record turned into characters with nothing
            ' trimmed, so any padding bytes stay in the text.
            strData = Chr(Form1.AllData_buf(AdrNo + 0)) _
                    & Chr(Form1.AllData_buf(AdrNo + 1)) _
                    & Chr(Form1.AllData_buf(AdrNo + 2)) _
                    & Chr(Form1.AllData_buf(AdrNo + 3)) _
                    & Chr(Form1.AllData_buf(AdrNo + 4)) _
                    & Chr(Form1.AllData_buf(AdrNo + 5)) _
                    & Chr(Form1.AllData_buf(AdrNo + 6)) _
                    & Chr(Form1.AllData_buf(AdrNo + 7)) _
                    & Chr(Form1.AllData_buf(AdrNo + 8)) _
                    & Chr(Form1.AllData_buf(AdrNo + 9)) _
                    & Chr(Form1.AllData_buf(AdrNo + 10)) _
                    & Chr(Form1.AllData_buf(AdrNo + 11)) _
                    & Chr(Form1.AllData_buf(AdrNo + 12)) _
                    & Chr(Form1.AllData_buf(AdrNo + 13)) _
                    & Chr(Form1.AllData_buf(AdrNo + 14)) _
                    & Chr(Form1.AllData_buf(AdrNo + 15))

            ' These three tests pad the entry number to three digits, so 7 becomes "007  name", 42
            ' becomes "042  name" and 100 stays "100  name".
            If (PulseNo + 1) <= 9 Then
                strKeep = "00" & (PulseNo + 1).ToString & "  " & strData
            End If
            If (PulseNo + 1) >= 10 Then
                If (PulseNo + 1) <= 99 Then
                    strKeep = "0" & (PulseNo + 1).ToString & "  " & strData
                End If
            End If
            If (PulseNo + 1) = 100 Then
                strKeep = (PulseNo + 1).ToString & "  " & strData
            End If

            ComboBox1.Items.Add(strKeep)
            ComboBox2.Items.Add(strKeep)
            ComboBox3.Items.Add(strKeep)
            ComboBox4.Items.Add(strKeep)
            ComboBox5.Items.Add(strKeep)

            ComboBox6.Items.Add(strKeep)
            ComboBox7.Items.Add(strKeep)
            ComboBox8.Items.Add(strKeep)
            ComboBox9.Items.Add(strKeep)
            ComboBox10.Items.Add(strKeep)

            ' Records are 16 bytes apart, so the 100 names occupy &H6440 through &H6A7F.
            AdrNo = AdrNo + &H10
        Next

        ' Setting SelectedIndex to 0 raises SelectedIndexChanged, which stores 0 in PulseNoSelect,
        ' so every row starts out flat.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0

        ComboBox6.SelectedIndex = 0
        ComboBox7.SelectedIndex = 0
        ComboBox8.SelectedIndex = 0
        ComboBox9.SelectedIndex = 0
        ComboBox10.SelectedIndex = 0

        ' Arms the one-shot redraw that paints the first, all-flat view.
        Timer1.Enabled = True

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        PulseNoSelect(0) = ComboBox1.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        PulseNoSelect(1) = ComboBox2.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        PulseNoSelect(2) = ComboBox3.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        PulseNoSelect(3) = ComboBox4.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        PulseNoSelect(4) = ComboBox5.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        PulseNoSelect(5) = ComboBox6.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        PulseNoSelect(6) = ComboBox7.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        PulseNoSelect(7) = ComboBox8.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        PulseNoSelect(8) = ComboBox9.SelectedIndex
        Timer1.Enabled = True
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        PulseNoSelect(9) = ComboBox10.SelectedIndex
        Timer1.Enabled = True
    End Sub


    Private Sub PulseDisp()

        Dim g As Graphics
        Dim px(2048) As Byte
        Dim PulseNo As Integer
        Dim AdrNo As Integer
        Dim AdrNo2 As Integer
        Dim keta As Integer
        Dim dataR As Byte
        Dim retsu As Integer
        Dim chkBit As Byte
        Dim RetuNo As Integer
        Dim x1 As Integer
        Dim x2 As Integer
        Dim y1 As Integer
        Dim y2 As Integer
        Dim y1_Base As Integer

        ' Drawing through CreateGraphics is not kept by the control, so any repaint erases it;
        ' PictureBox1_Paint re-arms the timer so this routine draws everything again afterwards.
        g = PictureBox1.CreateGraphics
        g.FillRectangle(Brushes.LightGray, 0, 0, 4096, 440)
        g.DrawLine(Pens.Black, New Point(0, 26), New Point(4096, 26))

        ' One tick is drawn every 19.084 pixels, one per millisecond by the labels below; ticks at
        ' multiples of 10 rise 14 pixels above the axis at y = 26, multiples of 5 rise 8 and the
        ' rest 4, each continued down the chart in blue, aqua or green-yellow. Tick 214 lands near
        ' x = 4084.
        For No As Integer = 0 To 214
            Dim keta1 As Integer
            keta1 = No Mod 10
            If keta1 = 0 Then
                g.DrawLine(Pens.Black, New Point(CInt(No * 19.084), 12), New Point(CInt(No * 19.084), 26))
                g.DrawLine(Pens.Blue, New Point(CInt(No * 19.084), 27), New Point(CInt(No * 19.084), 430))
            End If
            If keta1 = 5 Then
                g.DrawLine(Pens.Black, New Point(CInt(No * 19.084), 18), New Point(CInt(No * 19.084), 26))
                g.DrawLine(Pens.Aqua, New Point(CInt(No * 19.084), 27), New Point(CInt(No * 19.084), 430))
            End If
            If keta1 <> 0 And keta1 <> 5 Then
                g.DrawLine(Pens.Black, New Point(CInt(No * 19.084), 22), New Point(CInt(No * 19.084), 26))
                g.DrawLine(Pens.GreenYellow, New Point(CInt(No * 19.084), 27), New Point(CInt(No * 19.084), 430))
            End If
        Next

        ' One font serves all the labels and is disposed after them.
        Dim labelFont As New Font("MS UI Gothic", 9)
        ' Labels 0 to 210 mS sit above every tenth tick, for example "10mS" at x = 190.84, the
        ' same spot as tick 10.
        For No As Integer = 0 To 21
            Dim tm As Integer
            tm = No * 10
            g.DrawString(tm.ToString & "mS", labelFont, Brushes.Blue, tm * 19.084, 0)
        Next
        labelFont.Dispose()

        chkBit = 1
        For RetuNo = 0 To 9
            PulseNo = PulseNoSelect(RetuNo)
            ' A combo index n above 0 reads the 256 bytes that start at (n - 1) * &H100, so index
            ' 3 reads &H200 to &H2FF.
            If PulseNo <> 0 Then
                AdrNo = (PulseNo - 1) * &H100
                AdrNo2 = 0
                keta = 0
                For ByteNo As Integer = 0 To 255
                    dataR = Form1.AllData_buf(AdrNo + AdrNo2)
                    For retsu = 0 To 7
                        ' Bits are unpacked lowest first; byte &H05 gives 1, 0, 1, 0, 0, 0, 0, 0.
                        ' Each byte yields 8 entries, so 256 bytes fill px(0) to px(2047).
                        px(keta) = dataR And chkBit
                        dataR = dataR \ 2
                        keta = keta + 1
                    Next
                    AdrNo2 = AdrNo2 + 1
                Next
            Else
                ' Clearing is needed because px is reused across rows and would otherwise still
                ' hold the previous row's bits.
                For i As Integer = 0 To 2047
                    px(i) = 0
                Next
            End If

            ' Rows are 40 pixels apart, and a 1 bit is drawn 20 pixels above the baseline: row 0
            ' has its baseline at y = 60 and its high level at y = 40, and row 9 has its baseline
            ' at y = 420.
            y1_Base = RetuNo * 40 + 60
            ' Each bit spans 2 pixels, so about 9.5 bits fit in one 19.084-pixel millisecond. The
            ' loop stops at 2046 because each segment also reads px(i + 1), and it ends at x =
            ' 4094.
            For i As Integer = 0 To 2046
                x1 = i * 2
                x2 = (i + 1) * 2
                y1 = (px(i) * -20) + y1_Base
                y2 = (px(i + 1) * -20) + y1_Base
                g.DrawLine(Pens.Black, New Point(x1, y1), New Point(x2, y2))
            Next

        Next

        g.Dispose()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        PulseDisp()
        ' Disabling the timer after one draw keeps the chart from being redrawn on every interval.
        Timer1.Enabled = False
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Timer1.Enabled = True
    End Sub

End Class

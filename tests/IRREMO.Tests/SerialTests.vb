' Connecting and the four transfers, with the serial stand-in and its unit behind SerialPort1.
Public Class SerialTests
    Implements IDisposable

    ' The unit's memory on COM1, the port that an IRREMO.dat of "0" sets.
    Private Shared ReadOnly Unit As String = Path.Combine(App.Folder, "COM1.bin")

    ' As .NET does under a debugger, a control touched from another thread than its own throws.
    Public Sub New()
        ' xUnit makes a new instance for each test, and the tests run one at a time. With this
        ' set, a control touched from the port's worker thread fails the test.
        Control.CheckForIllegalCrossThreadCalls = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Reset so the other test classes run without the check.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Shared Function Connected(Optional ByVal memory As Byte() = Nothing) As App
        ' The unit's memory file is written before the app starts. Nothing gives 27264 zero bytes.
        File.WriteAllBytes(Unit, If(memory, New Byte(27263) {}))
        ' "0" selects item 0, COM1, so the port reads and writes COM1.bin.
        Dim app As New App({"0"})
        app.Click(app.Main.mnuFileJoin)
        ' The If gives Nothing while Join is still enabled. Once it is disabled, the status text
        ' is compared with the connected text.
        Assert.Equal("接続中", app.Eventually(Function() If(app.Main.mnuFileJoin.Enabled, Nothing, app.Main.ToolStripStatusLabel1.Text)))
        Return app
    End Function

    Private Shared Function Status(ByVal app As App, ByVal text As String, Optional ByVal seconds As Integer = 20) As String
        ' Polls the second status label until it equals text. The all-data send is given a longer
        ' wait.
        Return app.Eventually(Function() If(app.Main.ToolStripStatusLabel2.Text = text, text, Nothing), seconds)
    End Function

    <Fact>
    Public Sub ConnectAndDisconnect()
        Using app As App = Connected()
            app.Click(app.Main.mnuFileDisJoin)
            ' Disconnecting enables Join again and clears the connection status.
            Assert.True(app.Eventually(Function() app.Main.mnuFileJoin.Enabled))
            Assert.Equal("", app.Get(Function() app.Main.ToolStripStatusLabel1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithNoPortSetAsksForOne()
        Using app As New App({})
            app.Click(app.Main.mnuFileJoin)
            Dim box = app.Message()
            ' An empty IRREMO.dat sets no port, so Join asks for one and stays enabled.
            Assert.Equal("COMポートを設定してください。", App.Text(box))
            App.Answer(box, DialogResult.OK)
            Assert.True(app.Get(Function() app.Main.mnuFileJoin.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub TransferBeforeConnectingAsksToConnect()
        Using app As New App({"0"})
            app.Click(app.Main.mnuToolEditDataSend)
            Dim box = app.Message()
            ' The port is set but not connected, so a transfer asks to connect first.
            Assert.Equal("ファイル(F)メニューから接続を選択してください。", App.Text(box))
            App.Answer(box, DialogResult.OK)
        End Using
    End Sub

    <Fact>
    Public Sub EditDataReceiveShowsTheUnitsSwitchesAndComments()
        Dim memory(27263) As Byte
        ' ERE reads the edit data from 25600 of the unit's memory; here switch 1 is 21.
        Array.Copy(FileTests.Data(False, 21), 0, memory, 25600, 1664)
        Using app As App = Connected(memory)
            app.Click(app.Main.mnuToolEditDataReceive)
            Status(app, "データ受信完了")
            Assert.Equal("21", app.Get(Function() app.Main.MaskedTextBox1.Text.Trim()))
            Assert.Equal("TV POWER        ", app.Get(Function() app.Main.TextBox1.Text))
        End Using
    End Sub

    <Fact>
    Public Sub AllDataReceiveTakesThePulsesAndSavesThemAsAFullFile()
        ' The unit holds the full file without its last byte, the 27264 bytes that ARE sends.
        Dim memory As Byte() = FileTests.Data(True).Take(27264).ToArray()
        Dim p As String = Path.Combine(App.Folder, "received.ird")
        File.Delete(p)
        Using app As App = Connected(memory)
            app.Click(app.Main.mnuToolAllDataReceive)
            Status(app, "データ受信完了")
            ' Received data counts as new data with pulses.
            Assert.Equal("IRREMO : 新規データ(パルスデータあり)", app.Get(Function() app.Main.Text))
            ToolTests.ViewShowsRecordingOne(app)
            app.ChooseFile(app.Main.mnuFileSaveAs, app.Main.SaveFileDialog1, p)
            app.Eventually(Function() app.Main.Text.Contains("received"))
        End Using
        ' Save As writes the 27264 received bytes plus a zero byte, which is the 27265-byte full
        ' size.
        Assert.Equal(memory.Concat({CByte(0)}), File.ReadAllBytes(p))
    End Sub

    <Fact>
    Public Sub EditDataSendWritesTheEditsIntoTheUnit()
        Using app As App = Connected()
            app.Do(Sub()
                       app.Main.MaskedTextBox3.Text = "45"
                       app.Main.TextBox4.Text = "CH UP"
                   End Sub)
            app.Click(app.Main.mnuToolEditDataSend)
            ' EWR writes only from 25600, so the pulse part of the unit stays zero.
            Status(app, "データ送信完了")
        End Using
        Dim memory As Byte() = File.ReadAllBytes(Unit)
        ' Switch 3 is at 25602, and comment 4 is at 25600 + 64 + 3 * 16.
        Assert.Equal(45, memory(25602))
        Assert.Equal("CH UP           ", FileTests.Ascii(memory, 25600 + 64 + 3 * 16, 16))
        Assert.Equal(New Byte(25599) {}, memory.Take(25600))
    End Sub

    <Fact>
    Public Sub AllDataSendWritesTheOpenedFileIntoTheUnit()
        Using app As App = Connected()
            FileTests.Open(app, FileTests.Save("send.ird", FileTests.Data(True)))
            app.Click(app.Main.mnuToolAllDataSend)
            ' AWR writes all 27264 bytes, so the wait is longer.
            Status(app, "データ送信完了", 300)
        End Using
        ' The unit now holds the opened file less its last byte.
        Assert.Equal(FileTests.Data(True).Take(27264), File.ReadAllBytes(Unit))
    End Sub

End Class

''' <summary>
''' Builds data files beside the program and drives Open, Save, Save As, Import, New and Exit
''' through the menus, checking the title, the fields, the file bytes and the message boxes. Data
''' makes the two file sizes the program accepts, and Save and WithReadOnly place them beside the
''' program. Open waits until the title names the file, so later steps act on that file. Tests that
''' check saved bytes read them after the Using block, once Dispose has closed the program.
''' </summary>
Public Class FileTests

    ' A data file: 27265 bytes with pulse data (recording 1 all high) or the 1665 bytes of edit data
    ' alone; switch 1 is 7 and comment 1 is "TV POWER".
    Public Shared Function Data(ByVal withPulses As Boolean, Optional ByVal switch1 As Byte = 7) As Byte()
        ' The edit data is 1665 bytes. Bytes 0-63 come before the comments, and switch n is at
        ' byte n - 1, as the Save tests show. The 100 comments of 16 bytes fill 64-1663 with
        ' spaces, and the last byte stays zero.
        Dim edit(1664) As Byte
        For i As Integer = 64 To 1663
            edit(i) = &H20
        Next
        edit(0) = switch1
        Text.Encoding.ASCII.GetBytes("TV POWER").CopyTo(edit, 64)
        If Not withPulses Then Return edit
        ' The full file is 27265 bytes: the pulse data before 25600, then the edit data, then a
        ' zero byte. Bytes 0-255 set to FF make recording 1 all high.
        Dim all(27264) As Byte
        For i As Integer = 0 To 255
            all(i) = &HFF
        Next
        ' Only 1664 of the 1665 edit bytes are copied, so the last byte of the full file stays
        ' zero, like the last byte of the edit-only file.
        Array.Copy(edit, 0, all, 25600, 1664)
        Return all
    End Function

    Public Shared Function Ascii(ByVal bytes As Byte(), ByVal start As Integer, ByVal length As Integer) As String
        Return Text.Encoding.ASCII.GetString(bytes, start, length)
    End Function

    ' Writes a file beside the program.
    Public Shared Function Save(ByVal name As String, ByVal bytes As Byte()) As String
        ' Every file goes into the program's folder, so a reused name such as full.ird is
        ' overwritten by each test that saves it.
        Dim p As String = Path.Combine(App.Folder, name)
        File.WriteAllBytes(p, bytes)
        Return p
    End Function

    ' Hands act a file beside the program that is marked read-only; chattr +i makes it read-only for
    ' root too.
    Public Shared Sub WithReadOnly(ByVal name As String, ByVal bytes As Byte(), ByVal act As Action(Of String))
        Dim p As String = Save(name, bytes)
        ' The attribute is set before chattr +i, which would then forbid changing it. Finally
        ' undoes the two steps in reverse order, so a later test can overwrite the file.
        File.SetAttributes(p, FileAttributes.ReadOnly)
        ' WaitForExit makes sure the file is immutable before act runs.
        Process.Start("chattr", "+i " & p).WaitForExit()
        Try
            act(p)
        Finally
            Process.Start("chattr", "-i " & p).WaitForExit()
            File.SetAttributes(p, FileAttributes.Normal)
        End Try
    End Sub

    ' 開く, and waits for the file's name in the title.
    Public Shared Sub Open(ByVal app As App, ByVal p As String)
        ' ChooseFile only waits for the dialog to close, so the file may still be loading when it
        ' returns.
        app.ChooseFile(app.Main.mnuFileOpen, app.Main.OpenFileDialog1, p)
        ' The title naming the file is the sign that loading has ended.
        app.Eventually(Function() app.Main.Text.Contains(Path.GetFileName(p)))
    End Sub

    <Fact>
    Public Sub OpenTellsTheKindOfFileByItsSize()
        Using app As New App()
            Dim f = app.Main
            Open(app, Save("full.ird", Data(True)))
            ' A file of 27265 bytes opens with pulse data: switch 1 comes from byte 25600, comment
            ' 1 from 25664, and the pulse view is enabled.
            Assert.Equal("IRREMO : full.ird(パルスデータあり)", app.Get(Function() f.Text))
            Assert.Equal("7", app.Get(Function() f.MaskedTextBox1.Text.Trim()))
            Assert.Equal("TV POWER        ", app.Get(Function() f.TextBox1.Text))
            Assert.True(app.Get(Function() f.mnuToolPulseView.Enabled))

            ' The 1665-byte file opens even while it is read-only. With no pulse data, the pulse
            ' view is disabled.
            WithReadOnly("edit.ird", Data(False, 9), Sub(p) Open(app, p))
            Assert.Equal("IRREMO : edit.ird(パルスデータなし)", app.Get(Function() f.Text))
            Assert.Equal("9", app.Get(Function() f.MaskedTextBox1.Text.Trim()))
            Assert.False(app.Get(Function() f.mnuToolPulseView.Enabled))

            ' A file of 100 bytes is neither accepted size. A message says it is not a data file,
            ' and the unchanged title shows the previous file stays open.
            app.ChooseFile(f.mnuFileOpen, f.OpenFileDialog1, Save("other.ird", New Byte(99) {}))
            Dim box = app.Message()
            Assert.Equal("IRREMOのデータファイルではありません。", App.Text(box))
            App.Answer(box, DialogResult.OK)
            Assert.Equal("IRREMO : edit.ird(パルスデータなし)", app.Get(Function() f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesTheEditsIntoTheOpenedFile()
        ' The file is written before the app starts, and its bytes are read only after Dispose.
        Dim p As String = Save("full.ird", Data(True))
        Using app As New App()
            Dim f = app.Main
            Open(app, p)
            app.Do(Sub()
                       f.MaskedTextBox2.Text = "12"
                       f.TextBox2.Text = "VOL UP"
                   End Sub)
            app.Click(f.mnuFileSave)
            ' Switch 2 is byte 1 of the edit data. Waiting on EditData_buf_org(1) lets the save
            ' finish before the next file is opened.
            app.Eventually(Function() f.EditData_buf_org(1) = 12)

            ' A file marked read-only opens, is not written, and the edits stay.
            WithReadOnly("locked.ird", Data(False), Sub(locked)
                                                        Open(app, locked)
                                                        app.Do(Sub() f.TextBox3.Text = "MUTE")
                                                        ' Saving now targets locked.ird, not full.ird, so
                                                        ' the failed save cannot change the bytes checked at
                                                        ' the end.
                                                        app.Click(f.mnuFileSave)
                                                        Dim box = app.Message()
                                                        Assert.Equal("ファイルが保存できません。", App.Text(box))
                                                        App.Answer(box, DialogResult.OK)
                                                        ' After the failed save, the typed comment is still
                                                        ' in its box.
                                                        Assert.Equal("MUTE", app.Get(Function() f.TextBox3.Text.Trim()))
                                                    End Sub)
        End Using
        Dim saved As Byte() = File.ReadAllBytes(p)
        ' The file keeps its full size with pulse data.
        Assert.Equal(27265, saved.Length)
        ' Switch 2 is at 25600 + 1 and comment 2 at 25600 + 64 + 16 = 25680. The pulse bytes
        ' before 25600 are written back unchanged.
        Assert.Equal(12, saved(25601))
        Assert.Equal("VOL UP          ", Ascii(saved, 25680, 16))
        Assert.Equal(Data(True).Take(25600), saved.Take(25600))
    End Sub

    <Fact>
    Public Sub SaveOfNewDataGoesThroughSaveAsAndAsksBeforeOverwriting()
        ' A 10-byte taken.ird exists before the save, so the program must ask before overwriting
        ' it.
        Dim p As String = Save("taken.ird", New Byte(9) {})
        Using app As New App()
            Dim f = app.Main
            app.Click(f.mnuFileNew)
            app.Do(Sub() f.MaskedTextBox12.Text = "200")
            ' New data has no file yet, so Save opens the save dialog, which is answered with the
            ' taken path.
            app.ChooseFile(f.mnuFileSave, f.SaveFileDialog1, p)
            Dim box = app.Message()
            Assert.Equal("同じ名前のファイルがあります。上書きしますか?", App.Text(box))
            App.Answer(box, DialogResult.No)
            ' Answering No leaves the 10-byte file as it was.
            Assert.Equal(10, New FileInfo(p).Length)

            app.ChooseFile(f.mnuFileSaveAs, f.SaveFileDialog1, p)
            App.Answer(app.Message(), DialogResult.Yes)
            ' Save As asks again; after Yes, the title names the file as edit data without pulses.
            Assert.Equal("IRREMO : taken.ird(パルスデータなし)", app.Eventually(Function() If(f.Text.Contains("taken"), f.Text, Nothing)))
        End Using
        Dim saved As Byte() = File.ReadAllBytes(p)
        ' New data is saved at the 1665-byte edit size. Switch 12 is byte 11, so 200 lands there.
        Assert.Equal(1665, saved.Length)
        Assert.Equal(200, saved(11))
    End Sub

    <Fact>
    Public Sub ImportTakesTheEditDataAndKeepsThePulses()
        Dim p As String = Save("full.ird", Data(True))
        Using app As New App()
            Dim f = app.Main
            Open(app, p)
            ' Import only reads the edit-only file, so it works while the file is read-only. It
            ' takes the edit data into the open full file.
            WithReadOnly("edit.ird", Data(False, 33), Sub(e) app.ChooseFile(f.mnuFileImport, f.OpenFileDialog1, e))
            Assert.Equal("33", app.Eventually(Function() If(f.MaskedTextBox1.Text.Trim() = "33", "33", Nothing)))
            app.Click(f.mnuFileSave)
            ' EditData_buf_org(0) holds switch 1 once the save has gone through.
            app.Eventually(Function() f.EditData_buf_org(0) = 33)
        End Using
        Dim saved As Byte() = File.ReadAllBytes(p)
        ' The imported switch 1 is at 25600, and byte 255, the end of recording 1, still holds FF.
        Assert.Equal(33, saved(25600))
        Assert.Equal(&HFF, saved(255))
    End Sub

    <Fact>
    Public Sub NewAndExitAskBeforeDroppingEdits()
        Using app As New App()
            Dim f = app.Main
            app.Do(Sub() f.TextBox5.Text = "EDITED")
            app.Click(f.mnuFileNew)
            ' An edit made since the start makes New ask before dropping it.
            Dim box = app.Message()
            Assert.Equal("編集中の文書を保存せずに閉じますか?", App.Text(box))
            ' No keeps the edit in its box.
            App.Answer(box, DialogResult.No)
            Assert.Equal("EDITED", app.Get(Function() f.TextBox5.Text.Trim()))

            app.Click(f.mnuFileNew)
            ' Yes clears the boxes. Eventually is needed because New runs on after the message box
            ' closes.
            App.Answer(app.Message(), DialogResult.Yes)
            Assert.Equal("", app.Eventually(Function() If(f.TextBox5.Text.Trim() = "", "", Nothing)))

            app.Do(Sub() f.TextBox5.Text = "EDITED")
            app.Click(f.mnuFileExit)
            ' Exit asks the same question.
            App.Answer(app.Message(), DialogResult.No)
            ' No leaves the window open. Dispose later answers Yes when it closes the window.
            Assert.True(app.Get(Function() f.Visible))
        End Using
    End Sub

End Class

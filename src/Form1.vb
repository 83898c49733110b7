' Edits and transfers a block of settings and comment data, loads and saves it as one of two
' binary file formats, and exchanges it with a device over a serial port. EditData_buf holds the
' editable area: twelve numeric settings plus 100 comments of 16 bytes, shown one page of 20
' comments at a time. When pulse data is loaded, AllData_buf holds the full image and carries a
' copy of the edit area at offset 25600. FileSave_WriteSub must run before any dirty check, save
' or send, so that what is on screen reaches the buffers. Transfers are driven by flags that the
' tool methods set, Timer1_Tick uses to send 16-byte blocks, and SerialPort1_DataReceived uses to
' read blocks and check the device's 16-byte answers.
Imports System.IO
Imports System.Text

Public Class Form1

    ''' <summary>
    ''' Line ending appended to every command; FileJoin sets it to CR LF before the first transfer
    ''' can be started.
    ''' </summary>
    Public nlTransmit As String
    Public Comment_Buf(100) As String
    ''' <summary>
    ''' Scratch string holding the 16 characters of one comment while it moves between a text box
    ''' and EditData_buf.
    ''' </summary>
    Public Comment_Buf_Work As String
    Dim fileFilter As String = "IRREMOデータ|*.ird|すべてのファイル|*.*"
    ''' <summary>
    ''' Full path of the file last opened or saved; FileSave writes to this path, so it must already
    ''' be set before FileSave is reached with a real name.
    ''' </summary>
    Dim currentFileName As String
    Dim title As String = "IRREMO"
    ''' <summary>
    ''' Display name of the current document; while it still equals newFileName the document has no
    ''' file, and FileSave routes to FileSaveAs.
    ''' </summary>
    Public FileName As String = "新規データ"
    Dim newFileName As String = "新規データ"
    ''' <summary>
    ''' Zero-based port index read from the settings file: 0 selects COM1 and 19 selects COM20; -1
    ''' means no port has been set, and FileJoin refuses to connect.
    ''' </summary>
    Public ComPort As Integer
    ''' <summary>
    ''' Comment page on screen, kept in the range 1 to 5 by Button1_Click and Button2_Click; each
    ''' page shows 20 of the 100 comments.
    ''' </summary>
    Public CommentPageNo As Integer
    ''' <summary>
    ''' Number of 16-byte blocks received so far, shared by the edit-data receive (104 blocks) and
    ''' the all-data receive (1704 blocks).
    ''' </summary>
    Public ER_Count As Integer
    ''' <summary>
    ''' Number of 16-byte blocks Timer1_Tick has sent; multiplied by 16 it gives the offset of the
    ''' next block.
    ''' </summary>
    Public WR_Count As Integer
    ''' <summary>
    ''' Timer ticks spent waiting for the ready answer; at 25 Timer1_Tick gives up.
    ''' </summary>
    Public xW_ReadyCount As Integer
    ''' <summary>
    ''' Full image including pulse data. Bytes 0 to 27263 (1704 blocks of 16) are read, sent and
    ''' received; the edit area is the last 1664 of them, 25600 to 27263. Writing the whole array
    ''' produces the 27265-byte file size that FileOpen recognises.
    ''' </summary>
    Public AllData_buf(27264) As Byte
    ''' <summary>
    ''' Edit area: bytes 0 to 11 are the settings shown in MaskedTextBox1 to 12, and bytes 64 to
    ''' 1663 hold 100 comments of 16 bytes. Writing the whole array produces the 1665-byte file size
    ''' for data without pulses.
    ''' </summary>
    Public EditData_buf(1664) As Byte
    ''' <summary>
    ''' Snapshot of the edit area taken when a document is created, opened, imported or saved; any
    ''' byte that differs from EditData_buf marks unsaved edits.
    ''' </summary>
    Public EditData_buf_org(1664) As Byte
    Public WR_buf(16) As Byte
    Public ReadyAnswer_buf(16) As Byte
    Public CompleteAnswer_buf(16) As Byte
    ''' <summary>
    ''' True when AllData_buf holds pulse data; it decides which format is saved and whether
    ''' all-data send, import and the pulse view are enabled.
    ''' </summary>
    Public Buf_AllData As Boolean
    ''' <summary>
    ''' Set by PresentPageData_save when a comment cannot be stored as bytes; callers check it,
    ''' reset it and abort their action.
    ''' </summary>
    Public PageDataSaveError As Boolean
    ''' <summary>
    ''' The four Select flags name the active transfer: edit receive, all receive, edit send, all
    ''' send. Each tool method sets exactly one of them and clears the rest.
    ''' </summary>
    Public ER_Select As Boolean
    Public AR_Select As Boolean
    Public EW_Select As Boolean
    Public AW_Select As Boolean
    ''' <summary>
    ''' The CompleteWait flags mean every block has moved and SerialPort1_DataReceived is waiting
    ''' for the device's 16-byte completion answer.
    ''' </summary>
    Public ER_CompleteWait As Boolean
    Public AR_CompleteWait As Boolean
    Public EW_CompleteWait As Boolean
    Public AW_CompleteWait As Boolean
    ''' <summary>
    ''' The ReadyWait flags mean a send command was written and the device's 16-byte ready answer is
    ''' awaited before any block is sent.
    ''' </summary>
    Public EW_ReadyWait As Boolean
    Public AW_ReadyWait As Boolean
    ''' <summary>
    ''' Set when the ready answer matches; Timer1_Tick sends blocks only while this is true.
    ''' </summary>
    Public xW_ReadyOK As Boolean
    ''' <summary>
    ''' Settings file kept beside the executable; only its first line, the port index, is used.
    ''' </summary>
    Dim datPath As String = My.Application.Info.DirectoryPath & "\IRREMO.dat"
    ''' <summary>
    ''' Settings lines; Form1_Load reads at most two, and DataFileWrite writes back only the first.
    ''' </summary>
    Public dat(105) As String
    Dim helpFileName As String = "IRREMO.html"

    ''' <summary>
    ''' Ensures the settings file exists, reads the port index from it, and starts with a blank
    ''' document on page 1.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'DATファイル読込
        dat(0) = -1
        ' OpenOrCreate makes an empty file when none exists; if even that fails, the form closes
        ' before reading anything.
        Try
            Dim fs As New FileStream(datPath, FileMode.OpenOrCreate)
            fs.Close()
        Catch ex As Exception
            MessageBox.Show("DATAファイルが作成できません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
            Exit Sub
        End Try
        Dim sr As New StreamReader(datPath, System.Text.Encoding.GetEncoding("shift-jis"))
        Dim i As Integer
        Dim strs As String
        Using sr
            i = 0
            ' The loop body runs at least once; on an empty file ReadLine returns Nothing, and
            ' dat(0) keeps its default. It stops at end of file or after two lines.
            Do
                strs = sr.ReadLine
                If strs IsNot Nothing Then
                    dat(i) = strs
                    i = i + 1
                End If
            Loop Until sr.Peek = -1 Or i = 2
        End Using

        ' The string converts implicitly, so a first line of "3" selects COM4.
        ComPort = dat(0)

        CommentPageNo = 1
        ToolStripStatusLabel1.Text = ""
        ToolStripStatusLabel2.Text = ""

        ' Clears both buffers and the snapshot so the first dirty check finds nothing changed.
        FileNew_Sub()

    End Sub

    Private Sub mnuFileJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileJoin.Click

        FileJoin()

    End Sub

    Private Sub mnuFileDisJoin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileDisJoin.Click

        FileDisJoin()

    End Sub

    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click

        FileNew()

    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click

        FileOpen()

    End Sub

    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click

        FileSave()

    End Sub

    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click

        FileSaveAs()

    End Sub

    Private Sub mnuFileImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileImport.Click

        FileImport()

    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click

        Me.Close()

    End Sub

    Private Sub mnuToolEditDataReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolEditDataReceive.Click

        ToolEditDataReceive()

    End Sub

    Private Sub mnuToolAllDataReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolAllDataReceive.Click

        ToolAllDataReceive()

    End Sub

    Private Sub mnuToolEditDataSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolEditDataSend.Click

        ToolEditDataSend()

    End Sub

    Private Sub mnuToolAllDataSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolAllDataSend.Click

        ToolAllDataSend()

    End Sub

    Private Sub mnuToolPulseView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolPulseView.Click

        PulseView()

    End Sub

    Private Sub mnuToolSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolSet.Click

        ToolSet()

    End Sub

    Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpIndex.Click

        HelpIndex()

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        HelpAbout()

    End Sub

    ''' <summary>
    ''' Lets the window close only if the edit area matches the snapshot or the user agrees to drop
    ''' the changes.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer

        ' Pulls the current page from the controls into the buffers first, so edits still only on
        ' screen count as changes.
        FileSave_WriteSub()

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中の文書を保存せずに閉じますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                ' Any answer other than Yes cancels the close and keeps the form open.
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the configured COM port; a disabled join menu item then marks the connection as open
    ''' for the transfer methods.
    ''' </summary>
    Private Sub FileJoin()

        If ComPort = -1 Then
            MessageBox.Show("COMポートを設定してください。", "接続", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Index 4 gives COM5. An index above 19 matches no case and leaves PortName as it was
        ' before.
        Select Case ComPort
            Case 0
                SerialPort1.PortName = "COM1"
            Case 1
                SerialPort1.PortName = "COM2"
            Case 2
                SerialPort1.PortName = "COM3"
            Case 3
                SerialPort1.PortName = "COM4"
            Case 4
                SerialPort1.PortName = "COM5"
            Case 5
                SerialPort1.PortName = "COM6"
            Case 6
                SerialPort1.PortName = "COM7"
            Case 7
                SerialPort1.PortName = "COM8"
            Case 8
                SerialPort1.PortName = "COM9"
            Case 9
                SerialPort1.PortName = "COM10"
            Case 10
                SerialPort1.PortName = "COM11"
            Case 11
                SerialPort1.PortName = "COM12"
            Case 12
                SerialPort1.PortName = "COM13"
            Case 13
                SerialPort1.PortName = "COM14"
            Case 14
                SerialPort1.PortName = "COM15"
            Case 15
                SerialPort1.PortName = "COM16"
            Case 16
                SerialPort1.PortName = "COM17"
            Case 17
                SerialPort1.PortName = "COM18"
            Case 18
                SerialPort1.PortName = "COM19"
            Case 19
                SerialPort1.PortName = "COM20"
        End Select

        nlTransmit = vbCr & vbLf

        Err.Clear()
        Try
            SerialPort1.Open()
            ' Drops bytes that arrived before this session, so they are not taken for data blocks
            ' or answers.
            SerialPort1.DiscardInBuffer()
            ' The transfer methods test mnuFileJoin.Enabled to learn whether a port is open, so
            ' this must change only after Open succeeds.
            mnuFileJoin.Enabled = False
            ToolStripStatusLabel1.Text = "接続中"
        Catch ex As Exception
            ' After a failed open the menu stays enabled, so the user can fix the setting and try
            ' again.
            SerialPort1.Close()
            MessageBox.Show("COMポートがオープンできません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mnuFileJoin.Enabled = True
            ToolStripStatusLabel1.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' Closes the port and resets every counter and transfer flag, so a transfer cut off midway
    ''' leaves nothing for Timer1_Tick or SerialPort1_DataReceived to act on.
    ''' </summary>
    Private Sub FileDisJoin()

        SerialPort1.Close()
        mnuFileJoin.Enabled = True
        ToolStripStatusLabel1.Text = ""
        ToolStripStatusLabel2.Text = ""
        ReceiveSendMenuNoSelect()
        ER_Count = 0
        WR_Count = 0
        xW_ReadyCount = 0
        ER_Select = False
        AR_Select = False
        EW_Select = False
        AW_Select = False
        ER_CompleteWait = False
        AR_CompleteWait = False
        EW_CompleteWait = False
        AW_CompleteWait = False
        EW_ReadyWait = False
        AW_ReadyWait = False
        xW_ReadyOK = False

    End Sub

    ''' <summary>
    ''' Starts a blank document after saving the current page from screen and, if the data changed,
    ''' asking whether to discard it.
    ''' </summary>
    Private Sub FileNew()

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer

        PageDataSaveError = False

        ' A comment that cannot be stored sets PageDataSaveError, and the whole action stops so
        ' the user can correct it.
        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中の文書を保存せずに閉じますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        FileNew_Sub()

    End Sub

    ''' <summary>
    ''' Resets the edit area to its blank state and records that state as the unsaved-changes
    ''' baseline.
    ''' </summary>
    Private Sub FileNew_Sub()

        ' Settings bytes 0 to 63 start at zero.
        For i = 0 To 63
            EditData_buf(i) = 0
        Next i
        ' Comment bytes start as spaces (&H20), so each comment shows as 16 blanks rather than
        ' control characters.
        For i = 64 To 1663
            EditData_buf(i) = &H20
        Next i
        CommentNo_Disp()
        ' The screen is refreshed before the snapshot is taken; the snapshot then equals the blank
        ' buffer, so the new document is not dirty.
        PresentPageData_read()

        For i = 0 To 1663
            EditData_buf_org(i) = EditData_buf(i)
        Next i

        Me.Text = title & " : " & newFileName & "(パルスデータなし)"
        ' A new document carries no pulse data, so the menus that need it are disabled below.
        Buf_AllData = False
        FileName = newFileName

        mnuFileImport.Enabled = False
        mnuToolAllDataSend.Enabled = False
        mnuToolPulseView.Enabled = False

    End Sub

    ''' <summary>
    ''' Loads a file after the same save-page and discard checks as FileNew; the file's size alone
    ''' decides its format.
    ''' </summary>
    Private Sub FileOpen()

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer
        Dim AdrNo As Integer
        Dim FileSizeVal As Integer
        Dim FileSizeString As String
        FileSizeString = ""

        PageDataSaveError = False

        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中の文書を保存せずに閉じますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        OpenFileDialog1.Filter = fileFilter
        ' Clears the default name the dialog carries from the designer, so it is not offered as a
        ' file to open.
        If OpenFileDialog1.FileName = "OpenFileDialog1" Then
            OpenFileDialog1.FileName = ""
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            currentFileName = OpenFileDialog1.FileName
            FileSizeVal = My.Computer.FileSystem.GetFileInfo(currentFileName).Length
            ' 27265 bytes means full data with pulses, 1665 means edit area only; any other size
            ' is rejected before the file is opened, and the current document stays.
            If FileSizeVal = 27265 Then
                Buf_AllData = True
                FileSizeString = "(パルスデータあり)"
                mnuFileImport.Enabled = True
                mnuToolAllDataSend.Enabled = True
                mnuToolPulseView.Enabled = True
            ElseIf FileSizeVal = 1665 Then
                Buf_AllData = False
                FileSizeString = "(パルスデータなし)"
                mnuFileImport.Enabled = False
                mnuToolAllDataSend.Enabled = False
                mnuToolPulseView.Enabled = False
            Else
                MessageBox.Show("IRREMOのデータファイルではありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Using brOpen As New BinaryReader([File].Open(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read))
                Try
                    If Buf_AllData = True Then
                        ' Only the 27264 transferable bytes are read; the edit area is then copied
                        ' out of offset 25600 into both EditData_buf and the snapshot.
                        brOpen.Read(AllData_buf, 0, 27264)
                        AdrNo = 25600
                        For i = 0 To 1663
                            EditData_buf(i) = AllData_buf(AdrNo)
                            EditData_buf_org(i) = AllData_buf(AdrNo)
                            AdrNo = AdrNo + 1
                        Next i
                    Else
                        ' Reads straight into the edit area and copies it to the snapshot, so the
                        ' freshly opened data is not dirty.
                        brOpen.Read(EditData_buf, 0, 1664)
                        For i = 0 To 1663
                            EditData_buf_org(i) = EditData_buf(i)
                        Next i
                    End If
                Finally
                    ' The Finally block runs even if a read fails, so the title, names and dialog
                    ' folders always follow the chosen file and the current page is redrawn.
                    Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(currentFileName).Name & FileSizeString
                    FileName = My.Computer.FileSystem.GetFileInfo(currentFileName).Name
                    OpenFileDialog1.FileName = FileName
                    OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(currentFileName).DirectoryName
                    SaveFileDialog1.FileName = FileName
                    SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(currentFileName).DirectoryName
                    brOpen.Close()
                    PresentPageData_read()
                End Try
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Writes to currentFileName in the format chosen by Buf_AllData, and goes to FileSaveAs when
    ''' the document has no file yet.
    ''' </summary>
    Private Sub FileSave()

        Dim i As Integer
        Dim AdrNo As Integer
        Dim FileSizeString As String
        FileSizeString = ""

        If FileName = newFileName Then
            FileSaveAs()
            Exit Sub
        End If

        PageDataSaveError = False

        ' Moves screen edits into EditData_buf and, with pulse data, into AllData_buf, before
        ' anything is written.
        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ' FileMode.Create truncates an existing file; Nothing means it could not be opened, and
        ' the edits remain unsaved.
        Dim fsSave As FileStream = FileSave_Create(currentFileName)
        If fsSave Is Nothing Then
            Exit Sub
        End If

        Using bw As New BinaryWriter(fsSave)
            Try
                If Buf_AllData = True Then
                    ' After the write the snapshot is taken from AllData_buf's edit area, which
                    ' FileSave_WriteSub has just made equal to EditData_buf.
                    bw.Write(AllData_buf)
                    AdrNo = 25600
                    For i = 0 To 1663
                        EditData_buf_org(i) = AllData_buf(AdrNo)
                        AdrNo = AdrNo + 1
                    Next i
                    FileSizeString = "(パルスデータあり)"
                Else
                    bw.Write(EditData_buf)
                    For i = 0 To 1663
                        EditData_buf_org(i) = EditData_buf(i)
                    Next i
                    FileSizeString = "(パルスデータなし)"
                End If
            Finally
                Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(currentFileName).Name & FileSizeString
                bw.Close()
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Asks for a path, confirms overwriting with its own prompt, writes the file, and makes that
    ''' path the current file.
    ''' </summary>
    Private Sub FileSaveAs()

        Dim Result As DialogResult
        Dim i As Integer
        Dim AdrNo As Integer
        Dim FileSizeString As String
        FileSizeString = ""

        SaveFileDialog1.FileName = FileName
        ' The dialog's own prompt is off because the Yes/No question below replaces it.
        SaveFileDialog1.OverwritePrompt = False
        SaveFileDialog1.Filter = fileFilter

        'ファイル選択ダイアログを表示する
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            If [File].Exists(SaveFileDialog1.FileName) = True Then
                Result = MessageBox.Show("同じ名前のファイルがあります。上書きしますか?", "ファイルの新規作成", MessageBoxButtons.YesNo)
                If Result <> DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            PageDataSaveError = False

            ' The page is synced only after the user has confirmed the path, so cancelling the
            ' dialog leaves the buffers unchanged.
            FileSave_WriteSub()

            If PageDataSaveError = True Then
                PageDataSaveError = False
                Exit Sub
            End If

            Dim fsSave As FileStream = FileSave_Create(SaveFileDialog1.FileName)
            If fsSave Is Nothing Then
                Exit Sub
            End If

            Using bw As New BinaryWriter(fsSave)
                Try
                    If Buf_AllData = True Then
                        bw.Write(AllData_buf)
                        AdrNo = 25600
                        For i = 0 To 1663
                            EditData_buf_org(i) = AllData_buf(AdrNo)
                            AdrNo = AdrNo + 1
                        Next i
                        FileSizeString = "(パルスデータあり)"
                    Else
                        bw.Write(EditData_buf)
                        For i = 0 To 1663
                            EditData_buf_org(i) = EditData_buf(i)
                        Next i
                        FileSizeString = "(パルスデータなし)"
                    End If
                Finally
                    ' Setting currentFileName here makes later plain saves go to the new path.
                    currentFileName = SaveFileDialog1.FileName
                    Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(currentFileName).Name & FileSizeString
                    FileName = My.Computer.FileSystem.GetFileInfo(currentFileName).Name
                    OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(currentFileName).DirectoryName
                    SaveFileDialog1.FileName = FileName
                    SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(currentFileName).DirectoryName
                    bw.Close()
                End Try
            End Using

        End If

    End Sub

    Private Function FileSave_Create(ByVal saveFileName As String) As FileStream

        ' A file that cannot be written, such as one marked read-only, is left as it is. The
        ' caller gets Nothing and the edits stay unsaved.
        Try
            Return [File].Open(saveFileName, FileMode.Create)
        Catch ex As Exception
            MessageBox.Show("ファイルが保存できません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Sync step every save, dirty check and send relies on: the visible page goes into
    ''' EditData_buf, then, with pulse data loaded, the edit area is copied into AllData_buf. For
    ''' example, EditData_buf(12) lands in AllData_buf(25612).
    ''' </summary>
    Private Sub FileSave_WriteSub()

        Dim i As Integer
        Dim AdrNo As Integer

        PresentPageData_save()

        ' Without pulse data AllData_buf is not written to or saved, so it is left alone.
        If Buf_AllData = True Then
            AdrNo = 25600
            For i = 0 To 1663
                AllData_buf(AdrNo) = EditData_buf(i)
                AdrNo = AdrNo + 1
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Replaces only the edit area from another file of either format, keeping the pulse data
    ''' already loaded in AllData_buf.
    ''' </summary>
    Private Sub FileImport()

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer
        Dim AdrNo As Integer
        Dim FileSizeVal As Integer
        Dim ImportBuf(27264) As Byte
        Dim ImportType As Boolean

        ' Import needs pulse data, because the imported edit area is merged into AllData_buf at
        ' the next sync.
        If Buf_AllData = False Then
            MessageBox.Show("インポートはパルスデータありに対して可能です。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        PageDataSaveError = False

        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中のデータを保存せずにインポートしますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            FileSizeVal = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Length
            If FileSizeVal = 27265 Then
                ImportType = True
            ElseIf FileSizeVal = 1665 Then
                ImportType = False
            Else
                MessageBox.Show("IRREMOのデータファイルではありません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Using brOpen As New BinaryReader([File].Open(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read))
                Try
                    ' From a full file only the edit area at offset 25600 is taken; ImportBuf is a
                    ' local copy, so the loaded pulse data is untouched.
                    If ImportType = True Then
                        brOpen.Read(ImportBuf, 0, 27264)
                        AdrNo = 25600
                        For i = 0 To 1663
                            EditData_buf(i) = ImportBuf(AdrNo)
                            ' The snapshot is set to the imported data, so it is not counted as an
                            ' unsaved edit; title and FileName are kept, so Save writes the merged
                            ' result to the current file.
                            EditData_buf_org(i) = ImportBuf(AdrNo)
                            AdrNo = AdrNo + 1
                        Next i
                    Else
                        brOpen.Read(EditData_buf, 0, 1664)
                        For i = 0 To 1663
                            EditData_buf_org(i) = EditData_buf(i)
                        Next i
                    End If
                Finally
                    brOpen.Close()
                    ' Redraws the current page from the imported edit area.
                    PresentPageData_read()
                End Try
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Starts receiving the 104-block edit area into EditData_buf; SerialPort1_DataReceived does
    ''' the reading once the command is out.
    ''' </summary>
    Private Sub ToolEditDataReceive()

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer

        PageDataSaveError = False

        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中の文書を保存せずに閉じますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        ' An enabled join menu item means no port is open.
        If mnuFileJoin.Enabled = True Then
            MessageBox.Show("ファイル(F)メニューから接続を選択してください。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' Clears all counters and flags from any earlier transfer, so only ER_Select steers
            ' the next bytes that arrive.
            ER_Count = 0
            WR_Count = 0
            xW_ReadyCount = 0
            ER_Select = True
            AR_Select = False
            EW_Select = False
            AW_Select = False
            ER_CompleteWait = False
            AR_CompleteWait = False
            EW_CompleteWait = False
            AW_CompleteWait = False
            EW_ReadyWait = False
            AW_ReadyWait = False
            xW_ReadyOK = False
            ToolStripStatusLabel2.Text = ""
            ' Discards stale bytes so the block count starts at the first byte of this transfer.
            SerialPort1.DiscardInBuffer()
            Try
                ' A bare line ending goes out before the command itself.
                SerialPort1.Write(nlTransmit)
                SerialPort1.Write("ERE" & nlTransmit)
                mnuToolAllDataReceive.Enabled = False
                mnuToolEditDataSend.Enabled = False
                mnuToolAllDataSend.Enabled = False
            Catch ex As Exception
                ' If the write fails, the receive is cancelled so arriving bytes are ignored.
                ER_Select = False
                MessageBox.Show("通信エラー", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Starts receiving the full 1704-block image into AllData_buf, with the same checks and reset
    ''' as the edit-data receive.
    ''' </summary>
    Private Sub ToolAllDataReceive()

        Dim Result As DialogResult
        Dim ComparedFlag As Boolean
        Dim i As Integer

        PageDataSaveError = False

        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        ComparedFlag = False
        For i = 0 To 1663
            If EditData_buf_org(i) <> EditData_buf(i) Then
                ComparedFlag = True
            End If
        Next i

        If ComparedFlag = True Then
            Result = MessageBox.Show("編集中の文書を保存せずに閉じますか?", "IRREMO", MessageBoxButtons.YesNo)
            If Result <> DialogResult.Yes Then
                Exit Sub
            End If
        End If

        If mnuFileJoin.Enabled = True Then
            MessageBox.Show("ファイル(F)メニューから接続を選択してください。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ER_Count = 0
            WR_Count = 0
            xW_ReadyCount = 0
            ER_Select = False
            AR_Select = True
            EW_Select = False
            AW_Select = False
            ER_CompleteWait = False
            AR_CompleteWait = False
            EW_CompleteWait = False
            AW_CompleteWait = False
            EW_ReadyWait = False
            AW_ReadyWait = False
            xW_ReadyOK = False
            ToolStripStatusLabel2.Text = ""
            SerialPort1.DiscardInBuffer()
            Try
                SerialPort1.Write(nlTransmit)
                SerialPort1.Write("ARE" & nlTransmit)
                mnuToolEditDataReceive.Enabled = False
                mnuToolEditDataSend.Enabled = False
                mnuToolAllDataSend.Enabled = False
            Catch ex As Exception
                AR_Select = False
                MessageBox.Show("通信エラー", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Sends the edit area. No discard prompt is needed because sending does not replace the
    ''' buffers.
    ''' </summary>
    Private Sub ToolEditDataSend()

        PageDataSaveError = False

        ' The sync ensures the bytes sent include edits still only on screen.
        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        If mnuFileJoin.Enabled = True Then
            MessageBox.Show("ファイル(F)メニューから接続を選択してください。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ER_Count = 0
            WR_Count = 0
            xW_ReadyCount = 0
            ER_Select = False
            AR_Select = False
            EW_Select = True
            AW_Select = False
            ER_CompleteWait = False
            AR_CompleteWait = False
            EW_CompleteWait = False
            AW_CompleteWait = False
            EW_ReadyWait = False
            AW_ReadyWait = False
            xW_ReadyOK = False
            ToolStripStatusLabel2.Text = ""
            SerialPort1.DiscardInBuffer()
            Try
                SerialPort1.Write(nlTransmit)
                SerialPort1.Write("EWR" & nlTransmit)
                mnuToolEditDataReceive.Enabled = False
                mnuToolAllDataReceive.Enabled = False
                mnuToolAllDataSend.Enabled = False
            Catch ex As Exception
                EW_Select = False
                MessageBox.Show("通信エラー", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
            ' These flags are set after the write, yet the reply cannot be handled earlier:
            ' SerialPort1_DataReceived runs on the form's thread through BeginInvoke, so it waits
            ' until this method returns.
            EW_ReadyWait = True
            AW_ReadyWait = False
            ' From here Timer1 counts ticks until the ready answer arrives, then sends one block
            ' per tick.
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Sends the full image; the sync first copies the edit area into AllData_buf so the image
    ''' carries the current edits.
    ''' </summary>
    Private Sub ToolAllDataSend()

        PageDataSaveError = False

        FileSave_WriteSub()

        If PageDataSaveError = True Then
            PageDataSaveError = False
            Exit Sub
        End If

        If mnuFileJoin.Enabled = True Then
            MessageBox.Show("ファイル(F)メニューから接続を選択してください。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ER_Count = 0
            WR_Count = 0
            xW_ReadyCount = 0
            ER_Select = False
            AR_Select = False
            EW_Select = False
            AW_Select = True
            ER_CompleteWait = False
            AR_CompleteWait = False
            EW_CompleteWait = False
            AW_CompleteWait = False
            EW_ReadyWait = False
            AW_ReadyWait = False
            xW_ReadyOK = False
            ToolStripStatusLabel2.Text = ""
            SerialPort1.DiscardInBuffer()
            Try
                SerialPort1.Write(nlTransmit)
                SerialPort1.Write("AWR" & nlTransmit)
                mnuToolEditDataReceive.Enabled = False
                mnuToolAllDataReceive.Enabled = False
                mnuToolEditDataSend.Enabled = False
            Catch ex As Exception
                AW_Select = False
                MessageBox.Show("通信エラー", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
            EW_ReadyWait = False
            ' Only the all-data ready wait is set, so the ready answer's first byte is checked as
            ' the all-data variant.
            AW_ReadyWait = True
            Timer1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Has two phases. Before the ready answer it counts ticks toward a timeout. After it, it sends
    ''' one 16-byte block per tick, then stops and hands the finish to the completion check in
    ''' SerialPort1_DataReceived.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim i As Integer
        Dim Parcent As Integer

        If xW_ReadyOK = False Then
            xW_ReadyCount = xW_ReadyCount + 1
            ' After 25 ticks with no matching ready answer, the wait ends, whether the answer
            ' never came or did not match.
            If xW_ReadyCount = 25 Then
                xW_ReadyCount = 0
                Timer1.Enabled = False
                EW_ReadyWait = False
                AW_ReadyWait = False
                ' A send still waiting for the ready answer ends here, and the user is told.
                If EW_Select = True Or AW_Select = True Then
                    EW_Select = False
                    AW_Select = False
                    ReceiveSendMenuNoSelect()
                    MessageBox.Show("通信エラー", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If

        If xW_ReadyOK = True Then

            If EW_Select = True Or AW_Select = True Then

                ' Block offset: WR_Count 103 gives 1648, the last block of the edit area, bytes
                ' 1648 to 1663.
                Dim AdrNo = WR_Count * 16

                If EW_Select = True Then
                    For i = 0 To 15
                        WR_buf(i) = EditData_buf(i + AdrNo)
                    Next i
                End If
                If AW_Select = True Then
                    For i = 0 To 15
                        WR_buf(i) = AllData_buf(i + AdrNo)
                    Next i
                End If

                SerialPort1.Write(WR_buf, 0, 16)

                WR_Count = WR_Count + 1

                If EW_Select = True Then
                    ' Integer percent: after 52 of 104 blocks, 5200 \ 104 = 50.
                    Parcent = (WR_Count * 100) \ 104
                    ToolStripStatusLabel2.Text = "データ送信中：" & Parcent.ToString & "%"
                    ' With the last block sent, the timer stops and EW_CompleteWait hands control
                    ' to the completion check in SerialPort1_DataReceived.
                    If WR_Count = 104 Then
                        xW_ReadyCount = 0
                        WR_Count = 0
                        Timer1.Enabled = False
                        xW_ReadyOK = False
                        EW_CompleteWait = True
                        AW_CompleteWait = False
                    End If
                End If

                If AW_Select = True Then
                    ' 1704 blocks of 16 bytes are the 27264 transferable bytes of AllData_buf; 852
                    ' blocks gives 85200 \ 1704 = 50 percent.
                    Parcent = (WR_Count * 100) \ 1704
                    ToolStripStatusLabel2.Text = "データ送信中：" & Parcent.ToString & "%"
                    If WR_Count = 1704 Then
                        xW_ReadyCount = 0
                        WR_Count = 0
                        Timer1.Enabled = False
                        xW_ReadyOK = False
                        EW_CompleteWait = False
                        AW_CompleteWait = True
                    End If
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles every byte from the device in three stages, in this order: receiving data blocks,
    ''' checking the ready answer for a send, and checking the completion answer. Each stage acts
    ''' only when its flags are set, so one call can both finish a receive and check its completion
    ''' answer.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        Dim i As Integer
        Dim Parcent As Integer
        Dim rxAdrNo As Integer
        Dim CompareReadyBuf(16) As Byte
        Dim CompareResult As Boolean
        Dim rxDataLen As Integer
        Dim rxDataNumber As Integer
        Dim AdrNo As Integer
        Dim AdrNo2 As Integer
        Dim CompareCompleteBuf(16) As Byte

        ' With this in effect, a statement that fails is skipped and the handler continues at the
        ' next one, so a failed read does not end the handler.
        On Error Resume Next

        ' The port raises this event on a thread of its own, so the handler is run again on the
        ' form's thread, where the controls are and where Timer1 reads the same flags.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New System.IO.Ports.SerialDataReceivedEventHandler(AddressOf SerialPort1_DataReceived), sender, e)
            Exit Sub
        End If

        ' Blocks are read only during a receive that is not yet waiting for its completion answer.
        If ER_CompleteWait = False And AR_CompleteWait = False Then
            If ER_Select = True Or AR_Select = True Then
                rxDataLen = SerialPort1.BytesToRead
                ' Only whole 16-byte blocks are taken; the rest stay in the port buffer for the
                ' next event. With 40 bytes pending, two blocks are read and eight bytes wait.
                rxDataNumber = rxDataLen \ 16
                For i = 1 To rxDataNumber
                    ER_Count = ER_Count + 1
                    ' ER_Count is incremented first, so block 1 lands at offset 0 and block 104 at
                    ' offset 1648.
                    rxAdrNo = (ER_Count - 1) * 16
                    If AR_Select = True Then
                        SerialPort1.Read(AllData_buf, rxAdrNo, 16)
                        ' After the last of the 1704 blocks, the edit area at 25600 to 27263 is
                        ' copied into EditData_buf so the editor shows the received data.
                        If ER_Count = 1704 Then
                            AdrNo = 25600
                            AdrNo2 = 0
                            Do
                                EditData_buf(AdrNo2) = AllData_buf(AdrNo)
                                AdrNo = AdrNo + 1
                                AdrNo2 = AdrNo2 + 1
                            Loop While AdrNo2 <= 1663
                            AR_CompleteWait = True
                        End If
                    End If
                    If ER_Select = True Then
                        SerialPort1.Read(EditData_buf, rxAdrNo, 16)
                        ' After 104 blocks the edit area is complete, and the completion stage
                        ' below takes over.
                        If ER_Count = 104 Then
                            ER_CompleteWait = True
                        End If
                    End If
                Next i
                If AR_Select = True Then
                    Parcent = (ER_Count * 100) \ 1704
                End If
                If ER_Select = True Then
                    Parcent = (ER_Count * 100) \ 104
                End If
                ToolStripStatusLabel2.Text = "データ受信中：" & Parcent.ToString & "%"
            End If
        End If

        ' Ready stage for either send; the sending itself happens in Timer1_Tick once xW_ReadyOK
        ' is set.
        If EW_ReadyWait = True Or AW_ReadyWait = True Then
            rxDataLen = SerialPort1.BytesToRead
            ' Exactly 16 pending bytes are needed; any other count is left in the buffer for a
            ' later event.
            If rxDataLen = 16 Then
                SerialPort1.Read(ReadyAnswer_buf, 0, 16)
                If EW_ReadyWait = True Then
                    ' Only the first byte of the expected answer differs between the edit send and
                    ' the all-data send; the other 15 are fixed.
                    CompareReadyBuf(0) = &H45    ' E
                End If
                If AW_ReadyWait = True Then
                    CompareReadyBuf(0) = &H41    ' A
                End If
                CompareReadyBuf(1) = &H57        ' W
                CompareReadyBuf(2) = &H52        ' R
                CompareReadyBuf(3) = &H5F        ' _
                CompareReadyBuf(4) = &H43        ' C
                CompareReadyBuf(5) = &H4D        ' M
                CompareReadyBuf(6) = &H44        ' D
                CompareReadyBuf(7) = &H5F        ' _
                CompareReadyBuf(8) = &H52        ' R
                CompareReadyBuf(9) = &H45        ' E
                CompareReadyBuf(10) = &H41       ' A
                CompareReadyBuf(11) = &H44       ' D
                CompareReadyBuf(12) = &H59       ' Y
                CompareReadyBuf(13) = &H5F       ' _
                CompareReadyBuf(14) = &H4F       ' O
                CompareReadyBuf(15) = &H4B       ' K
                ' CompareResult turns true on any differing byte, so true here means a mismatch.
                CompareResult = False
                For i = 0 To 15
                    If ReadyAnswer_buf(i) <> CompareReadyBuf(i) Then
                        CompareResult = True
                    End If
                Next i
                ' The wait ends whether or not the answer matched. On a mismatch xW_ReadyOK stays
                ' false, so Timer1_Tick times out after 25 ticks and shows the error.
                EW_ReadyWait = False
                AW_ReadyWait = False
                If CompareResult = False Then
                    xW_ReadyOK = True
                End If
            End If
        End If

        ' Completion stage for a receive; it can run in the same event that read the last block,
        ' provided exactly 16 bytes remain pending.
        If ER_CompleteWait = True Or AR_CompleteWait = True Then
            rxDataLen = SerialPort1.BytesToRead
            If rxDataLen = 16 Then
                SerialPort1.Read(CompleteAnswer_buf, 0, 16)
                If ER_CompleteWait = True Then
                    CompareCompleteBuf(0) = &H45      ' E
                End If
                If AR_CompleteWait = True Then
                    CompareCompleteBuf(0) = &H41      ' A
                End If
                CompareCompleteBuf(1) = &H52          ' R
                CompareCompleteBuf(2) = &H45          ' E
                CompareCompleteBuf(3) = &H5F          ' _
                CompareCompleteBuf(4) = &H43          ' C
                CompareCompleteBuf(5) = &H4D          ' M
                CompareCompleteBuf(6) = &H44          ' D
                CompareCompleteBuf(7) = &H5F          ' _
                CompareCompleteBuf(8) = &H43          ' C
                CompareCompleteBuf(9) = &H4F          ' O
                CompareCompleteBuf(10) = &H4D         ' M
                CompareCompleteBuf(11) = &H50         ' P
                CompareCompleteBuf(12) = &H4C         ' L
                CompareCompleteBuf(13) = &H45         ' E
                CompareCompleteBuf(14) = &H54         ' T
                CompareCompleteBuf(15) = &H45         ' E
                CompareResult = False
                For i = 0 To 15
                    If CompleteAnswer_buf(i) <> CompareCompleteBuf(i) Then
                        CompareResult = True
                    End If
                Next i
                ' On a match the received data is shown from the current page, and the document
                ' takes the received format.
                If CompareResult = False Then
                    CommentNo_Disp()
                    PresentPageData_read()

                    ' Buf_AllData is set before ReceiveSendMenuNoSelect below, so the pulse view
                    ' and all-data send menus follow the received format.
                    If AR_Select = True Then
                        Buf_AllData = True
                        Me.Text = title & " : " & newFileName & "(パルスデータあり)"
                        mnuFileImport.Enabled = True
                        mnuToolAllDataSend.Enabled = True
                        ' FileName returns to newFileName, so the next Save asks for a path. The
                        ' snapshot is not updated, so the received data counts as unsaved at the
                        ' next dirty check.
                        FileName = newFileName
                    End If
                    If ER_Select = True Then
                        Buf_AllData = False
                        Me.Text = title & " : " & newFileName & "(パルスデータなし)"
                        FileName = newFileName
                        mnuFileImport.Enabled = False
                        mnuToolAllDataSend.Enabled = False
                    End If

                    AR_Select = False
                    ER_Select = False
                    EW_Select = False
                    AW_Select = False
                    ER_CompleteWait = False
                    AR_CompleteWait = False

                    ToolStripStatusLabel2.Text = "データ受信完了"

                End If

                ' The transfer menus are re-enabled whether or not the answer matched.
                ReceiveSendMenuNoSelect()

            End If
        End If

        ' Completion stage for a send, entered after Timer1_Tick has sent the last block.
        If EW_CompleteWait = True Or AW_CompleteWait = True Then
            rxDataLen = SerialPort1.BytesToRead
            If rxDataLen = 16 Then
                SerialPort1.Read(CompleteAnswer_buf, 0, 16)
                If EW_CompleteWait = True Then
                    CompareCompleteBuf(0) = &H45      ' E
                End If
                If AW_CompleteWait = True Then
                    CompareCompleteBuf(0) = &H41      ' A
                End If
                CompareCompleteBuf(1) = &H57          ' W
                CompareCompleteBuf(2) = &H52          ' R
                CompareCompleteBuf(3) = &H5F          ' _
                CompareCompleteBuf(4) = &H43          ' C
                CompareCompleteBuf(5) = &H4D          ' M
                CompareCompleteBuf(6) = &H44          ' D
                CompareCompleteBuf(7) = &H5F          ' _
                CompareCompleteBuf(8) = &H43          ' C
                CompareCompleteBuf(9) = &H4F          ' O
                CompareCompleteBuf(10) = &H4D         ' M
                CompareCompleteBuf(11) = &H50         ' P
                CompareCompleteBuf(12) = &H4C         ' L
                CompareCompleteBuf(13) = &H45         ' E
                CompareCompleteBuf(14) = &H54         ' T
                CompareCompleteBuf(15) = &H45         ' E
                CompareResult = False
                For i = 0 To 15
                    If CompleteAnswer_buf(i) <> CompareCompleteBuf(i) Then
                        CompareResult = True
                    End If
                Next i
                If CompareResult = False Then
                    AR_Select = False
                    ER_Select = False
                    EW_Select = False
                    AW_Select = False
                    EW_CompleteWait = False
                    AW_CompleteWait = False
                    ToolStripStatusLabel2.Text = "データ送信完了"
                End If
                ' As with receives, the menus return whether or not the answer matched.
                ReceiveSendMenuNoSelect()
            End If
        End If

    End Sub

    Private Sub PulseView()

        Dim frm As New IRRemoPulseView
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Writes the settings file only when the settings dialog closes with OK.
    ''' </summary>
    Private Sub ToolSet()

        IRRemoSet.ShowDialog()
        If IRRemoSet.DialogResult = Windows.Forms.DialogResult.OK Then
            DataFileWrite()
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the settings file with dat(0) alone, in the same shift-jis encoding Form1_Load
    ''' reads.
    ''' </summary>
    Private Sub DataFileWrite()

        Dim i As Integer

        Using sw As New StreamWriter(datPath, False, System.Text.Encoding.GetEncoding("shift-jis"))
            For i = 0 To 0
                sw.WriteLine(dat(i))
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Opens the help file by relative name; if that fails, a message is shown instead.
    ''' </summary>
    Private Sub HelpIndex()

        Try
            Help.ShowHelp(Me, helpFileName)
        Catch ex As Exception
            MessageBox.Show("ヘルプファイルが見つかりません")
        End Try

    End Sub

    Private Sub HelpAbout()

        Dim frm As New About
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Moves to the previous comment page, wrapping from 1 to 5. The page is stored first, and the
    ''' move is skipped if that fails, so a bad comment stays on screen for correction.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        PageDataSaveError = False
        PresentPageData_save()
        If PageDataSaveError = False Then
            CommentPageNo = CommentPageNo - 1
            If CommentPageNo = 0 Then
                CommentPageNo = 5
            End If
            CommentNo_Disp()
            PresentPageData_read()
        End If

    End Sub

    ''' <summary>
    ''' Moves to the next comment page, wrapping from 5 to 1, under the same store-first rule as
    ''' Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        PageDataSaveError = False
        PresentPageData_save()
        If PageDataSaveError = False Then
            CommentPageNo = CommentPageNo + 1
            If CommentPageNo = 6 Then
                CommentPageNo = 1
            End If
            CommentNo_Disp()
            PresentPageData_read()
        End If

    End Sub

    ''' <summary>
    ''' Numbers the 20 comment rows for the current page; page 3 gives (3 - 1) * 20 + 1 = 41, so the
    ''' rows read 41 to 60.
    ''' </summary>
    Private Sub CommentNo_Disp()

        Dim No As Integer

        No = (CommentPageNo - 1) * 20 + 1

        CommentLabel1.Text = No
        CommentLabel2.Text = No + 1
        CommentLabel3.Text = No + 2
        CommentLabel4.Text = No + 3
        CommentLabel5.Text = No + 4
        CommentLabel6.Text = No + 5
        CommentLabel7.Text = No + 6
        CommentLabel8.Text = No + 7
        CommentLabel9.Text = No + 8
        CommentLabel10.Text = No + 9
        CommentLabel11.Text = No + 10
        CommentLabel12.Text = No + 11
        CommentLabel13.Text = No + 12
        CommentLabel14.Text = No + 13
        CommentLabel15.Text = No + 14
        CommentLabel16.Text = No + 15
        CommentLabel17.Text = No + 16
        CommentLabel18.Text = No + 17
        CommentLabel19.Text = No + 18
        CommentLabel20.Text = No + 19

    End Sub

    ''' <summary>
    ''' Stores the twelve settings and the 20 comments on screen into EditData_buf; if a comment
    ''' cannot be stored, it sets PageDataSaveError and stops at that comment.
    ''' </summary>
    Private Sub PresentPageData_save()

        Dim i As Integer
        Dim AdrNo As Integer

        ' TryParse writes 0 when the text is not a number from 0 to 255, so "300" or an empty box
        ' stores 0 rather than failing.
        Byte.TryParse(MaskedTextBox1.Text, EditData_buf(0))
        Byte.TryParse(MaskedTextBox2.Text, EditData_buf(1))
        Byte.TryParse(MaskedTextBox3.Text, EditData_buf(2))
        Byte.TryParse(MaskedTextBox4.Text, EditData_buf(3))
        Byte.TryParse(MaskedTextBox5.Text, EditData_buf(4))
        Byte.TryParse(MaskedTextBox6.Text, EditData_buf(5))
        Byte.TryParse(MaskedTextBox7.Text, EditData_buf(6))
        Byte.TryParse(MaskedTextBox8.Text, EditData_buf(7))
        Byte.TryParse(MaskedTextBox9.Text, EditData_buf(8))
        Byte.TryParse(MaskedTextBox10.Text, EditData_buf(9))
        Byte.TryParse(MaskedTextBox11.Text, EditData_buf(10))
        Byte.TryParse(MaskedTextBox12.Text, EditData_buf(11))

        ' Page offset: page 2 starts at (2 - 1) * 320 + 64 = 384; page 5 starts at 1344 and its
        ' last comment ends at byte 1663.
        AdrNo = (CommentPageNo - 1) * 320 + 64
        For i = 0 To 19
            Comment_Buf_Work = Comment_Buf(i)
            If i = 0 Then
                ' Sixteen trailing spaces make every comment at least 16 characters, so a short
                ' entry such as "AB" is stored padded with blanks, and text past 16 characters is
                ' dropped.
                Comment_Buf_Work = TextBox1.Text + "                "
            End If
            If i = 1 Then
                Comment_Buf_Work = TextBox2.Text + "                "
            End If
            If i = 2 Then
                Comment_Buf_Work = TextBox3.Text + "                "
            End If
            If i = 3 Then
                Comment_Buf_Work = TextBox4.Text + "                "
            End If
            If i = 4 Then
                Comment_Buf_Work = TextBox5.Text + "                "
            End If
            If i = 5 Then
                Comment_Buf_Work = TextBox6.Text + "                "
            End If
            If i = 6 Then
                Comment_Buf_Work = TextBox7.Text + "                "
            End If
            If i = 7 Then
                Comment_Buf_Work = TextBox8.Text + "                "
            End If
            If i = 8 Then
                Comment_Buf_Work = TextBox9.Text + "                "
            End If
            If i = 9 Then
                Comment_Buf_Work = TextBox10.Text + "                "
            End If
            If i = 10 Then
                Comment_Buf_Work = TextBox11.Text + "                "
            End If
            If i = 11 Then
                Comment_Buf_Work = TextBox12.Text + "                "
            End If
            If i = 12 Then
                Comment_Buf_Work = TextBox13.Text + "                "
            End If
            If i = 13 Then
                Comment_Buf_Work = TextBox14.Text + "                "
            End If
            If i = 14 Then
                Comment_Buf_Work = TextBox15.Text + "                "
            End If
            If i = 15 Then
                Comment_Buf_Work = TextBox16.Text + "                "
            End If
            If i = 16 Then
                Comment_Buf_Work = TextBox17.Text + "                "
            End If
            If i = 17 Then
                Comment_Buf_Work = TextBox18.Text + "                "
            End If
            If i = 18 Then
                Comment_Buf_Work = TextBox19.Text + "                "
            End If
            If i = 19 Then
                Comment_Buf_Work = TextBox20.Text + "                "
            End If
            Try
                ' Asc gives each character's code; when that code does not fit in a byte, the
                ' assignment throws and the catch below runs.
                EditData_buf(AdrNo + 0) = Asc(Mid(Comment_Buf_Work, 1, 1))
                EditData_buf(AdrNo + 1) = Asc(Mid(Comment_Buf_Work, 2, 1))
                EditData_buf(AdrNo + 2) = Asc(Mid(Comment_Buf_Work, 3, 1))
                EditData_buf(AdrNo + 3) = Asc(Mid(Comment_Buf_Work, 4, 1))
                EditData_buf(AdrNo + 4) = Asc(Mid(Comment_Buf_Work, 5, 1))
                EditData_buf(AdrNo + 5) = Asc(Mid(Comment_Buf_Work, 6, 1))
                EditData_buf(AdrNo + 6) = Asc(Mid(Comment_Buf_Work, 7, 1))
                EditData_buf(AdrNo + 7) = Asc(Mid(Comment_Buf_Work, 8, 1))
                EditData_buf(AdrNo + 8) = Asc(Mid(Comment_Buf_Work, 9, 1))
                EditData_buf(AdrNo + 9) = Asc(Mid(Comment_Buf_Work, 10, 1))
                EditData_buf(AdrNo + 10) = Asc(Mid(Comment_Buf_Work, 11, 1))
                EditData_buf(AdrNo + 11) = Asc(Mid(Comment_Buf_Work, 12, 1))
                EditData_buf(AdrNo + 12) = Asc(Mid(Comment_Buf_Work, 13, 1))
                EditData_buf(AdrNo + 13) = Asc(Mid(Comment_Buf_Work, 14, 1))
                EditData_buf(AdrNo + 14) = Asc(Mid(Comment_Buf_Work, 15, 1))
                EditData_buf(AdrNo + 15) = Asc(Mid(Comment_Buf_Work, 16, 1))
            Catch ex As Exception
                MessageBox.Show("パルスデータ コメント 入力は半角文字のみです。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                PageDataSaveError = True
                Exit For
            End Try
            ' Each comment takes 16 bytes, so the next one starts 16 bytes on.
            AdrNo = AdrNo + 16
        Next

    End Sub

    ''' <summary>
    ''' Shows the twelve settings and the current page's 20 comments from EditData_buf; callers run
    ''' it after any change to the buffer or to CommentPageNo.
    ''' </summary>
    Private Sub PresentPageData_read()

        Dim i As Integer
        Dim AdrNo As Integer

        MaskedTextBox1.Text = EditData_buf(0).ToString
        MaskedTextBox2.Text = EditData_buf(1).ToString
        MaskedTextBox3.Text = EditData_buf(2).ToString
        MaskedTextBox4.Text = EditData_buf(3).ToString
        MaskedTextBox5.Text = EditData_buf(4).ToString
        MaskedTextBox6.Text = EditData_buf(5).ToString
        MaskedTextBox7.Text = EditData_buf(6).ToString
        MaskedTextBox8.Text = EditData_buf(7).ToString
        MaskedTextBox9.Text = EditData_buf(8).ToString
        MaskedTextBox10.Text = EditData_buf(9).ToString
        MaskedTextBox11.Text = EditData_buf(10).ToString
        MaskedTextBox12.Text = EditData_buf(11).ToString

        ' Uses the same page offset as PresentPageData_save, so saving and reading a page address
        ' the same 320 bytes.
        AdrNo = (CommentPageNo - 1) * 320 + 64
        For i = 0 To 19
            ' Each byte becomes one character through Chr, so spaces written by FileNew_Sub come
            ' back as trailing blanks in the text box.
            Comment_Buf_Work = Chr(EditData_buf(AdrNo + 0)) & Chr(EditData_buf(AdrNo + 1)) & Chr(EditData_buf(AdrNo + 2)) & Chr(EditData_buf(AdrNo + 3)) & Chr(EditData_buf(AdrNo + 4)) & Chr(EditData_buf(AdrNo + 5)) & Chr(EditData_buf(AdrNo + 6)) & Chr(EditData_buf(AdrNo + 7)) & Chr(EditData_buf(AdrNo + 8)) & Chr(EditData_buf(AdrNo + 9)) & Chr(EditData_buf(AdrNo + 10)) & Chr(EditData_buf(AdrNo + 11)) & Chr(EditData_buf(AdrNo + 12)) & Chr(EditData_buf(AdrNo + 13)) & Chr(EditData_buf(AdrNo + 14)) & Chr(EditData_buf(AdrNo + 15))
            If i = 0 Then
                TextBox1.Text = Comment_Buf_Work
            End If
            If i = 1 Then
                TextBox2.Text = Comment_Buf_Work
            End If
            If i = 2 Then
                TextBox3.Text = Comment_Buf_Work
            End If
            If i = 3 Then
                TextBox4.Text = Comment_Buf_Work
            End If
            If i = 4 Then
                TextBox5.Text = Comment_Buf_Work
            End If
            If i = 5 Then
                TextBox6.Text = Comment_Buf_Work
            End If
            If i = 6 Then
                TextBox7.Text = Comment_Buf_Work
            End If
            If i = 7 Then
                TextBox8.Text = Comment_Buf_Work
            End If
            If i = 8 Then
                TextBox9.Text = Comment_Buf_Work
            End If
            If i = 9 Then
                TextBox10.Text = Comment_Buf_Work
            End If
            If i = 10 Then
                TextBox11.Text = Comment_Buf_Work
            End If
            If i = 11 Then
                TextBox12.Text = Comment_Buf_Work
            End If
            If i = 12 Then
                TextBox13.Text = Comment_Buf_Work
            End If
            If i = 13 Then
                TextBox14.Text = Comment_Buf_Work
            End If
            If i = 14 Then
                TextBox15.Text = Comment_Buf_Work
            End If
            If i = 15 Then
                TextBox16.Text = Comment_Buf_Work
            End If
            If i = 16 Then
                TextBox17.Text = Comment_Buf_Work
            End If
            If i = 17 Then
                TextBox18.Text = Comment_Buf_Work
            End If
            If i = 18 Then
                TextBox19.Text = Comment_Buf_Work
            End If
            If i = 19 Then
                TextBox20.Text = Comment_Buf_Work
            End If
            AdrNo = AdrNo + 16
        Next

    End Sub

    ''' <summary>
    ''' Re-enables the transfer menus after a transfer ends or the port is closed; all-data send and
    ''' the pulse view are enabled only when pulse data is loaded.
    ''' </summary>
    Private Sub ReceiveSendMenuNoSelect()

        mnuToolEditDataReceive.Enabled = True
        mnuToolAllDataReceive.Enabled = True
        mnuToolEditDataSend.Enabled = True
        If Buf_AllData = True Then
            mnuToolAllDataSend.Enabled = True
            mnuToolPulseView.Enabled = True
        Else
            mnuToolAllDataSend.Enabled = False
            mnuToolPulseView.Enabled = False
        End If

    End Sub

End Class

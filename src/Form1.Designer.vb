<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileJoin = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileDisJoin = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileImport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolEditDataReceive = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolAllDataReceive = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolEditDataSend = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolAllDataSend = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolPulseView = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuToolSet = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox3 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox4 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox6 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox7 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox8 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox9 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox10 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox11 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox12 = New System.Windows.Forms.MaskedTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.CommentLabel20 = New System.Windows.Forms.Label
        Me.CommentLabel19 = New System.Windows.Forms.Label
        Me.CommentLabel18 = New System.Windows.Forms.Label
        Me.CommentLabel17 = New System.Windows.Forms.Label
        Me.CommentLabel16 = New System.Windows.Forms.Label
        Me.CommentLabel15 = New System.Windows.Forms.Label
        Me.CommentLabel14 = New System.Windows.Forms.Label
        Me.CommentLabel13 = New System.Windows.Forms.Label
        Me.CommentLabel12 = New System.Windows.Forms.Label
        Me.CommentLabel11 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.CommentLabel10 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.CommentLabel9 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.CommentLabel8 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.CommentLabel7 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.CommentLabel6 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.CommentLabel5 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.CommentLabel4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CommentLabel3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.CommentLabel2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.CommentLabel1 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(514, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileJoin, Me.mnuFileDisJoin, Me.ToolStripMenuItem1, Me.mnuFileNew, Me.mnuFileOpen, Me.ToolStripSeparator1, Me.mnuFileSave, Me.mnuFileSaveAs, Me.ToolStripSeparator2, Me.mnuFileImport, Me.ToolStripMenuItem3, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(85, 22)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileJoin
        '
        Me.mnuFileJoin.Name = "mnuFileJoin"
        Me.mnuFileJoin.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuFileJoin.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileJoin.Text = "接続"
        '
        'mnuFileDisJoin
        '
        Me.mnuFileDisJoin.Name = "mnuFileDisJoin"
        Me.mnuFileDisJoin.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuFileDisJoin.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileDisJoin.Text = "切断"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(205, 6)
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNew.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileNew.Text = "新規(&N)"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileOpen.Text = "開く(&O)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileSave.Text = "上書き保存(&S)"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileSaveAs.Text = "名前を付けて保存(&A)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'mnuFileImport
        '
        Me.mnuFileImport.Name = "mnuFileImport"
        Me.mnuFileImport.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileImport.Text = "編集データのインポート"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(205, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(208, 22)
        Me.mnuFileExit.Text = "終了(&X)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolEditDataReceive, Me.mnuToolAllDataReceive, Me.ToolStripMenuItem4, Me.mnuToolEditDataSend, Me.mnuToolAllDataSend, Me.ToolStripMenuItem5, Me.mnuToolPulseView, Me.ToolStripMenuItem6, Me.mnuToolSet})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolEditDataReceive
        '
        Me.mnuToolEditDataReceive.Name = "mnuToolEditDataReceive"
        Me.mnuToolEditDataReceive.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolEditDataReceive.Text = "編集データ受信(SW割付,コメント)"
        '
        'mnuToolAllDataReceive
        '
        Me.mnuToolAllDataReceive.Name = "mnuToolAllDataReceive"
        Me.mnuToolAllDataReceive.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolAllDataReceive.Text = "一括データ受信(SW割付,コメント,パルスデータ)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(339, 6)
        '
        'mnuToolEditDataSend
        '
        Me.mnuToolEditDataSend.Name = "mnuToolEditDataSend"
        Me.mnuToolEditDataSend.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolEditDataSend.Text = "編集データ送信(SW割付,コメント)"
        '
        'mnuToolAllDataSend
        '
        Me.mnuToolAllDataSend.Name = "mnuToolAllDataSend"
        Me.mnuToolAllDataSend.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolAllDataSend.Text = "一括データ送信(SW割付,コメント,パルスデータ)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(339, 6)
        '
        'mnuToolPulseView
        '
        Me.mnuToolPulseView.Name = "mnuToolPulseView"
        Me.mnuToolPulseView.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolPulseView.Text = "パルス ビュー"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(339, 6)
        '
        'mnuToolSet
        '
        Me.mnuToolSet.Name = "mnuToolSet"
        Me.mnuToolSet.Size = New System.Drawing.Size(342, 22)
        Me.mnuToolSet.Text = "設定"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpIndex, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpIndex
        '
        Me.mnuHelpIndex.Name = "mnuHelpIndex"
        Me.mnuHelpIndex.Size = New System.Drawing.Size(190, 22)
        Me.mnuHelpIndex.Text = "目次(&C)..."
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(190, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 441)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(514, 23)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 19200
        Me.SerialPort1.ReadBufferSize = 32768
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "SW No.　　："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "パルス No. ："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(496, 72)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SW割付"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(128, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(192, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(224, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "5"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(256, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "6"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(288, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "7"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(320, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "8"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(352, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "9"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(384, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "10"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(448, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "12"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(416, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "11"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(96, 80)
        Me.MaskedTextBox1.Mask = "999"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox1.TabIndex = 30
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Location = New System.Drawing.Point(128, 80)
        Me.MaskedTextBox2.Mask = "999"
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox2.TabIndex = 31
        '
        'MaskedTextBox3
        '
        Me.MaskedTextBox3.Location = New System.Drawing.Point(160, 80)
        Me.MaskedTextBox3.Mask = "999"
        Me.MaskedTextBox3.Name = "MaskedTextBox3"
        Me.MaskedTextBox3.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox3.TabIndex = 32
        '
        'MaskedTextBox4
        '
        Me.MaskedTextBox4.Location = New System.Drawing.Point(192, 80)
        Me.MaskedTextBox4.Mask = "999"
        Me.MaskedTextBox4.Name = "MaskedTextBox4"
        Me.MaskedTextBox4.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox4.TabIndex = 33
        '
        'MaskedTextBox5
        '
        Me.MaskedTextBox5.Location = New System.Drawing.Point(224, 80)
        Me.MaskedTextBox5.Mask = "999"
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.MaskedTextBox5.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox5.TabIndex = 34
        '
        'MaskedTextBox6
        '
        Me.MaskedTextBox6.Location = New System.Drawing.Point(256, 80)
        Me.MaskedTextBox6.Mask = "999"
        Me.MaskedTextBox6.Name = "MaskedTextBox6"
        Me.MaskedTextBox6.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox6.TabIndex = 35
        '
        'MaskedTextBox7
        '
        Me.MaskedTextBox7.Location = New System.Drawing.Point(288, 80)
        Me.MaskedTextBox7.Mask = "999"
        Me.MaskedTextBox7.Name = "MaskedTextBox7"
        Me.MaskedTextBox7.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox7.TabIndex = 36
        '
        'MaskedTextBox8
        '
        Me.MaskedTextBox8.Location = New System.Drawing.Point(320, 80)
        Me.MaskedTextBox8.Mask = "999"
        Me.MaskedTextBox8.Name = "MaskedTextBox8"
        Me.MaskedTextBox8.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox8.TabIndex = 37
        '
        'MaskedTextBox9
        '
        Me.MaskedTextBox9.Location = New System.Drawing.Point(352, 80)
        Me.MaskedTextBox9.Mask = "999"
        Me.MaskedTextBox9.Name = "MaskedTextBox9"
        Me.MaskedTextBox9.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox9.TabIndex = 38
        '
        'MaskedTextBox10
        '
        Me.MaskedTextBox10.Location = New System.Drawing.Point(384, 80)
        Me.MaskedTextBox10.Mask = "999"
        Me.MaskedTextBox10.Name = "MaskedTextBox10"
        Me.MaskedTextBox10.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox10.TabIndex = 39
        '
        'MaskedTextBox11
        '
        Me.MaskedTextBox11.Location = New System.Drawing.Point(416, 80)
        Me.MaskedTextBox11.Mask = "999"
        Me.MaskedTextBox11.Name = "MaskedTextBox11"
        Me.MaskedTextBox11.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox11.TabIndex = 40
        '
        'MaskedTextBox12
        '
        Me.MaskedTextBox12.Location = New System.Drawing.Point(448, 80)
        Me.MaskedTextBox12.Mask = "999"
        Me.MaskedTextBox12.Name = "MaskedTextBox12"
        Me.MaskedTextBox12.Size = New System.Drawing.Size(24, 19)
        Me.MaskedTextBox12.TabIndex = 41
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.TextBox20)
        Me.GroupBox2.Controls.Add(Me.TextBox19)
        Me.GroupBox2.Controls.Add(Me.TextBox18)
        Me.GroupBox2.Controls.Add(Me.TextBox17)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.TextBox12)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.CommentLabel20)
        Me.GroupBox2.Controls.Add(Me.CommentLabel19)
        Me.GroupBox2.Controls.Add(Me.CommentLabel18)
        Me.GroupBox2.Controls.Add(Me.CommentLabel17)
        Me.GroupBox2.Controls.Add(Me.CommentLabel16)
        Me.GroupBox2.Controls.Add(Me.CommentLabel15)
        Me.GroupBox2.Controls.Add(Me.CommentLabel14)
        Me.GroupBox2.Controls.Add(Me.CommentLabel13)
        Me.GroupBox2.Controls.Add(Me.CommentLabel12)
        Me.GroupBox2.Controls.Add(Me.CommentLabel11)
        Me.GroupBox2.Controls.Add(Me.TextBox10)
        Me.GroupBox2.Controls.Add(Me.CommentLabel10)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.CommentLabel9)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.CommentLabel8)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.CommentLabel7)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.CommentLabel6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.CommentLabel5)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.CommentLabel4)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.CommentLabel3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.CommentLabel2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.CommentLabel1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(496, 312)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "パルスデータ コメント"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(408, 280)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 84
        Me.Button2.Text = "次ページ"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(320, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 83
        Me.Button1.Text = "前ページ"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(288, 240)
        Me.TextBox20.MaxLength = 16
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(176, 19)
        Me.TextBox20.TabIndex = 64
        Me.TextBox20.WordWrap = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(288, 216)
        Me.TextBox19.MaxLength = 16
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(176, 19)
        Me.TextBox19.TabIndex = 66
        Me.TextBox19.WordWrap = False
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(288, 192)
        Me.TextBox18.MaxLength = 16
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(176, 19)
        Me.TextBox18.TabIndex = 68
        Me.TextBox18.WordWrap = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(288, 168)
        Me.TextBox17.MaxLength = 16
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(176, 19)
        Me.TextBox17.TabIndex = 70
        Me.TextBox17.WordWrap = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(288, 144)
        Me.TextBox16.MaxLength = 16
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(176, 19)
        Me.TextBox16.TabIndex = 72
        Me.TextBox16.WordWrap = False
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(288, 120)
        Me.TextBox15.MaxLength = 16
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(176, 19)
        Me.TextBox15.TabIndex = 74
        Me.TextBox15.WordWrap = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(288, 96)
        Me.TextBox14.MaxLength = 16
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(176, 19)
        Me.TextBox14.TabIndex = 76
        Me.TextBox14.WordWrap = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(288, 72)
        Me.TextBox13.MaxLength = 16
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(176, 19)
        Me.TextBox13.TabIndex = 78
        Me.TextBox13.WordWrap = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(288, 48)
        Me.TextBox12.MaxLength = 16
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(176, 19)
        Me.TextBox12.TabIndex = 80
        Me.TextBox12.WordWrap = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(288, 24)
        Me.TextBox11.MaxLength = 16
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(176, 19)
        Me.TextBox11.TabIndex = 82
        Me.TextBox11.WordWrap = False
        '
        'CommentLabel20
        '
        Me.CommentLabel20.AutoSize = True
        Me.CommentLabel20.Location = New System.Drawing.Point(256, 248)
        Me.CommentLabel20.Name = "CommentLabel20"
        Me.CommentLabel20.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel20.TabIndex = 81
        Me.CommentLabel20.Text = "20 "
        '
        'CommentLabel19
        '
        Me.CommentLabel19.AutoSize = True
        Me.CommentLabel19.Location = New System.Drawing.Point(256, 224)
        Me.CommentLabel19.Name = "CommentLabel19"
        Me.CommentLabel19.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel19.TabIndex = 79
        Me.CommentLabel19.Text = "19 "
        '
        'CommentLabel18
        '
        Me.CommentLabel18.AutoSize = True
        Me.CommentLabel18.Location = New System.Drawing.Point(256, 200)
        Me.CommentLabel18.Name = "CommentLabel18"
        Me.CommentLabel18.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel18.TabIndex = 77
        Me.CommentLabel18.Text = "18 "
        '
        'CommentLabel17
        '
        Me.CommentLabel17.AutoSize = True
        Me.CommentLabel17.Location = New System.Drawing.Point(256, 176)
        Me.CommentLabel17.Name = "CommentLabel17"
        Me.CommentLabel17.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel17.TabIndex = 75
        Me.CommentLabel17.Text = "17 "
        '
        'CommentLabel16
        '
        Me.CommentLabel16.AutoSize = True
        Me.CommentLabel16.Location = New System.Drawing.Point(256, 152)
        Me.CommentLabel16.Name = "CommentLabel16"
        Me.CommentLabel16.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel16.TabIndex = 73
        Me.CommentLabel16.Text = "16 "
        '
        'CommentLabel15
        '
        Me.CommentLabel15.AutoSize = True
        Me.CommentLabel15.Location = New System.Drawing.Point(256, 128)
        Me.CommentLabel15.Name = "CommentLabel15"
        Me.CommentLabel15.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel15.TabIndex = 71
        Me.CommentLabel15.Text = "15 "
        '
        'CommentLabel14
        '
        Me.CommentLabel14.AutoSize = True
        Me.CommentLabel14.Location = New System.Drawing.Point(256, 104)
        Me.CommentLabel14.Name = "CommentLabel14"
        Me.CommentLabel14.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel14.TabIndex = 69
        Me.CommentLabel14.Text = "14 "
        '
        'CommentLabel13
        '
        Me.CommentLabel13.AutoSize = True
        Me.CommentLabel13.Location = New System.Drawing.Point(256, 80)
        Me.CommentLabel13.Name = "CommentLabel13"
        Me.CommentLabel13.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel13.TabIndex = 67
        Me.CommentLabel13.Text = "13 "
        '
        'CommentLabel12
        '
        Me.CommentLabel12.AutoSize = True
        Me.CommentLabel12.Location = New System.Drawing.Point(256, 56)
        Me.CommentLabel12.Name = "CommentLabel12"
        Me.CommentLabel12.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel12.TabIndex = 65
        Me.CommentLabel12.Text = "12 "
        '
        'CommentLabel11
        '
        Me.CommentLabel11.AutoSize = True
        Me.CommentLabel11.Location = New System.Drawing.Point(256, 32)
        Me.CommentLabel11.Name = "CommentLabel11"
        Me.CommentLabel11.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel11.TabIndex = 63
        Me.CommentLabel11.Text = "11 "
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(48, 240)
        Me.TextBox10.MaxLength = 16
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(176, 19)
        Me.TextBox10.TabIndex = 62
        Me.TextBox10.WordWrap = False
        '
        'CommentLabel10
        '
        Me.CommentLabel10.AutoSize = True
        Me.CommentLabel10.Location = New System.Drawing.Point(16, 248)
        Me.CommentLabel10.Name = "CommentLabel10"
        Me.CommentLabel10.Size = New System.Drawing.Size(21, 12)
        Me.CommentLabel10.TabIndex = 61
        Me.CommentLabel10.Text = "10 "
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(48, 216)
        Me.TextBox9.MaxLength = 16
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(176, 19)
        Me.TextBox9.TabIndex = 60
        Me.TextBox9.WordWrap = False
        '
        'CommentLabel9
        '
        Me.CommentLabel9.AutoSize = True
        Me.CommentLabel9.Location = New System.Drawing.Point(16, 224)
        Me.CommentLabel9.Name = "CommentLabel9"
        Me.CommentLabel9.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel9.TabIndex = 59
        Me.CommentLabel9.Text = "9  "
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(48, 192)
        Me.TextBox8.MaxLength = 16
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(176, 19)
        Me.TextBox8.TabIndex = 58
        Me.TextBox8.WordWrap = False
        '
        'CommentLabel8
        '
        Me.CommentLabel8.AutoSize = True
        Me.CommentLabel8.Location = New System.Drawing.Point(16, 200)
        Me.CommentLabel8.Name = "CommentLabel8"
        Me.CommentLabel8.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel8.TabIndex = 57
        Me.CommentLabel8.Text = "8  "
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(48, 168)
        Me.TextBox7.MaxLength = 16
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(176, 19)
        Me.TextBox7.TabIndex = 56
        Me.TextBox7.WordWrap = False
        '
        'CommentLabel7
        '
        Me.CommentLabel7.AutoSize = True
        Me.CommentLabel7.Location = New System.Drawing.Point(16, 176)
        Me.CommentLabel7.Name = "CommentLabel7"
        Me.CommentLabel7.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel7.TabIndex = 55
        Me.CommentLabel7.Text = "7  "
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(48, 144)
        Me.TextBox6.MaxLength = 16
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(176, 19)
        Me.TextBox6.TabIndex = 54
        Me.TextBox6.WordWrap = False
        '
        'CommentLabel6
        '
        Me.CommentLabel6.AutoSize = True
        Me.CommentLabel6.Location = New System.Drawing.Point(16, 152)
        Me.CommentLabel6.Name = "CommentLabel6"
        Me.CommentLabel6.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel6.TabIndex = 53
        Me.CommentLabel6.Text = "6  "
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(48, 120)
        Me.TextBox5.MaxLength = 16
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(176, 19)
        Me.TextBox5.TabIndex = 52
        Me.TextBox5.WordWrap = False
        '
        'CommentLabel5
        '
        Me.CommentLabel5.AutoSize = True
        Me.CommentLabel5.Location = New System.Drawing.Point(16, 128)
        Me.CommentLabel5.Name = "CommentLabel5"
        Me.CommentLabel5.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel5.TabIndex = 51
        Me.CommentLabel5.Text = "5  "
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(48, 96)
        Me.TextBox4.MaxLength = 16
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(176, 19)
        Me.TextBox4.TabIndex = 50
        Me.TextBox4.WordWrap = False
        '
        'CommentLabel4
        '
        Me.CommentLabel4.AutoSize = True
        Me.CommentLabel4.Location = New System.Drawing.Point(16, 104)
        Me.CommentLabel4.Name = "CommentLabel4"
        Me.CommentLabel4.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel4.TabIndex = 49
        Me.CommentLabel4.Text = "4  "
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(48, 72)
        Me.TextBox3.MaxLength = 16
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(176, 19)
        Me.TextBox3.TabIndex = 48
        Me.TextBox3.WordWrap = False
        '
        'CommentLabel3
        '
        Me.CommentLabel3.AutoSize = True
        Me.CommentLabel3.Location = New System.Drawing.Point(16, 80)
        Me.CommentLabel3.Name = "CommentLabel3"
        Me.CommentLabel3.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel3.TabIndex = 47
        Me.CommentLabel3.Text = "3  "
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(48, 48)
        Me.TextBox2.MaxLength = 16
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(176, 19)
        Me.TextBox2.TabIndex = 46
        Me.TextBox2.WordWrap = False
        '
        'CommentLabel2
        '
        Me.CommentLabel2.AutoSize = True
        Me.CommentLabel2.Location = New System.Drawing.Point(16, 56)
        Me.CommentLabel2.Name = "CommentLabel2"
        Me.CommentLabel2.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel2.TabIndex = 45
        Me.CommentLabel2.Text = "2  "
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(48, 24)
        Me.TextBox1.MaxLength = 16
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(176, 19)
        Me.TextBox1.TabIndex = 44
        Me.TextBox1.WordWrap = False
        '
        'CommentLabel1
        '
        Me.CommentLabel1.AutoSize = True
        Me.CommentLabel1.Location = New System.Drawing.Point(16, 32)
        Me.CommentLabel1.Name = "CommentLabel1"
        Me.CommentLabel1.Size = New System.Drawing.Size(19, 12)
        Me.CommentLabel1.TabIndex = 43
        Me.CommentLabel1.Text = "1  "
        '
        'Timer1
        '
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 464)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MaskedTextBox12)
        Me.Controls.Add(Me.MaskedTextBox11)
        Me.Controls.Add(Me.MaskedTextBox10)
        Me.Controls.Add(Me.MaskedTextBox9)
        Me.Controls.Add(Me.MaskedTextBox8)
        Me.Controls.Add(Me.MaskedTextBox7)
        Me.Controls.Add(Me.MaskedTextBox6)
        Me.Controls.Add(Me.MaskedTextBox5)
        Me.Controls.Add(Me.MaskedTextBox4)
        Me.Controls.Add(Me.MaskedTextBox3)
        Me.Controls.Add(Me.MaskedTextBox2)
        Me.Controls.Add(Me.MaskedTextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "IRREMO"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileJoin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileDisJoin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolEditDataReceive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolAllDataReceive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolEditDataSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolAllDataSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolPulseView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpIndex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CommentLabel1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel9 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel8 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel7 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel5 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel2 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel20 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel19 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel18 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel17 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel16 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel15 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel14 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel13 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel12 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileImport As System.Windows.Forms.ToolStripMenuItem

End Class

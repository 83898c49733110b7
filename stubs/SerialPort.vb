' Stand-in for System.IO.Ports.SerialPort, built into the program only where the build is not on
' Windows: here there is no COM port and no remote-control unit, and Mono's own SerialPort raises no
' DataReceived. Behind the port sits the unit: a memory of 27264 bytes (1704 blocks of 16; bytes
' 25600-27263 are the edit data), kept beside the program in a file named after the port (COM1.bin
' and so on), zero-filled when new. It answers the commands ERE, ARE, EWR and AWR as Form1 expects.
' Only the members that Form1 and its designer call are here.
Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits Global.System.ComponentModel.Component

        Private Const MemorySize As Integer = 27264
        Private Const EditStart As Integer = 25600
        ' The unit answers no sooner than this after the last bytes sent to it, as over a real line.
        Private Const AnswerDelay As Integer = 100

        Public Event DataReceived As SerialDataReceivedEventHandler

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property ReadBufferSize As Integer = 4096

        Private ReadOnly lock As New Object
        ' Bytes the unit has sent and the program has not read yet.
        Private ReadOnly received As New Queue(Of Byte)
        ' Answers the unit holds back until everything sent before them has been read.
        Private ReadOnly answers As New Queue(Of Byte())
        Private ReadOnly memory(MemorySize - 1) As Byte
        Private isOpen As Boolean
        Private lastWrite As Date
        Private commandLine As String = ""
        ' After EWR or AWR: where the data goes, how many bytes are still to come, and the command.
        Private writeAt As Integer
        Private writeLeft As Integer
        Private writeCommand As String

        Public Sub New(ByVal container As Global.System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Private ReadOnly Property MemoryFile As String
            Get
                Return Path.Combine(Path.GetDirectoryName(GetType(SerialPort).Assembly.Location), PortName & ".bin")
            End Get
        End Property

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock lock
                    Return received.Count
                End SyncLock
            End Get
        End Property

        Public Sub Open()
            If isOpen Then Throw New InvalidOperationException("The port is already open.")
            If File.Exists(MemoryFile) Then
                Array.Copy(File.ReadAllBytes(MemoryFile), memory, MemorySize)
            Else
                File.WriteAllBytes(MemoryFile, memory)
            End If
            isOpen = True
            Dim worker As New Threading.Thread(AddressOf Deliver)
            worker.IsBackground = True
            worker.Start()
        End Sub

        Public Sub Close()
            SyncLock lock
                isOpen = False
                received.Clear()
                answers.Clear()
            End SyncLock
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub DiscardInBuffer()
            SyncLock lock
                received.Clear()
            End SyncLock
        End Sub

        Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
            SyncLock lock
                Dim n As Integer = Math.Min(count, received.Count)
                For i As Integer = 0 To n - 1
                    buffer(offset + i) = received.Dequeue()
                Next
                Return n
            End SyncLock
        End Function

        Public Sub Write(ByVal text As String)
            Dim bytes As Byte() = Global.System.Text.Encoding.ASCII.GetBytes(text)
            Write(bytes, 0, bytes.Length)
        End Sub

        Public Sub Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
            SyncLock lock
                If Not isOpen Then Throw New InvalidOperationException("The port is closed.")
                lastWrite = Date.Now
                For i As Integer = offset To offset + count - 1
                    Take(buffer(i))
                Next
            End SyncLock
        End Sub

        ' The unit takes one byte: data after EWR or AWR, else a command ended by CR LF.
        Private Sub Take(ByVal b As Byte)
            If writeLeft > 0 Then
                memory(writeAt) = b
                writeAt += 1
                writeLeft -= 1
                If writeLeft = 0 Then
                    File.WriteAllBytes(MemoryFile, memory)
                    Answer(writeCommand & "_CMD_COMPLETE")
                End If
            ElseIf b = 10 Then
                Command(commandLine.TrimEnd(ChrW(13)))
                commandLine = ""
            Else
                commandLine &= ChrW(b)
            End If
        End Sub

        Private Sub Command(ByVal name As String)
            Select Case name
                Case "ERE"
                    answers.Enqueue(memory.Skip(EditStart).ToArray())
                    Answer("ERE_CMD_COMPLETE")
                Case "ARE"
                    answers.Enqueue(memory.ToArray())
                    Answer("ARE_CMD_COMPLETE")
                Case "EWR", "AWR"
                    writeCommand = name
                    writeAt = If(name = "EWR", EditStart, 0)
                    writeLeft = MemorySize - writeAt
                    Answer(name & "_CMD_READY_OK")
            End Select
        End Sub

        Private Sub Answer(ByVal text As String)
            answers.Enqueue(Global.System.Text.Encoding.ASCII.GetBytes(text))
        End Sub

        ' The line: the next answer arrives once the program has read all before it, and
        ' DataReceived is raised from this worker thread, as the framework raises it.
        Private Sub Deliver()
            Do
                Threading.Thread.Sleep(10)
                Dim arrived As Boolean = False
                SyncLock lock
                    If Not isOpen Then Exit Do
                    If received.Count = 0 AndAlso answers.Count > 0 AndAlso (Date.Now - lastWrite).TotalMilliseconds >= AnswerDelay Then
                        For Each b As Byte In answers.Dequeue()
                            received.Enqueue(b)
                        Next
                        arrived = True
                    End If
                End SyncLock
                ' Form1 reads no member of the event arguments.
                If arrived Then RaiseEvent DataReceived(Me, Nothing)
            Loop
        End Sub

    End Class

End Namespace

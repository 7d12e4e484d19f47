' Stand-in, built off Windows only, for System.IO.Ports.SerialPort and the M17 board behind it:
' Mono's SerialPort cannot open a pseudo-terminal and never raises DataReceived. It has just the
' members that Form1 calls. The board starts at address 1 and writes each frame it is sent on
' standard output, with its eight outputs after it.
Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits Global.System.ComponentModel.Component

        Public Event DataReceived As SerialDataReceivedEventHandler

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity = Parity.None
        Public ReadOnly Property IsOpen As Boolean

        ' Bytes the board has answered and the program has not read yet.
        Private ReadOnly Answers As New Queue(Of Byte)
        ' Bytes of a frame the board has not had whole yet.
        Private ReadOnly Frame As New List(Of Byte)
        Private Address As Byte = 1
        Private Outputs As Byte

        Public Sub New(ByVal container As ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Sub Open()
            If Not Global.WindowsApplication1.My.Computer.Ports.SerialPortNames.Contains(PortName) Then
                Throw New IOException("The port '" + PortName + "' does not exist.")
            End If
            _IsOpen = True
        End Sub

        Public Sub Close()
            _IsOpen = False
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Close()
            MyBase.Dispose(disposing)
        End Sub

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock Answers
                    Return Answers.Count
                End SyncLock
            End Get
        End Property

        Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
            SyncLock Answers
                count = Math.Min(count, Answers.Count)
                For i As Integer = 0 To count - 1
                    buffer(offset + i) = Answers.Dequeue()
                Next
            End SyncLock
            Return count
        End Function

        Public Sub Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
            If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
            For i As Integer = offset To offset + count - 1
                Frame.Add(buffer(i))
                Board()
            Next
        End Sub

        ' The board takes FF a m (m sets its outputs when a is its address, and it answers its
        ' address), EF 00 (it answers its address) and EE n (n becomes its address).
        Private Sub Board()
            Dim answer As Boolean = False
            Select Case Frame(0)
                Case &HFF
                    If Frame.Count < 3 Then Return
                    If Frame(1) = Address Then
                        Outputs = Frame(2)
                        answer = True
                    End If
                Case &HEF
                    If Frame.Count < 2 Then Return
                    answer = True
                Case &HEE
                    If Frame.Count < 2 Then Return
                    Address = Frame(1)
                Case Else
                    Frame.Clear()
                    Return
            End Select
            Console.WriteLine("board {0}: {1}, outputs {2}", Address, BitConverter.ToString(Frame.ToArray()).Replace("-", " "), Convert.ToString(Outputs, 2).PadLeft(8, "0"c))
            Frame.Clear()
            If answer Then
                SyncLock Answers
                    Answers.Enqueue(Address)
                End SyncLock
                Threading.ThreadPool.QueueUserWorkItem(Sub(state)
                                                           If IsOpen Then RaiseEvent DataReceived(Me, Nothing)
                                                       End Sub)
            End If
        End Sub

    End Class

End Namespace

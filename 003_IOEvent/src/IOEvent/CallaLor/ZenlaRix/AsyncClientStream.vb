' Receives fixed-size data blocks from a connected socket into a ring of byte arrays and hands
' them to a consumer one at a time. Start reads on its own thread with blocking Receive calls, and
' StartViaCallback chains BeginReceive callbacks. Both fill the slot at WriteStreamIndex and call
' GetNextStreamBuffer when a block is complete, which builds the ring on first use and otherwise
' advances the write slot. ReadData takes completed slots starting at ReadStreamIndex, waiting on
' receiveDone, which is set by each completed block and by each stop or error. NbrOfFrames and
' SingleFramesSize must be nonzero before either start method, or no buffer is made and the start
' returns False.
Imports System.Net.Sockets
Imports System.Threading

Namespace CallaLor.ZenlaRix
Public Class AsyncClientStream

    ' Pay Attention: When you use DMA, the DMA sample count have to be MinSocketSize
    ' Byte per buffer.
    Const MinSocketSize As Integer = 2097152

    Private NbrOfStreams As Integer = 0
    Private acReadCallBack As AsyncCallback = Nothing
    Private sClient As Socket = Nothing
    ''' <summary>
    ''' Slot being filled; the slots from ReadStreamIndex up to, but not including, this one hold
    ''' completed blocks ready for ReadData.
    ''' </summary>
    Private WriteStreamIndex As Integer = 0
    Private ReadStreamIndex As Integer = 0
    ''' <summary>
    ''' Bytes already received into the current slot, used as the offset for the next receive so a
    ''' block may arrive over several reads.
    ''' </summary>
    Private CurrentReceive As Integer = 0
    ''' <summary>
    ''' Cleared by Stoop, by a closed connection or by a socket error; both receive paths and
    ''' ReadData stop once it is False.
    ''' </summary>
    Private Initialised As Boolean = False
    Private ClientThread As Thread = Nothing
    Private CurrentSocketBuffer As Byte() = Nothing
    Private bStreamDataBuffer()() As Byte
    Private receiveDone As New ManualResetEvent(False)
    Public DataStreamSize As Integer = 0
    ''' <summary>
    ''' The caller must set this and SingleFramesSize nonzero before starting; their product becomes
    ''' DataStreamSize.
    ''' </summary>
    Public NbrOfFrames As Integer = 0
    Public SingleFramesSize As Integer = 0

    Private Function GetNextStreamBuffer(ByVal SocketClient As Socket) As Byte()
        Dim CurrentSocketBufferSize As Integer = 0
        If (NbrOfFrames <> 0) And (SingleFramesSize <> 0) Then
            ' The first call builds the ring and returns slot 0. Later calls hand out the next
            ' free slot, also after Stoop, so a block completing then does not start again.
            If (IsNothing(bStreamDataBuffer)) Then
                Initialised = True
                WriteStreamIndex = 0
                ReadStreamIndex = 0
                CurrentReceive = 0

                DataStreamSize = SingleFramesSize * NbrOfFrames

                ' If reading or raising the buffer size throws, the catch writes back the size
                ' read before the attempt.
                Try
                    ' Save current Socket buffer size 
                    CurrentSocketBufferSize = SocketClient.ReceiveBufferSize

                    If (SocketClient.ReceiveBufferSize < AsyncClientStream.MinSocketSize) Then
                        SocketClient.ReceiveBufferSize = AsyncClientStream.MinSocketSize
                    End If
                Catch
                    ' Put the old size: Don't modified it
                    SocketClient.ReceiveBufferSize = CurrentSocketBufferSize
                End Try

                ' Slot count is ten times the number of blocks that fit in the socket buffer; for
                ' example SingleFramesSize 1024 and NbrOfFrames 16 give 16384-byte blocks, and a
                ' 2097152-byte buffer gives 2097152 / 16384 * 10 = 1280 slots.
                NbrOfStreams = CInt((SocketClient.ReceiveBufferSize / DataStreamSize) * 10)

                ReDim bStreamDataBuffer(NbrOfStreams)

                For i As Integer = 0 To NbrOfStreams - 1
                    bStreamDataBuffer(i) = New Byte(DataStreamSize) {}
                Next

                Return (bStreamDataBuffer(0))
            Else
                ' One slot stays free so a full ring differs from an empty one (equal indexes);
                ' with 4 slots, Write 3 and Read 0, (3 + 1) Mod 4 = 0 equals Read, so the block is
                ' refused. Advancing the index here is what makes the just-completed slot visible
                ' to ReadData.
                If (((WriteStreamIndex + 1) Mod NbrOfStreams) <> ReadStreamIndex) Then
                    WriteStreamIndex = (WriteStreamIndex + 1) Mod NbrOfStreams

                    Return (bStreamDataBuffer(WriteStreamIndex))
                Else
                    MessageBox.Show("Sample buffer overflow", "MSX-E sample error", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            ' Returning Nothing after an overflow ends the thread loop and stops the callback from
            ' re-arming.
            Return (Nothing)
        End If

        Return (Nothing)
    End Function

    Private Sub ClientThreadFct()
        Dim ReadByte As Integer = 0

        Try
            While (Initialised And (sClient.Connected = True) And Not IsNothing(CurrentSocketBuffer))
                ' Asks only for the bytes still missing from the block, so data never runs into
                ' the next slot.
                ReadByte = sClient.Receive(CurrentSocketBuffer, CurrentReceive, DataStreamSize - CurrentReceive, SocketFlags.None)

                If (ReadByte > 0) Then
                    CurrentReceive += ReadByte

                    If CurrentReceive = DataStreamSize Then
                        CurrentReceive = 0
                        CurrentSocketBuffer = GetNextStreamBuffer(sClient)
                        receiveDone.Set()
                    End If
                Else
                    ' A zero-byte Receive means the peer closed the connection; after Stoop,
                    ' Initialised is already False and the thread ends without a message.
                    If (Initialised) Then
                        MessageBox.Show("MSX-E module have close the socket connection." _
                            & vbCrLf & "This stop the sample", "MSX-E sample error", MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
                        Initialised = False
                        receiveDone.Set()
                        Exit Sub
                    End If
                    Exit Sub
                End If
            End While
        Catch e As System.Exception
            ' An exception raised after Stoop, such as from the owner's shutdown, is ignored.
            If (Initialised) Then
                Initialised = False
                receiveDone.Set()
                MessageBox.Show("Socket reception exception occur : " + e.Message, _
                    "MSX-E sample error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Try
    End Sub

    Public Function Start(ByVal SocketClient As Socket) As Boolean
        ' The first call builds the ring and returns slot 0; a later start reuses the existing
        ' ring and takes the next free slot.
        CurrentSocketBuffer = GetNextStreamBuffer(SocketClient)

        If Not (IsNothing(CurrentSocketBuffer)) Then
            sClient = SocketClient

            ' Zero means no timeout, so Receive blocks until data arrives or the connection closes
            ' or is shut down.
            sClient.ReceiveTimeout = 0

            ClientThread = New Thread(AddressOf ClientThreadFct)
            ' Highest priority makes the scheduler favour the reading thread over the consumer.
            ClientThread.Priority = ThreadPriority.Highest
            ClientThread.Start()
            Return (True)
        Else
            Return (False)
        End If
    End Function

    Public Function StartViaCallback(ByVal SocketClient As Socket) As Boolean
        CurrentSocketBuffer = GetNextStreamBuffer(SocketClient)

        If Not (IsNothing(CurrentSocketBuffer)) Then
            ' The callback re-arms itself after every read, so this one delegate drives the whole
            ' reception.
            acReadCallBack = New AsyncCallback(AddressOf ReadCallBack)
            sClient = SocketClient

            sClient.ReceiveTimeout = 0

            ' Start an asynchronous socket to receive bytes from client.
            sClient.BeginReceive(CurrentSocketBuffer, 0, DataStreamSize, _
                SocketFlags.None, acReadCallBack, Nothing)
            Return (True)
        Else
            Return (False)
        End If
    End Function

    ''' <summary>
    ''' Initialised is cleared so the receive side ends silently when the socket's owner shuts it
    ''' down, as the programs do right after Stoop (a second Shutdown fails once the first has
    ''' interrupted the receive). The Set releases a blocked ReadData.
    ''' </summary>
    Public Function Stoop() As Boolean
        If (Initialised) Then
            Initialised = False
            receiveDone.Set()
            Return (True)
        End If

        Return (False)
    End Function

    Public Function ReadData() As Byte()
        Dim ReturnBuffer As Byte() = Nothing

        While ((Initialised) And (IsNothing(ReturnBuffer)))
            ' Unequal indexes mean at least one completed block is waiting; the returned array is
            ' the ring slot itself, which is refilled once the writer wraps around to it.
            If (WriteStreamIndex <> ReadStreamIndex) Then
                ReturnBuffer = bStreamDataBuffer(ReadStreamIndex)
                ReadStreamIndex = (ReadStreamIndex + 1) Mod NbrOfStreams
            Else
                ' Woken by a completed block, by Stoop or by an error; the loop then checks
                ' Initialised again.
                receiveDone.WaitOne()
            End If
        End While

        Return (ReturnBuffer)
    End Function

    ' -----------------------------------------------------------------------------------
    ' Member:       ReadCallBack()
    ' Type:         Sub
    ' Parameters:	ByVal ar As IAsyncResult : Call back async object
    ' Returns:      none
    ' Description:  Read and write data from asyn socket
    ' -----------------------------------------------------------------------------------
    '   21.07.2008  Create Function
    ' -----------------------------------------------------------------------------------

    Private Sub ReadCallBack(ByVal asyn As IAsyncResult)
        Dim ReadByte As Integer = 0

        If (asyn.IsCompleted) And (Initialised) Then

            Try
                ' Read data from the client socket.
                ReadByte = sClient.EndReceive(asyn)
            Catch e As System.Exception
                ' As in ClientThreadFct, a socket error ends the reception with a message, unless
                ' Stoop has cleared Initialised before the owner's shutdown.
                If (Initialised) Then
                    Initialised = False
                    receiveDone.Set()
                    MessageBox.Show("Socket reception exception occur : " + e.Message, _
                        "MSX-E sample error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Exit Sub
            End Try

            ' Zero bytes means the peer closed the connection, which ends the callback chain.
            If (ReadByte <= 0) Then
                MessageBox.Show("MSX-E module have close the socket connection." _
                    & vbCrLf & "This stop the sample", "MSX-E sample error", MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning)
                Initialised = False
                receiveDone.Set()
                Exit Sub
            End If

            CurrentReceive += ReadByte

            If CurrentReceive = DataStreamSize Then
                CurrentReceive = 0
                CurrentSocketBuffer = GetNextStreamBuffer(sClient)
                receiveDone.Set()
            End If

            ' Re-arms the receive for the rest of the current block or the start of the next; a
            ' Nothing buffer after an overflow ends the chain.
            If (Initialised) And (Not IsNothing(CurrentSocketBuffer)) Then
                If (sClient.Connected) Then

                    sClient.BeginReceive(CurrentSocketBuffer, CurrentReceive, DataStreamSize - _
                        CurrentReceive, SocketFlags.None, acReadCallBack, Nothing)
                End If

            End If

        End If
    End Sub

End Class
End Namespace

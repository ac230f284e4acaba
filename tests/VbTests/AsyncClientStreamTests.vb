Imports System.Net
Imports System.Net.Sockets
Imports CallaLor.ZenlaRix

''' <summary>AsyncClientStream against a local sender of 8-byte frames.</summary>
Public Class AsyncClientStreamTests
    Implements IDisposable

    ''' <summary>
    ''' Port 0 lets the system choose a free loopback port. The constructor connects Receiver to it
    ''' and takes the accepted socket as Sender, which gives a connected pair within the test
    ''' process.
    ''' </summary>
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly Receiver As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
    Private ReadOnly Sender As Socket
    ''' <summary>
    ''' Each frame is 8 bytes, and AssertFrame reads each one as two UInt32 halves. The tests send
    ''' four such values, so they expect two frames from the 16 bytes.
    ''' </summary>
    Private ReadOnly Client As New AsyncClientStream With {.SingleFramesSize = 8, .NbrOfFrames = 1}

    Public Sub New()
        Listener.Start()
        Receiver.Connect(CType(Listener.LocalEndpoint, IPEndPoint))
        ' Connect completed against the listener's backlog, so AcceptSocket takes that pending
        ' connection here.
        Sender = Listener.AcceptSocket()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Client is stopped first, while Receiver is still open. Both socket ends and the listener
        ' are closed after it.
        Client.Stoop()
        Sender.Close()
        Receiver.Close()
        Listener.Stop()
    End Sub

    ''' <summary>
    ''' The 16 bytes arrive in two sends of 3 and 13 bytes, with a pause between them. The first
    ''' frame straddles both sends, so the reader has to join partial receptions. On a little-endian
    ''' machine the bytes 1,0,0,0|2,0,0,0 and 3,0,0,0|4,0,0,0 give the frames (1, 2) and (3, 4).
    ''' </summary>
    Private Sub SendInPieces()
        Sender.Send(New Byte() {1, 0, 0})
        Thread.Sleep(50)
        Sender.Send(New Byte() {0, 2, 0, 0, 0, 3, 0, 0, 0, 4, 0, 0, 0})
    End Sub

    ''' <summary>
    ''' Blocks in ReadData for one frame, then checks the UInt32 at offset 0 and the one at offset
    ''' 4.
    ''' </summary>
    Private Sub AssertFrame(first As UInteger, second As UInteger)
        Dim frame = Client.ReadData()
        Assert.Equal(first, BitConverter.ToUInt32(frame, 0))
        Assert.Equal(second, BitConverter.ToUInt32(frame, 4))
    End Sub

    <Fact>
    Public Sub StartPutsFramesTogetherInOrder()
        Assert.True(Client.Start(Receiver))
        SendInPieces()
        AssertFrame(1, 2)
        AssertFrame(3, 4)
    End Sub

    <Fact>
    Public Sub StartViaCallbackPutsFramesTogetherInOrder()
        Assert.True(Client.StartViaCallback(Receiver))
        SendInPieces()
        AssertFrame(1, 2)
        AssertFrame(3, 4)
    End Sub

    <Fact>
    Public Sub StartViaCallbackEndsOnAResetConnection()
        ' The box comes on a pool thread. Under Mono it would leave the forms' synchronization
        ' context on that thread, where later socket callbacks of other tests would wait.
        WindowsFormsSynchronizationContext.AutoInstall = False
        Try
            Assert.True(Client.StartViaCallback(Receiver))
            ' A linger time of zero makes Close send a reset instead of a normal shutdown, so
            ' Receiver sees the connection reset.
            Sender.LingerState = New LingerOption(True, 0)
            Sender.Close()
            ' ReadData runs on a pool thread, which leaves the test thread free to pump messages
            ' and close the box.
            Dim reader = Task.Run(Function() Client.ReadData())
            ' The condition never holds, so WaitUntil simply pumps messages for one second while
            ' MessagesOf collects the text of every box shown.
            Dim messages = StandInTest.MessagesOf(Sub() StandInTest.WaitUntil(Function() False, 1000))
            ' Wait(0) checks that the reader has already finished without waiting any longer. Its
            ' null result shows that the reset ended ReadData with no frame.
            Assert.True(reader.Wait(0))
            Assert.Null(reader.Result)
            Assert.Single(messages)
            Assert.StartsWith("Socket reception exception occur : ", messages(0))
        Finally
            WindowsFormsSynchronizationContext.AutoInstall = True
        End Try
    End Sub

    <Fact>
    Public Sub StoopEndsAWaitingReadData()
        Assert.True(Client.Start(Receiver))
        Dim reader = Task.Run(Function() Client.ReadData())
        ' No data has been sent yet, so after this pause ReadData must still be blocked.
        Thread.Sleep(100)
        Assert.False(reader.IsCompleted)
        Assert.True(Client.Stoop())
        Assert.True(reader.Wait(2000))
        Assert.Null(reader.Result)
    End Sub

    <Fact>
    Public Sub StoopHoldsWhileFramesKeepArriving()
        Assert.True(Client.Start(Receiver))
        Dim done = False
        ' Sends zero-filled 8-byte frames about once per millisecond until done is set, so frames
        ' keep arriving while Stoop runs.
        Dim sending = Task.Run(Sub()
                                   While Not done
                                       Sender.Send(New Byte(7) {})
                                       Thread.Sleep(1)
                                   End While
                               End Sub)
        Try
            Assert.NotNull(Client.ReadData())
            Assert.True(Client.Stoop())
            Thread.Sleep(50)
            ' Even though frames are still arriving, ReadData returns null once Stoop has been
            ' called.
            Assert.Null(Client.ReadData())
        Finally
            ' done must be set before the wait, or the sending loop would never end and the wait
            ' would never return.
            done = True
            sending.Wait()
        End Try
    End Sub

    <Fact>
    Public Sub StartNeedsAFrameSize()
        ' SingleFramesSize is left unset here, and Start refuses to run without it.
        Dim unsized As New AsyncClientStream()
        Assert.False(unsized.Start(Receiver))
    End Sub
End Class

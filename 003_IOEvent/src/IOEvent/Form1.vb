Imports IOEvent.MXCommon_WebReference
Imports IOEvent.MSXE1516_WebReference
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text

Namespace IOEvent
Public Class Form1

    'MSXE1516 Webservice
    Private MSXECommon As MXCommon = Nothing
    'MSXE1516 Webservice
    Private MSXE1516 As MSXE1516 = Nothing

    'Declaration of colors used to transform each bit of the Eventmask and EventState
    Private LowColor As System.Drawing.Color
    Private HighColor As System.Drawing.Color
    Private EventColor As System.Drawing.Color
    Private NotUsedColor As System.Drawing.Color

    'Declaration of GUI array used to store possible EventMask state
    Private TB_ChannelEvent(16) As TextBox
    'Declaration of GUI array used to store possible EventState state
    Private TB_ChannelState(16) As TextBox
    'Declaration of GUI array used to store configuration
    Private CB_ConfigChannel(16) As ComboBox

    'Socket threading object
    Private SocketClient As Socket = Nothing
    'Socket threading object
    Private Client As CallaLor.ZenlaRix.AsyncClientStream = Nothing
    'Reader thread, waited for by B_StopEvent_Click before the client and socket go
    Private ClientThread As Thread = Nothing

    'Data used to display event
    Private DisplayText As String
    'Data used to display timestamp information
    Private DisplayTimeStamp As String
    'Data used to display event counter
    Private DisplayEventCounter As String
    'Data used to display the last event source and input state
    Private DisplayEventMask As ULong
    Private DisplayEventState As ULong
    'Data used to inform system if timestamp is used
    Private TimeStamp As Integer = 0

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        MSXECommon = New MXCommon()
        MSXE1516 = New MSXE1516()

        'Prepare socket
        MSXECommon.Timeout = 2000
        MSXE1516.Timeout = 2000

        'Initialise colors variables
        LowColor = TB_Low.BackColor
        HighColor = TB_High.BackColor
        EventColor = TB_Event.BackColor
        NotUsedColor = TB_NotUsed.BackColor

        'Configuration and state init
        'Associate configuration combobox
        CB_ConfigChannel(0) = CB_ConfigChannel0
        CB_ConfigChannel(1) = CB_ConfigChannel1
        CB_ConfigChannel(2) = CB_ConfigChannel2
        CB_ConfigChannel(3) = CB_ConfigChannel3
        CB_ConfigChannel(4) = CB_ConfigChannel4
        CB_ConfigChannel(5) = CB_ConfigChannel5
        CB_ConfigChannel(6) = CB_ConfigChannel6
        CB_ConfigChannel(7) = CB_ConfigChannel7
        CB_ConfigChannel(8) = CB_ConfigChannel8
        CB_ConfigChannel(9) = CB_ConfigChannel9
        CB_ConfigChannel(10) = CB_ConfigChannel10
        CB_ConfigChannel(11) = CB_ConfigChannel11
        CB_ConfigChannel(12) = CB_ConfigChannel12
        CB_ConfigChannel(13) = CB_ConfigChannel13
        CB_ConfigChannel(14) = CB_ConfigChannel14
        CB_ConfigChannel(15) = CB_ConfigChannel15
        For i = 0 To 15
            ' Index 0 is "Not used", so every channel starts disabled.
            CB_ConfigChannel(i).SelectedIndex = 0
        Next

        'Associate channel event GUI item with console
        TB_ChannelEvent(0) = TB_ChannelEvent0
        TB_ChannelEvent(1) = TB_ChannelEvent1
        TB_ChannelEvent(2) = TB_ChannelEvent2
        TB_ChannelEvent(3) = TB_ChannelEvent3
        TB_ChannelEvent(4) = TB_ChannelEvent4
        TB_ChannelEvent(5) = TB_ChannelEvent5
        TB_ChannelEvent(6) = TB_ChannelEvent6
        TB_ChannelEvent(7) = TB_ChannelEvent7
        TB_ChannelEvent(8) = TB_ChannelEvent8
        TB_ChannelEvent(9) = TB_ChannelEvent9
        TB_ChannelEvent(10) = TB_ChannelEvent10
        TB_ChannelEvent(11) = TB_ChannelEvent11
        TB_ChannelEvent(12) = TB_ChannelEvent12
        TB_ChannelEvent(13) = TB_ChannelEvent13
        TB_ChannelEvent(14) = TB_ChannelEvent14
        TB_ChannelEvent(15) = TB_ChannelEvent15

        'Associate channel state GUI item with console
        TB_ChannelState(0) = TB_ChannelState0
        TB_ChannelState(1) = TB_ChannelState1
        TB_ChannelState(2) = TB_ChannelState2
        TB_ChannelState(3) = TB_ChannelState3
        TB_ChannelState(4) = TB_ChannelState4
        TB_ChannelState(5) = TB_ChannelState5
        TB_ChannelState(6) = TB_ChannelState6
        TB_ChannelState(7) = TB_ChannelState7
        TB_ChannelState(8) = TB_ChannelState8
        TB_ChannelState(9) = TB_ChannelState9
        TB_ChannelState(10) = TB_ChannelState10
        TB_ChannelState(11) = TB_ChannelState11
        TB_ChannelState(12) = TB_ChannelState12
        TB_ChannelState(13) = TB_ChannelState13
        TB_ChannelState(14) = TB_ChannelState14
        TB_ChannelState(15) = TB_ChannelState15

    End Sub

    ''' <summary>
    ''' Releases the module event and closes the socket before the form goes away.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Stop events
        B_StopEvent_Click(Nothing, Nothing)
    End Sub

    'Clean up
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not IsNothing(MSXE1516) Then
            'MSXE1516 Webservice Clean up
            MSXE1516 = Nothing
        End If

        If Not IsNothing(MSXECommon) Then
            'MSXE1516 Webservice Clean up
            MSXECommon = Nothing
        End If

        GC.Collect()
    End Sub

    'Textbox behaviour
    Private Sub TB_IPAddress_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_0.Enter
        ' Selects the whole octet so typing replaces it.
        TB_IPAddress_0.SelectAll()
    End Sub
    'Textbox behaviour
    Private Sub TB_IPAddress_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_1.Enter
        TB_IPAddress_1.SelectAll()
    End Sub
    'Textbox behaviour
    Private Sub TB_IPAddress_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_2.Enter
        TB_IPAddress_2.SelectAll()
    End Sub
    'Textbox behaviour
    Private Sub TB_IPAddress_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_3.Enter
        TB_IPAddress_3.SelectAll()
    End Sub

    ''' <summary>
    ''' Builds display text from a two-word timestamp: whole seconds since 1970 in the high word,
    ''' the sub-second part in the low word. The date part follows the current culture's DateTime
    ''' format.
    ''' </summary>
    Private Function ConvertFromTime_T(ByVal ulTimeStampHigh As ULong, ByVal ulTimeStampLow As ULong) As String

        'our return value
        Dim t As DateTime
        Dim ms As ULong
        Dim micros As ULong
        Dim reference As DateTime
        Dim ticks As Long

        ' millisecs data of the timestamp
        ms = ulTimeStampLow \ 1000
        ' microseconds data of the timestamp
        micros = ulTimeStampLow Mod 1000

        reference = New DateTime(1970, 1, 1, 0, 0, 0, 0)
        ' One second is 10,000,000 DateTime ticks, added to the tick count of 1970-01-01. For
        ' example, ulTimeStampHigh = 60 gives 1970-01-01 00:01:00. The result has no time zone
        ' conversion.
        ticks = reference.Ticks + (ulTimeStampHigh * 10000000)
        t = New DateTime(ticks)
        'Build returned string date
        Return t.ToString + "." + ms.ToString("D3") + "." + micros.ToString("D3")

    End Function

    ''' <summary>
    ''' Paints the 16 event and state indicators from the low 16 bits of each value and returns the
    ''' same bits as text. Higher bits are ignored. Called from the reader thread, it only returns
    ''' the text: DisplayTimer_Tick paints on the form's thread.
    ''' </summary>
    Private Sub vConvertEventInfos(ByVal EventMask As ULong, ByVal EventState As ULong, ByRef EventMaskStr As String, ByRef EventStateStr As String)
        Dim i As Integer

        'clear output string
        EventMaskStr = ""
        EventStateStr = ""

        'Convert event infos ulongs into string
        For i = 15 To 0 Step -1
            'refresh and convert event mask
            If (((EventMask >> i) And 1) = 1) Then
                If Not InvokeRequired Then TB_ChannelEvent(i).BackColor = EventColor
                EventMaskStr &= "1"
            Else
                If Not InvokeRequired Then TB_ChannelEvent(i).BackColor = NotUsedColor
                EventMaskStr &= "0"
            End If
            'refresh and convert event state
            If (((EventState >> i) And 1) = 1) Then
                If Not InvokeRequired Then TB_ChannelState(i).BackColor = HighColor
                EventStateStr &= "1"
            Else
                If Not InvokeRequired Then TB_ChannelState(i).BackColor = LowColor
                EventStateStr &= "0"
            End If
        Next

    End Sub

    Private Sub B_Connection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Connection.Click

        Dim i As Integer
        ' VB bounds are inclusive, so this buffer has 201 bytes. All of them are decoded,
        ' including trailing zero bytes.
        Dim modInfo(200) As Byte
        Dim Encode As ASCIIEncoding
        Dim IPPart As ULong

        'create new encoder
        Encode = New ASCIIEncoding

        'Stop events
        B_StopEvent_Click(Nothing, Nothing)

        'Reinit display
        GB_EventConfiguration.Enabled = False
        l_ModuleInfo.Text = ""
        TB_EventHistoric.Text = ""
        DisplayText = ""
        DisplayTimeStamp = ""
        DisplayEventCounter = ""
        L_TimeStamp.Text = ""
        L_EventCounter.Text = ""
        For i = 0 To 15
            TB_ChannelEvent(i).BackColor = NotUsedColor
            TB_ChannelState(i).BackColor = NotUsedColor
        Next

        ' Check if entry is correct
        If ((TB_IPAddress_0.Text.ToString = "") Or (TB_IPAddress_1.Text.ToString = "") Or _
         (TB_IPAddress_2.Text.ToString = "") Or (TB_IPAddress_3.Text.ToString = "")) Then
            MessageBox.Show("The IP address you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf ULong.TryParse(TB_IPAddress_0.Text, Globalization.NumberStyles.None, Nothing, IPPart) AndAlso _
            (IPPart < 256) Then
            If ULong.TryParse(TB_IPAddress_1.Text, Globalization.NumberStyles.None, Nothing, IPPart) AndAlso _
               (IPPart < 256) Then
                If ULong.TryParse(TB_IPAddress_2.Text, Globalization.NumberStyles.None, Nothing, IPPart) AndAlso _
                    (IPPart < 256) Then
                    If ULong.TryParse(TB_IPAddress_3.Text, Globalization.NumberStyles.None, Nothing, IPPart) AndAlso _
                        (IPPart < 256) Then
                        Try
                            ' Initialize SOAP session
                            MSXECommon.Url = "http://" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text + ":5555"
                            MSXE1516.Url = MSXECommon.Url
                            'Info module
                            MSXECommon.GetModuleType(modInfo)
                            l_ModuleInfo.Text = Encode.GetString(modInfo)
                            'Enable event configuration group Box
                            GB_EventConfiguration.Enabled = True
                        Catch ex As Exception
                            MessageBox.Show("SOAP connection exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    Else
                        MessageBox.Show("The IP address (part 4) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    MessageBox.Show("The IP address (part 3) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                MessageBox.Show("The IP address (part 2) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show("The IP address (part 1) you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub B_StartEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_StartEvent.Click

        Dim ChannelConfig(15) As Byte
        Dim i As Integer
        Dim ApiRet As Integer = 0
        Dim ApiErr As Integer = 0
        Dim FilterTime As UInteger
        Dim ChannelEnable As Boolean = False

        'init
        FilterTime = 0

        'Reinit display
        TB_EventHistoric.Text = ""
        DisplayText = ""
        DisplayTimeStamp = ""
        DisplayEventCounter = ""
        L_TimeStamp.Text = ""
        L_EventCounter.Text = ""
        For i = 0 To 15
            TB_ChannelEvent(i).BackColor = NotUsedColor
            TB_ChannelState(i).BackColor = NotUsedColor
        Next

        'Get timestamp used
        TimeStamp = Convert.ToInt32(RB_TimeStampUsed.Checked)

        'Configure mask used for clearing event
        For i = 0 To 15
            ChannelConfig(i) = CB_ConfigChannel(i).SelectedIndex
            'Save mask used fo unmask event
            If CB_ConfigChannel(i).SelectedIndex <> 0 Then
                ChannelEnable = True
            End If
        Next

        ' Check if at least one channel is enabled
        If ChannelEnable = False Then
            MessageBox.Show("You have not selected any channel for the event initialisation", "Event mask error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Convert Filtertime
        ' Range 0 to 65535 as stated on the form, where 0 disables the filter.
        If Not UInteger.TryParse(TB_FilterTime.Text, FilterTime) OrElse (FilterTime > 65535) Then
            MessageBox.Show("The filter time you enter is not valid, please try again.", "Filter time error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Init the direction of the digital inputs (port 0 to 7)
        Try
            ' Stops at the first port that returns an error. A nonzero ApiRet then skips every
            ' later step and ends in B_StopEvent_Click.
            For Port As ULong = 0 To 7
                ApiRet = MSXE1516.DigitalIOInitPortConfiguration(Port, 0, ApiErr)
                If ApiRet <> 0 Then
                    MessageBox.Show("DigitalIOInitPortConfiguration Error : " & ApiRet.ToString, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("DigitalIOInitPortConfiguration Exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ApiRet = -1
        End Try

        ' Check if all portInit function successfull
        ' Then configure the filter time for the entire digital input
        If ApiRet = 0 Then
            Try
                ApiRet = MSXE1516.DigitalIOSetInputFilterTime(FilterTime, 0, 0, ApiErr)
                If ApiRet <> 0 Then
                    MessageBox.Show("DigitalIOSetInputFilterTime Error : " & ApiRet.ToString, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ApiRet = -1
            End Try
        End If

        'Initialise socket class
        If ApiRet = 0 Then
            Client = New CallaLor.ZenlaRix.AsyncClientStream
            SocketClient = Nothing
            SocketClient = New Sockets.Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            ' 1 MiB receive buffer.
            SocketClient.ReceiveBufferSize = 1024 * 1024
            ' Events arrive on TCP port 8989, while SOAP calls use port 5555.
            Try
                SocketClient.Connect(TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text, 8989)
            Catch ex As Exception
                MessageBox.Show("Socket connection exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' The unconnected socket is not kept: B_StopEvent_Click shuts down a stored one.
                SocketClient.Close()
                SocketClient = Nothing
                B_StopEvent_Click(Nothing, Nothing)
                Exit Sub
            End Try

            ' The frame size must match the layout read in ClientThreadFct. TimeStamp 0 gives (2 +
            ' 0) * 4 = 8 bytes; TimeStamp 1 gives (2 + 2) * 4 = 16 bytes.
            Client.SingleFramesSize = (2 + (2 * TimeStamp)) * &H4
            Client.NbrOfFrames = 1
            Client.Start(SocketClient)

            ' The socket and reader are started before DigitalIOInitAndEnableEvent, so frames sent
            ' once events are enabled already have a receiver.
            ClientThread = New Thread(AddressOf Me.ClientThreadFct)
            ' Lowest priority keeps the reader behind the UI thread.
            ClientThread.Priority = ThreadPriority.Lowest
            ClientThread.Start()

            Try
                ' ChannelConfig holds one byte per channel, the combo index: 0 not used, 1 falling
                ' edge, 2 rising edge, 3 both edges. TimeStamp here must agree with the frame size
                ' set above.
                ApiRet = MSXE1516.DigitalIOInitAndEnableEvent(0, ChannelConfig, TimeStamp, 0, 0, 0, ApiErr)
                If ApiRet <> 0 Then
                    MessageBox.Show("DigitalIOInitAndEnableEvent Error : " & ApiRet.ToString, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Try
                End If
                'Activate Timer
                DisplayTimer.Enabled = True

                'Enable stop button and disable start button
                B_StopEvent.Enabled = True
                B_StartEvent.Enabled = False
                TB_FilterTime.Enabled = False
                RB_TimeStampUsed.Enabled = False
                RB_TimeStampNotUsed.Enabled = False
            Catch ex As Exception
                MessageBox.Show("DigitalIOInitAndEnableEvent Exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ApiRet = -1
            End Try

        End If

        ' Error detection
        If ApiRet <> 0 Then
            B_StopEvent_Click(Nothing, Nothing)
        End If

    End Sub

    Private Sub B_StopEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_StopEvent.Click

        Dim ApiRet As Integer = 0
        Dim ApiErr As Integer = 0

        'disable timer
        DisplayTimer.Enabled = False

        ' stop socket reception
        If Not IsNothing(Client) Then
            Client.Stoop()
            ' The reader thread ends once ReadData returns Nothing. It is waited for, so that it
            ' never reads a cleared Client.
            If Not IsNothing(ClientThread) Then ClientThread.Join()
            Client = Nothing
        End If

        If Not IsNothing(SocketClient) Then
            ' Shut and Close socket
            SocketClient.Shutdown(SocketShutdown.Both)
            SocketClient.Close()
            SocketClient = Nothing
            GC.Collect()
        End If

        ' B_StopEvent is enabled only after a successful start, so the module is told to disable
        ' events only when they were enabled.
        If B_StopEvent.Enabled = True Then
            ' Disable event
            Try
                ' The filter time goes back to 0 (disabled) before the event is released.
                ApiRet = MSXE1516.DigitalIOSetInputFilterTime(0, 0, 0, ApiErr)
                If ApiRet <> 0 Then
                    MessageBox.Show("DigitalIOSetInputFilterTime Error : " & ApiRet.ToString, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("DigitalIOSetInputFilterTime Exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Try
                ApiRet = MSXE1516.DigitalIODisableAndReleaseEvent(0, ApiErr)
                If ApiRet <> 0 Then
                    MessageBox.Show("DigitalIODisableAndReleaseEvent Error : " & ApiRet.ToString, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("DigitalIODisableAndReleaseEvent Exception occur : " & ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If

        B_StopEvent.Enabled = False
        B_StartEvent.Enabled = True
        TB_FilterTime.Enabled = True
        RB_TimeStampUsed.Enabled = True
        RB_TimeStampNotUsed.Enabled = True

    End Sub

    ''' <summary>
    ''' Reader thread started by B_StartEvent_Click. It only fills the Display fields, which
    ''' DisplayTimer_Tick copies to the screen.
    ''' </summary>
    Private Sub ClientThreadFct()
        Dim Buffer() As Byte
        Dim ChannelEvent As String
        Dim ChannelState As String
        Dim ReadIndex As Integer = 0
        Dim EventData As String
        Dim EventCounter As ULong
        EventCounter = 0
        Dim ulReadHigh As ULong = 0
        Dim ulReadLow As ULong = 0

        While True
            ' Get data
            Buffer = Client.ReadData()
            ' Check if disconnected
            If IsNothing(Buffer) Then
                Exit While
            End If
            'Check if infos received
            If TimeStamp = 0 Then
                ' Frame layout depends on TimeStamp. Without it, the frame is mask at offset 0 and
                ' state at 4. With it, the timestamp high word is at 0, the low word at 4, the
                ' mask at 8 and the state at 12. A frame whose low 16 bits of mask are all zero is
                ' skipped, so it is neither counted nor shown.
                If ((BitConverter.ToUInt32(Buffer, 0) And &HFFFF) = 0) Then
                    Continue While
                End If
            Else
                If ((BitConverter.ToUInt32(Buffer, 8) And &HFFFF) = 0) Then
                    Continue While
                End If
            End If
            'Increase event counter
            EventData = "Event " + EventCounter.ToString + ": "
            EventCounter += 1
            DisplayEventCounter = EventCounter.ToString
            If TimeStamp <> 0 Then
                ulReadHigh = BitConverter.ToUInt32(Buffer, 0)
                ulReadLow = BitConverter.ToUInt32(Buffer, 4)
                'Refresh read index
                ReadIndex = 8
                DisplayTimeStamp = ConvertFromTime_T(ulReadHigh, ulReadLow)
                EventData += DisplayTimeStamp
            End If
            DisplayEventMask = BitConverter.ToUInt32(Buffer, ReadIndex + 0)
            DisplayEventState = BitConverter.ToUInt32(Buffer, ReadIndex + 4)
            'Convert event infos ulongs into string
            vConvertEventInfos(DisplayEventMask, DisplayEventState, ChannelEvent, ChannelState)
            'Display Infos
            EventData += Environment.NewLine + _
                "Event source: " + ChannelEvent + " / " + _
                "Input state: " + ChannelState
            ' The history grows with every event while running. It is cleared only by
            ' B_Connection_Click and B_StartEvent_Click.
            DisplayText += EventData + Environment.NewLine
        End While
    End Sub

    ''' <summary>
    ''' The timer runs only while events are enabled, with a 1 ms interval.
    ''' </summary>
    Private Sub DisplayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayTimer.Tick
        Dim ChannelEvent As String = ""
        Dim ChannelState As String = ""

        'Send text to screen
        TB_EventHistoric.Text = DisplayText
        'refresh caret position
        TB_EventHistoric.SelectionStart = TB_EventHistoric.Text.Length
        'Lock caret at the bottom of text screen
        TB_EventHistoric.ScrollToCaret()
        'Refresh timestamp
        L_TimeStamp.Text = DisplayTimeStamp
        'Refresh eventcounter
        L_EventCounter.Text = DisplayEventCounter
        'Refresh the indicators once an event came
        If DisplayEventCounter <> "" Then
            vConvertEventInfos(DisplayEventMask, DisplayEventState, ChannelEvent, ChannelState)
        End If
    End Sub

End Class
End Namespace

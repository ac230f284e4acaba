Imports System.Net.Sockets

Public Class IOEventTests
    Inherits StandInTest

    Private Function Connected() As IOEvent.Form1
        Dim form = ShowForm(Of IOEvent.Form1)()
        TypeAddress(form, "127", "0", "0", "1")
        Assert.Empty(MessagesOf(Sub() Click(form, "B_Connection")))
        Return form
    End Function

    ''' <summary>
    ''' Selects the given item index in one channel's configuration combo box. The index is passed
    ''' through unchanged, and its meaning comes from the form's list items.
    ''' </summary>
    Private Shared Sub Configure(form As Form, channel As Integer, edge As Integer)
        Find(Of ComboBox)(form, "CB_ConfigChannel" & channel).SelectedIndex = edge
    End Sub

    <Fact>
    Public Sub ConnectionShowsTheModuleType()
        Dim form = Connected()
        Assert.StartsWith("MSX-E1516", Find(Of Label)(form, "l_ModuleInfo").Text)
        Assert.True(Find(Of GroupBox)(form, "GB_EventConfiguration").Enabled)
    End Sub

    <Fact>
    Public Sub ConnectionChecksTheAddress()
        Dim form = ShowForm(Of IOEvent.Form1)()
        TypeAddress(form, "", "0", "0", "1")
        ' An empty first part gives the general message, while a non-numeric second part gives the
        ' message that names part 2. The event group stays disabled after both failures.
        Assert.Equal({"The IP address you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "B_Connection")))
        TypeAddress(form, "127", "a", "0", "1")
        Assert.Equal({"The IP address (part 2) you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "B_Connection")))
        Assert.False(Find(Of GroupBox)(form, "GB_EventConfiguration").Enabled)
    End Sub

    <Fact>
    Public Sub EventsShowInTheHistoryWithAndWithoutTimeStamp()
        Dim form = Connected()
        Dim history = Find(Of TextBox)(form, "TB_EventHistoric")
        Dim counter = Find(Of Label)(form, "L_EventCounter")
        Dim painters As New List(Of Thread)
        AddHandler Find(Of TextBox)(form, "TB_ChannelState0").BackColorChanged, Sub() painters.Add(Thread.CurrentThread)
        Configure(form, 0, 2)
        Configure(form, 3, 3)
        Find(Of RadioButton)(form, "RB_TimeStampUsed").Checked = True
        Assert.Empty(MessagesOf(Sub() Click(form, "B_StartEvent")))
        ' 9 is binary 1001, which sets channels 0 and 3. Both are configured, so the first event
        ' shows source and state 0000000000001001.
        Module1516.Command("inputs 9")
        Assert.True(WaitUntil(Function() counter.Text = "1" AndAlso history.Text.Contains("Input state")), history.Text)
        Assert.Contains("Event source: 0000000000001001 / Input state: 0000000000001001", history.Text)
        Assert.NotEqual("", Find(Of Label)(form, "L_TimeStamp").Text)
        Assert.Equal(Find(Of TextBox)(form, "TB_Event").BackColor, Find(Of TextBox)(form, "TB_ChannelEvent3").BackColor)
        Assert.Equal(Find(Of TextBox)(form, "TB_High").BackColor, Find(Of TextBox)(form, "TB_ChannelState0").BackColor)
        Assert.All(painters, Sub(painter) Assert.Same(Thread.CurrentThread, painter))
        ' Going from 9 to 1 clears channel 3 and leaves channel 0 set. The second event therefore
        ' shows source 0000000000001000 and state 0000000000000001.
        Module1516.Command("inputs 1")
        Assert.True(WaitUntil(Function() counter.Text = "2" AndAlso history.Text.Contains("Event 1: ")), history.Text)
        Assert.Contains("Event 1: ", history.Text)
        Assert.Contains("Event source: 0000000000001000 / Input state: 0000000000000001", history.Text)
        Click(form, "B_StopEvent")

        Find(Of RadioButton)(form, "RB_TimeStampNotUsed").Checked = True
        ' The inputs are reset to 0 before restarting, so "inputs 8" changes only channel 3. The
        ' result is a single event whose source and state are both 1000.
        Module1516.Command("inputs 0")
        Assert.Empty(MessagesOf(Sub() Click(form, "B_StartEvent")))
        Module1516.Command("inputs 8")
        Assert.True(WaitUntil(Function() counter.Text = "1" AndAlso history.Text <> ""), history.Text)
        ' With time stamps off, the whole history is exactly one two-line entry for event 0.
        Assert.Equal("Event 0: " & Environment.NewLine & "Event source: 0000000000001000 / Input state: 0000000000001000" & Environment.NewLine, history.Text)
        Assert.Equal("", Find(Of Label)(form, "L_TimeStamp").Text)
    End Sub

    <Fact>
    Public Sub StartChecksTheChannelsAndTheFilterTime()
        Dim form = Connected()
        Assert.Equal({"You have not selected any channel for the event initialisation"}, MessagesOf(Sub() Click(form, "B_StartEvent")))
        Configure(form, 0, 1)
        ' 65536 is rejected, and so is an empty field. The start button stays enabled after both
        ' failures.
        Find(Of TextBox)(form, "TB_FilterTime").Text = "65536"
        Assert.Equal({"The filter time you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "B_StartEvent")))
        Find(Of TextBox)(form, "TB_FilterTime").Text = ""
        Assert.Equal({"The filter time you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "B_StartEvent")))
        Assert.True(Find(Of Button)(form, "B_StartEvent").Enabled)
    End Sub

    <Fact>
    Public Sub StartReportsARefusedEventPort()
        Dim form = Connected()
        Configure(form, 0, 2)
        CloseEventPort()
        Dim messages = MessagesOf(Sub() Click(form, "B_StartEvent"))
        Assert.Single(messages)
        Assert.StartsWith("Socket connection exception occur : ", messages(0))
        Assert.True(Find(Of Button)(form, "B_StartEvent").Enabled)
        Assert.False(Find(Of Button)(form, "B_StopEvent").Enabled)
        ' Closing the form after the failed start must not show any further box.
        Assert.Empty(MessagesOf(Sub() form.Close()))
    End Sub

    ''' <summary>True when a client of the event stream gets a frame after the input change.</summary>
    Private Function EventSent(inputs As String) As Boolean
        ' Opens a separate client on port 8989. The first sleep gives the connection time to
        ' settle before the input change. With a 300 ms timeout, a missing frame raises
        ' IOException and gives False, and a closed stream reads 0 and also gives False.
        Using listener As New TcpClient("127.0.0.1", 8989)
            Thread.Sleep(100)
            Module1516.Command("inputs " & inputs)
            listener.ReceiveTimeout = 300
            Try
                Return listener.GetStream().Read(New Byte(15) {}, 0, 16) > 0
            Catch ex As System.IO.IOException
                Return False
            End Try
        End Using
    End Function

    <Fact>
    Public Sub StopAndClosingReleaseTheEvents()
        Dim form = Connected()
        Configure(form, 0, 3)
        Assert.Empty(MessagesOf(Sub() Click(form, "B_StartEvent")))
        Assert.True(EventSent("1"))
        ' Stop is clicked while the inputs toggle between 0 and 1 continuously, so the program
        ' stops with frames still streaming.
        WhileFramesStream(Sub() Click(form, "B_StopEvent"), "inputs 0", "inputs 1")
        Assert.True(Find(Of Button)(form, "B_StartEvent").Enabled)
        ' After stopping, an input change no longer reaches a new client of the event port.
        Assert.False(EventSent("0"))

        Assert.Empty(MessagesOf(Sub() Click(form, "B_StartEvent")))
        Assert.True(EventSent("1"))
        ' Closing the form while events run must also release them, which the next check confirms.
        Assert.Empty(MessagesOf(Sub() form.Close()))
        Assert.False(EventSent("0"))
    End Sub
End Class

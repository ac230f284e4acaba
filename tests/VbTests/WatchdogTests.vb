Imports System.Text.RegularExpressions

Public Class WatchdogTests
    Inherits StandInTest

    ''' <summary>
    ''' Captures the count only while the status reads running and not run down. A run-down status
    ''' does not match this pattern.
    ''' </summary>
    Private Shared ReadOnly Counting As New Regex("^Watchdog status: Running, Not run down, value: (\d+)$")

    Private Function Started() As Watchdog.Form1
        Dim form = ShowForm(Of Watchdog.Form1)()
        TypeAddress(form, "127", "0", "0", "1")
        Assert.Empty(MessagesOf(Sub() Click(form, "button1")))
        Return form
    End Function

    ''' <summary>
    ''' Reads all output channels through a new proxy: 0xFFFF means all 16 are high, and 0 means all
    ''' are low.
    ''' </summary>
    Private Shared Function Outputs() As ULong
        Dim value As ULong
        Proxy().DigitalIOReadAllChannelsValue(value)
        Return value
    End Function

    <Fact>
    Public Sub StartShowsTheWatchdogCountingDown()
        Dim form = Started()
        Dim label3 = Find(Of Label)(form, "label3")
        Assert.False(Find(Of Button)(form, "button1").Enabled)
        Assert.True(Find(Of Button)(form, "button18").Enabled)
        Assert.True(Find(Of Button)(form, "button2").Enabled)
        Assert.True(WaitUntil(Function() Counting.IsMatch(label3.Text)), label3.Text)
        ' The first count read must lie between 1 and 2000. Within five seconds it must then fall
        ' more than 200 below that value, which shows it counts down.
        Dim first = CInt(Counting.Match(label3.Text).Groups(1).Value)
        Assert.InRange(first, 1, 2000)
        Assert.True(WaitUntil(Function() CInt(Counting.Match(label3.Text).Groups(1).Value) < first - 200), label3.Text)
    End Sub

    <Fact>
    Public Sub StartChecksTheAddress()
        Dim form = ShowForm(Of Watchdog.Form1)()
        ' With no address typed at all, the general message appears. Out-of-range parts, 300 in
        ' part 1 or -1 in part 2, give the message naming that part.
        Assert.Equal({"The IP address you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        TypeAddress(form, "300", "0", "0", "1")
        Assert.Equal({"The IP address (part 1) you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        TypeAddress(form, "127", "-1", "0", "1")
        Assert.Equal({"The IP address (part 2) you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        Assert.True(Find(Of Button)(form, "button1").Enabled)
    End Sub

    <Fact>
    Public Sub AnUnreachableModuleStopsTheStartBeforeTheWatchdog()
        Module1516.Dispose()
        Dim form = ShowForm(Of Watchdog.Form1)()
        TypeAddress(form, "127", "0", "0", "1")
        Dim messages = MessagesOf(Sub() Click(form, "button1"))
        Assert.Single(messages)
        Assert.StartsWith("DigitalIOInitPortConfiguration Exception occur : ", messages(0))
        Assert.True(Find(Of Button)(form, "button1").Enabled)
        Assert.False(Find(Of Button)(form, "button2").Enabled)
    End Sub

    <Fact>
    Public Sub HighOutputsRestartTheCountThenTheWatchdogRunsDown()
        Dim form = Started()
        Dim label3 = Find(Of Label)(form, "label3")
        ' Waiting until the count falls below 1500 makes the later rise above 1700 clear evidence
        ' of a restart.
        Assert.True(WaitUntil(Function() Counting.IsMatch(label3.Text) AndAlso CInt(Counting.Match(label3.Text).Groups(1).Value) < 1500), label3.Text)
        ' button18 drives every output high, which reads as 0xFFFF, and the count then restarts
        ' above 1700.
        Click(form, "button18")
        Assert.Equal(&HFFFFUL, Outputs())
        Assert.True(WaitUntil(Function() CInt(Counting.Match(label3.Text).Groups(1).Value) > 1700), label3.Text)

        ' With no further clicks the watchdog runs down within four seconds. The count then shows
        ' 0, button18 is disabled and every output reads low.
        Assert.True(WaitUntil(Function() label3.Text.Contains("Run down"), 4000), label3.Text)
        Assert.Equal("Watchdog status: Running, Run down, value: 0", label3.Text)
        Assert.False(Find(Of Button)(form, "button18").Enabled)
        Assert.Equal(0UL, Outputs())
    End Sub

    <Fact>
    Public Sub StopReleasesTheWatchdog()
        Dim form = Started()
        Click(form, "button2")
        Assert.False(Find(Of Label)(form, "label3").Visible)
        Assert.True(Find(Of Button)(form, "button1").Enabled)
        Assert.False(Find(Of Button)(form, "button18").Enabled)
        Dim status, value, info As ULong
        ' After stop, the status of watchdog 0 read through the proxy is 0.
        Proxy().IOWatchdogGetStatusAndValue(0, status, value, info)
        Assert.Equal(0UL, status)
    End Sub
End Class

Public Class ShortCircuitTests
    Inherits StandInTest

    Private Function Initialised() As ShortCircuit.Form1
        Dim form = ShowForm(Of ShortCircuit.Form1)()
        TypeAddress(form, "127", "0", "0", "1")
        Assert.Empty(MessagesOf(Sub() Click(form, "button1")))
        Return form
    End Function

    <Fact>
    Public Sub InitialiseSetsAllPortsAsOutputsHigh()
        Dim form = Initialised()
        Dim value As ULong
        Proxy().DigitalIOReadAllChannelsValue(value)
        ' &HFFFF has the low 16 bits set, one for each channel read back high.
        Assert.Equal(&HFFFFUL, value)
        Assert.True(Find(Of Button)(form, "button18").Enabled)
    End Sub

    <Fact>
    Public Sub InitialiseChecksTheAddress()
        Dim form = ShowForm(Of ShortCircuit.Form1)()
        ' An empty part gives a message without a part number, while a part that is out of range
        ' or not a number is named by its position counting from 1.
        TypeAddress(form, "127", "0", "", "1")
        Assert.Equal({"The IP address you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        TypeAddress(form, "127", "0", "0", "256")
        Assert.Equal({"The IP address (part 4) you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        TypeAddress(form, "127", "0", "x", "1")
        Assert.Equal({"The IP address (part 3) you enter is not valid, please try again."}, MessagesOf(Sub() Click(form, "button1")))
        ' After only failed attempts, the test button stays disabled.
        Assert.False(Find(Of Button)(form, "button18").Enabled)
    End Sub

    <Fact>
    Public Sub TestShowsTheShortedChannelsThenRearmClearsThem()
        Dim form = Initialised()
        Dim label3 = Find(Of Label)(form, "label3")
        Click(form, "button18")
        Assert.Equal("!! No short circuit detected !!", label3.Text)
        Assert.Equal(Color.Green, label3.ForeColor)

        ' 5 is binary 101, so the 16-digit mask ends in 101, with bits 0 and 2 set.
        Module1516.Command("short 5")
        Click(form, "button18")
        Assert.Equal("!! Short circuit detected with mask 0000000000000101 !!", label3.Text)
        Assert.Equal(Color.Red, label3.ForeColor)
        Assert.True(Find(Of Button)(form, "button2").Enabled)

        Click(form, "button2")
        Assert.Equal("!! Rearmed !!", label3.Text)
        Click(form, "button18")
        Assert.Equal("!! No short circuit detected !!", label3.Text)
    End Sub

    <Fact>
    Public Sub TestShowsTheModuleErrorText()
        Dim form = Initialised()
        Dim syserrno As Integer
        ' With ports 0 to 7 released, the module's short-circuit test fails, and the form shows
        ' the error code and error text.
        For port As ULong = 0 To 7
            Proxy().DigitalIOReleasePortConfiguration(port, syserrno)
        Next
        Dim messages = MessagesOf(Sub() Click(form, "button18"))
        Assert.Equal({"DigitalIOTestShortCircuit Error : -1, syserrno : Operation not permitted"}, messages)
    End Sub
End Class

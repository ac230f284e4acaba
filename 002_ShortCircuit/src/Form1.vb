''' <summary>
''' Drives a remote digital I/O device through two web service proxies that share one URL, built
''' from four IP address boxes. button1 checks the address, points both proxies at port 5555, sets
''' each port to output and writes 1 to the channels. After a successful write it enables button18.
''' button18 runs the short-circuit test, shows the returned channel mask and enables button2 only
''' when a short is found. button2 rearms the short-circuit detection, so the buttons are meant to
''' be used in the order button1, button18, button2.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Only this proxy's Strerror is used, to turn a system error number into text; its Url also
    ''' serves as the source for the second proxy's address.
    ''' </summary>
    Dim MX_Global As New MXCommon_WebReference.MXCommon       ' MXCommon class
    Dim MSXE1516 As New ReadWrite.MSXE1516_WebReference.MSXE1516        ' MSXE1516 class
    ''' <summary>
    ''' Replaced by the object returned from each short-circuit test, so the instance created here
    ''' is never read.
    ''' </summary>
    Dim Response As New ReadWrite.MSXE1516_WebReference.DefaultResponse      ' MSXE1516 Default Response class

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set timeout
        MX_Global.Timeout = 2000
        ' Each proxy keeps its own timeout, so both are set; the value is in milliseconds, so a
        ' call that gets no answer within 2 seconds throws and lands in the Catch blocks below.
        MSXE1516.Timeout = 2000
    End Sub
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
        ' This sample initialise all digital io ports (2 channels) as output and test the short circuit detection and ream.

        Dim iret As Integer
        Dim iPortNumber As ULong = 0
        Dim iChannelNumber As ULong = 0
        Dim lReserved As Integer = 0
        ' Reused as the output of each of the four octet parses; only the range test right after
        ' each parse reads it.
        Dim ulIPPart As ULong = 0

        ' Verify IP address
        ' -----------------
        If (TB_IPAddress_0.Text.ToString() = "" Or TB_IPAddress_1.Text.ToString() = "" Or TB_IPAddress_2.Text.ToString() = "" Or TB_IPAddress_3.Text.ToString() = "") Then
            ' Any empty box is rejected here before parsing, with a general message instead of the
            ' per-part ones below.
            MessageBox.Show("The IP address you enter is not valid, please try again.", "IP address error", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' NumberStyles.None accepts digits only, so "192" passes while " 12", "+1" or "1,0" fail;
        ' "256" parses but fails the < 256 test. AndAlso skips the range test when parsing fails.
        ' The nesting makes the first bad octet, from left to right, choose which message is
        ' shown.
        If (ULong.TryParse(TB_IPAddress_0.Text, Globalization.NumberStyles.None, Nothing, ulIPPart) AndAlso ulIPPart < 256) Then
            If (ULong.TryParse(TB_IPAddress_1.Text, Globalization.NumberStyles.None, Nothing, ulIPPart) AndAlso ulIPPart < 256) Then
                If (ULong.TryParse(TB_IPAddress_2.Text, Globalization.NumberStyles.None, Nothing, ulIPPart) AndAlso ulIPPart < 256) Then
                    If (ULong.TryParse(TB_IPAddress_3.Text, Globalization.NumberStyles.None, Nothing, ulIPPart) AndAlso ulIPPart < 256) Then
                        MX_Global.Url = "http://" & TB_IPAddress_0.Text & "." & TB_IPAddress_1.Text & "." & TB_IPAddress_2.Text & "." & TB_IPAddress_3.Text & ":5555"
                        ' Both proxies must target the same device, because button18 and button2
                        ' call MSXE1516 and read their error text through MX_Global.
                        MSXE1516.Url = MX_Global.Url
                        ' Inclusive bounds: ports 0 through 7, which is eight configuration calls.
                        For iPortNumber = 0 To 7
                            Try
                                iret = MSXE1516.DigitalIOInitPortConfiguration(iPortNumber, 1, lReserved)
                                ' A nonzero Integer converts to True, so any nonzero return code
                                ' counts as an error and ends the whole click, leaving later ports
                                ' unconfigured.
                                If (iret) Then
                                    ' This is for function error return
                                    MessageBox.Show("DigitalIOInitPortConfiguration Error : " & iret.ToString(), "Function error", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    Return
                                End If
                                ' The channel numbers do not depend on iPortNumber, so the same
                                ' channels 0 to 15 are written again on each port pass: 8 × 16 =
                                ' 128 write calls in total.
                                For iChannelNumber = 0 To 15
                                    ' This inner Try lets a failing channel report its exception
                                    ' and lets the loop continue. The outer Catch handles failures
                                    ' of the port configuration and returns.
                                    Try
                                        ' Write channel value (1 = set high, 0 = set low)
                                        iret = MSXE1516.DigitalIOWriteChannelValue(iChannelNumber, 1, lReserved)
                                        If (iret) Then
                                            ' This is for function error return
                                            MessageBox.Show("DigitalIOWriteChannelValue Error : " & iret.ToString(), "Function error", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                            ' Don't return here, we initialise all channel.
                                        Else
                                            ' A single successful write is enough to enable the
                                            ' test button, even if other writes failed.
                                            button18.Enabled = True
                                        End If
                                    Catch excpt As Exception
                                        ' This is for exception
                                        MessageBox.Show("DigitalIOWriteChannelValue Exception occur : " & excpt.Message, "Function error", _
                                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    End Try
                                Next iChannelNumber
                            Catch excpt As Exception
                                ' This is for exception
                                MessageBox.Show("DigitalIOInitPortConfiguration Exception occur : " & excpt.Message, "Function error", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Return
                            End Try
                        Next iPortNumber
                    Else
                        MessageBox.Show("The IP address (part 4) you enter is not valid, please try again.", "IP address error", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    MessageBox.Show("The IP address (part 3) you enter is not valid, please try again.", "IP address error", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                MessageBox.Show("The IP address (part 2) you enter is not valid, please try again.", "IP address error", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show("The IP address (part 1) you enter is not valid, please try again.", "IP address error", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' -----------------
    End Sub

    Private Sub button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button18.Click
        ' This sample detect short circuit on all channel

        Dim encoding As New System.Text.ASCIIEncoding()
        ' Filled by Strerror and decoded in full as ASCII for the message, so any unused bytes are
        ' part of the decoded text.
        Dim retbuf(255) As Byte
        Dim iMask As Integer = 0
        Dim ishortcircuit As Integer = 0
        Dim mask As String
        ' Passed to the test call and read afterwards as the bit mask of shorted channels; zero
        ' means none.
        Dim MaskValue As ULong = 0

        Try
            ' Call function Digital IO Test short circuit
            ' -------------------------------------------
            Response = MSXE1516.DigitalIOTestShortCircuit(0, MaskValue)
            ' As with iret above, any nonzero iReturnValue is treated as failure, and syserrno
            ' supplies the detail text.
            If (Response.iReturnValue) Then
                MX_Global.Strerror(Response.syserrno, retbuf)
                MessageBox.Show("DigitalIOTestShortCircuit Error : " & Response.iReturnValue.ToString() & _
                ", syserrno : " & encoding.GetString(retbuf), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else

                ' Return successfully
                label3.Visible = True
                If (MaskValue <> 0) Then
                    mask = ""
                    ' Convert.ToInt32 throws OverflowException if the mask exceeds Int32.MaxValue;
                    ' the Catch below reports it.
                    ishortcircuit = Convert.ToInt32(MaskValue)
                    ' Builds a 16-character string with the highest bit first: mask 5 (binary 101)
                    ' gives "0000000000000101". Bits above bit 15 are not shown.
                    For iMask = 16 To 1 Step -1
                        If ((ishortcircuit And (1 << (iMask - 1))) <> 0) Then
                            mask = mask & "1"
                        Else
                            mask = mask & "0"
                        End If
                    Next iMask
                    label3.Left = 8
                    ' The label is widened to fit the longer text with the mask; the no-short
                    ' branch shrinks it back to 280.
                    label3.Width = 560
                    label3.Text = "!! Short circuit detected with mask " & mask & " !!"
                    label3.ForeColor = Color.Red
                    ' Rearming is offered only after a detected short; a clean test disables it
                    ' again.
                    button2.Enabled = True
                Else
                    label3.Left = 8
                    label3.Width = 280
                    label3.Text = "!! No short circuit detected !!"
                    label3.ForeColor = Color.Green
                    button2.Enabled = False
                End If
            End If
            ' -------------------------------------------
        Catch excpt As Exception
            ' This is for exception 
            MessageBox.Show("DigitalIOTestShortCircuit Exception occur : " & excpt.Message, "Function error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        ' This sample ream the short circuit
        Dim iret As Integer = 0
        Dim lReserved As Integer = 0

        Try
            ' Call function DigitalIORearmShortCircuit
            iret = MSXE1516.DigitalIORearmShortCircuit(0, lReserved)
            ' Same nonzero-means-error rule as the other calls; on success the status label turns
            ' green, and button2 stays enabled so it can be pressed again.
            If (iret) Then
                ' This is for function error return
                MessageBox.Show("DigitalIORearmShortCircuit Error : " & iret.ToString(), "Function error", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            Else
                label3.Visible = True
                label3.Text = "!! Rearmed !!"
                label3.ForeColor = Color.Green
            End If
        Catch excpt As Exception
            MessageBox.Show("DigitalIORearmShortCircuit Exception occur : " & excpt.Message, "Function error", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#Region " TextBox select all management "
    ''' <summary>
    ''' Selecting all text on entry lets the user type over the whole octet instead of adding to it;
    ''' the same applies to the other three boxes.
    ''' </summary>
    Private Sub TB_IPAddress_0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_0.Enter
        TB_IPAddress_0.SelectAll()
    End Sub

    Private Sub TB_IPAddress_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_1.Enter
        TB_IPAddress_1.SelectAll()
    End Sub

    Private Sub TB_IPAddress_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_2.Enter
        TB_IPAddress_2.SelectAll()
    End Sub

    Private Sub TB_IPAddress_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_IPAddress_3.Enter
        TB_IPAddress_3.SelectAll()
    End Sub
#End Region

End Class

' Drives a remote digital I/O watchdog through two SOAP web service proxies that are always
' pointed at the same host. The start button checks a dotted IP address typed into four text
' boxes, aims both proxies at that host on port 5555, sets ports 0 to 7 as outputs and then starts
' the watchdog. On success it enables the write-high button, the stop button and the polling
' timer. The timer shows the watchdog status in label3, and the stop button releases the watchdog
' and restores the starting button state. MX_Global only receives Timeout and Url here, and every
' device call goes through MSXE1516.
Imports System.Web.Services.Protocols
Imports Watchdog.MXCommon_WebReference
Imports Watchdog.MSXE1516_WebReference
Public Class Form1
    ' Webservice instancing
    Dim MX_Global As New MXCommon()
    Dim MSXE1516 As New MSXE1516()
    ' Response instancing
    Dim Response As New DefaultResponse()

    ' Event launched on form load, initialise the Timeout values
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initialises the web services timeout
        MX_Global.Timeout = 2000
        MSXE1516.Timeout = 2000
    End Sub

    ' Initialise the digital port as output, and start the watchdog
    Private Sub button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button1.Click
        ' local variable declaration
        Dim iReturnValue As Integer
        Dim iErrorCode As Integer
        Dim uiCpt As UInt64 = 0
        ' Reused for all four octets; only the range test matters, and the parsed value is
        ' discarded.
        Dim uiIPPart As UInt64 = 0
        iErrorCode = 0
        iReturnValue = 0
        ' Check for valid IP address
        ' "" is not a valid IP address
        If (TB_IPAddress_0.Text.ToString() = "") Or (TB_IPAddress_1.Text.ToString() = "") Or (TB_IPAddress_2.Text.ToString() = "") Or (TB_IPAddress_3.Text.ToString() = "") Then
            MessageBox.Show("The IP address you enter is not valid, please try again.", "IP address error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Check each part of the IP address to see if it's between 0 and 255.
            If (UInt64.TryParse(TB_IPAddress_0.Text, Globalization.NumberStyles.None, Nothing, uiIPPart) AndAlso (uiIPPart < 256)) Then
                If (UInt64.TryParse(TB_IPAddress_1.Text, Globalization.NumberStyles.None, Nothing, uiIPPart) AndAlso (uiIPPart < 256)) Then
                    If (UInt64.TryParse(TB_IPAddress_2.Text, Globalization.NumberStyles.None, Nothing, uiIPPart) AndAlso (uiIPPart < 256)) Then
                        If (UInt64.TryParse(TB_IPAddress_3.Text, Globalization.NumberStyles.None, Nothing, uiIPPart) AndAlso (uiIPPart < 256)) Then
                            ' Set the webservice url according the ip address enter in the textboxes
                            MX_Global.Url = "http://" + TB_IPAddress_0.Text + "." + TB_IPAddress_1.Text + "." + TB_IPAddress_2.Text + "." + TB_IPAddress_3.Text + ":5555"
                            MSXE1516.Url = MX_Global.Url
                            ' Initialise all the digital IO port as output (channels 0 to 7)
                            For uiCpt = 0 To 7
                                ' Call the webmethod
                                Try
                                    ' 1 selects output mode for port uiCpt. The first nonzero
                                    ' return or exception ends the loop with iReturnValue
                                    ' nonzero, so the watchdog is not started.
                                    iReturnValue = MSXE1516.DigitalIOInitPortConfiguration(uiCpt, 1, iErrorCode) ' Digital output
                                    If (iReturnValue <> 0) Then
                                        MessageBox.Show("DigitalIOInitPortConfiguration Error : " + iReturnValue.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit For
                                    End If
                                Catch ex As Exception
                                    MessageBox.Show("DigitalIOInitPortConfiguration Exception occur : " + ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    iReturnValue = -1
                                    Exit For
                                End Try
                            Next
                            ' Start the watchdog
                            If iReturnValue = 0 Then
                                Try
                                    iReturnValue = MSXE1516.IOWatchdogInitAndStart(1, 2000, 0, 0, iErrorCode) ' Digital output
                                    If (iReturnValue <> 0) Then
                                        MessageBox.Show("IOWatchdogInitAndStart Error : " + iReturnValue.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                        Exit Sub
                                    Else
                                        ' Enabled takes a Boolean, so VB converts 0 to False and 1
                                        ' to True; the start button stays off while the watchdog
                                        ' runs.
                                        button1.Enabled = 0
                                        button18.Enabled = 1
                                        button2.Enabled = 1
                                        timer1.Enabled = 1
                                        label3.Visible = True
                                        ' Left empty until the first timer tick writes the status.
                                        label3.Text = ""
                                    End If
                                Catch ex As Exception
                                    MessageBox.Show("WatchdogInitAndStart Exception occur : " + ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                End Try
                            End If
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
        End If
    End Sub

    ' Set a high level on all the digital channels 0 to 15
    Private Sub button18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button18.Click
        ' Local variable declaration
        Dim iReturnValue As Integer
        Dim iErrorCode As Integer = 0
        Dim uiCpt As UInt64 = 0
        iReturnValue = 0
        iErrorCode = 0
        uiCpt = 0
        ' The loop does not stop on failure: each failing channel shows its own message box, so a
        ' dead connection can raise sixteen dialogs in turn, each after the proxy timeout.
        While (uiCpt < 16)
            Try
                iReturnValue = MSXE1516.DigitalIOWriteChannelValue(uiCpt, 1, iErrorCode) ' Digital output HIGH level
                If (iReturnValue <> 0) Then
                    MessageBox.Show("DigitalIOWriteChannelValue Error : " + iReturnValue.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show("DigitalIOWriteChannelValue Exception occur : " + ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            uiCpt = uiCpt + 1
        End While
    End Sub

    ' Stop the watchdog
    Private Sub button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles button2.Click
        Dim iReturnValue As Integer
        Dim iErrorCode As Integer = 0
        iReturnValue = 0
        Try
            ' On a nonzero return, the UI is left in the running state so the user can try to stop
            ' again.
            iReturnValue = MSXE1516.IOWatchdogStopAndRelease(0, iErrorCode)
            If (iReturnValue <> 0) Then
                MessageBox.Show("IOWatchdogStopAndRelease Error : " + iReturnValue.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' Puts the form back in its state before start, so button1 can run the whole setup
                ' again.
                button1.Enabled = 1
                button18.Enabled = 0
                button2.Enabled = 0
                timer1.Enabled = 0
                label3.Text = ""
                label3.Visible = False

            End If
        Catch ex As Exception
            MessageBox.Show("WatchdogStopAndRelease Exception occur : " + ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ' Read the watchdog status periodically on a timer 
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timer1.Tick
        Dim iReturnValue As Integer
        Dim sListValue As String
        Dim uiErrorCode As UInt64
        Dim uiWatchdogStatus As UInt64 = 0
        Dim uiWatchdogValue As UInt64 = 0
        uiErrorCode = 0
        iReturnValue = 0
        Try
            ' Unlike the other calls, the return code comes back inside the response object. The
            ' code reads uiWatchdogStatus and uiWatchdogValue afterwards, so it relies on this
            ' call filling them in.
            Response = MSXE1516.IOWatchdogGetStatusAndValue(0, uiWatchdogStatus, uiWatchdogValue, uiErrorCode)
            If (Response.iReturnValue <> 0) Then
                ' The timer is turned off before the dialog because WinForms timer ticks keep
                ' firing while a message box is open, and more failing polls would stack further
                ' dialogs. Polling stays off until the watchdog is started again.
                timer1.Enabled = 0
                MessageBox.Show("IOWatchdogGetStatusAndValue Error : " + Response.iReturnValue.ToString(), "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            sListValue = ""
            ' Bit 0 selects Running or Stopped and bit 1 selects run down. For example, a status
            ' of 3 shows "Running, Run down", and 0 shows "Stopped, Not run down".
            If ((uiWatchdogStatus And 1UL) = 1UL) Then
                sListValue = sListValue + "Running" + ", "
            Else
                sListValue = sListValue + "Stopped" + ", "
            End If
            If ((uiWatchdogStatus And 2UL) = 2UL) Then
                sListValue = sListValue + "Run down"
                ' After run-down the write button stays disabled. Only a later successful start in
                ' button1 enables it again.
                button18.Enabled = 0
            Else
                sListValue = sListValue + "Not run down"
            End If
            label3.Text = "Watchdog status: " + sListValue + ", value: " + uiWatchdogValue.ToString()
        Catch ex As Exception
            timer1.Enabled = 0
            MessageBox.Show("WatchdogGetStatusAndValue Exception occur : " + ex.Message, "Function error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all on entry lets the user type over an octet without clearing it first; the other
    ''' three boxes work the same way.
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
End Class

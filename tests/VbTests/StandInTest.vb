Imports System.Reflection
Imports ReadWrite.MSXE1516_WebReference
Imports StandIn

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the form tests: starts the stand-in module for each test, shows forms, answers their
''' message boxes, and closes the forms before the module stops.
''' </summary>
Public Class StandInTest
    Implements IDisposable

    Protected ReadOnly Module1516 As New MSXE1516StandIn()
    Private ReadOnly Forms As New List(Of Form)

    Protected Function ShowForm(Of T As {Form, New})() As T
        Dim form As New T()
        Forms.Add(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Forms
            If Not form.IsDisposed Then MessagesOf(Sub() form.Close())
        Next
        Module1516.Dispose()
    End Sub

    ''' <summary>A proxy of the library, to read the module's state.</summary>
    Protected Shared Function Proxy() As MSXE1516
        Return New MSXE1516 With {.Url = "http://127.0.0.1:5555"}
    End Function

    ''' <summary>Closes the module's event port, so that connecting to it is refused.</summary>
    Protected Sub CloseEventPort()
        CType(GetType(MSXE1516StandIn).GetField("events", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Module1516), Net.Sockets.TcpListener).Stop()
    End Sub

    ''' <summary>
    ''' Runs the action while the console commands are sent over and over (their printed lines
    ''' dropped), so that frames still stream in while the program stops.
    ''' </summary>
    Protected Sub WhileFramesStream(action As Action, ParamArray commands As String())
        Dim console = System.Console.Out
        Dim done = False
        System.Console.SetOut(IO.TextWriter.Null)
        Dim burst = Task.Run(Sub()
                                 Dim i = 0
                                 While Not done
                                     Module1516.Command(commands(i Mod commands.Length))
                                     i += 1
                                 End While
                             End Sub)
        Try
            Thread.Sleep(200)
            action()
        Finally
            done = True
            burst.Wait()
            System.Console.SetOut(console)
        End Try
    End Sub

    Protected Shared Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Protected Shared Sub TypeAddress(form As Form, ParamArray parts As String())
        For i As Integer = 0 To 3
            Find(Of TextBox)(form, "TB_IPAddress_" & i).Text = parts(i)
        Next
    End Sub

    Protected Shared Sub Click(form As Form, name As String)
        Find(Of Button)(form, name).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Runs the action; each message box it shows is read and closed.</summary>
    Protected Friend Shared Function MessagesOf(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If box.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                           ' On its own thread, a box shown by a socket callback.
                                           box.BeginInvoke(New MethodInvoker(AddressOf box.Close))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>Lets the form run until the condition holds, for five seconds at most.</summary>
    Protected Friend Shared Function WaitUntil(condition As Func(Of Boolean), Optional milliseconds As Integer = 5000) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition()
            If watch.ElapsedMilliseconds > milliseconds Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return True
    End Function
End Class

Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's own application class, asked for its main form as the program's start asks.
''' </summary>
Friend Class StartedApplication
    Inherits ZENRILIO.My.MyApplication

    Public Function CreateMainForm() As ZENRILIO.AWGControlPanel
        OnCreateMainForm()
        Return CType(MainForm, ZENRILIO.AWGControlPanel)
    End Function
End Class

Friend Module Panel

    ''' <summary>
    ''' Starts the panel as a new process would, with no serial ports seen yet and the flags of
    ''' the panel's check boxes off.
    ''' </summary>
    Function Start() As ZENRILIO.AWGControlPanel
        ZENRILIO.TotalNumPorts = 0
        ZENRILIO.Flag_AIReadContinuous = False
        ZENRILIO.Flag_ContinuousDIO = False
        ZENRILIO.Flag_DIOByteMode = False
        ZENRILIO.DIO_dir_byte = 0
        ZENRILIO.DIO_dir_bit3 = 0
        Dim form As ZENRILIO.AWGControlPanel = New StartedApplication().CreateMainForm()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Runs a test on the panel started and opened on the device stand-in, which the port scan
    ''' lists, and closes the panel after it.
    ''' </summary>
    Sub WithUnit(ByVal test As Action(Of ZENRILIO.AWGControlPanel))
        Dim form As ZENRILIO.AWGControlPanel = Start()
        Try
            WaitFor(Function() form.COMPortsList.Items.Count > 0)
            form.Button_OpenDevice.PerformClick()
            Assert.True(ZENRILIO.Flag_AWGConnected)
            test(form)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Types a command into the command box and presses Enter.
    ''' </summary>
    Sub TypeCommand(ByVal form As ZENRILIO.AWGControlPanel, ByVal command As String)
        form.TextBox_Command.Text = command
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(form.TextBox_Command, New Object() {New KeyPressEventArgs(ChrW(13))})
    End Sub

    ''' <summary>
    ''' Sends a signal to the device stand-in that run.sh started, such as STOP or CONT.
    ''' </summary>
    Sub SignalDevice(ByVal signal As String)
        Process.Start("kill", "-" & signal & " " & Environment.GetEnvironmentVariable("AWG_DEVICE_PID")).WaitForExit()
    End Sub

    ''' <summary>
    ''' The commands the panel has sent since its history box was last cleared.
    ''' </summary>
    Function Sent(ByVal form As ZENRILIO.AWGControlPanel) As String()
        Return form.TextBox_CommandHistory.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ''' <summary>
    ''' Runs an action from the message loop once a condition holds: for a dialog, or a loop that a
    ''' click starts and only another click ends.
    ''' </summary>
    Function Later(ByVal condition As Func(Of Boolean), ByVal action As Action) As Timer
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If condition() Then
                    timer.Stop()
                    action()
                End If
            End Sub
        timer.Start()
        Return timer
    End Function

    Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10)
        Dim deadline As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("the panel did not get there in time")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The colour of a canvas pixel, counted from the bottom row of the bitmap's memory.
    ''' </summary>
    Function Pixel(ByVal display As IxmeVia.IxmeVia, ByVal x As Integer, ByVal y As Integer) As Color
        Dim at As IntPtr = display.Canvas.BitmapDataPtr + y * display.Canvas.BytesPerScanLine + 3 * x
        Return Color.FromArgb(Marshal.ReadByte(at, 2), Marshal.ReadByte(at, 1), Marshal.ReadByte(at))
    End Function

End Module

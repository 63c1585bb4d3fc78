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
    ''' Starts the panel as a new process would, with no serial ports seen yet.
    ''' </summary>
    Function Start() As ZENRILIO.AWGControlPanel
        ZENRILIO.TotalNumPorts = 0
        Dim form As ZENRILIO.AWGControlPanel = New StartedApplication().CreateMainForm()
        form.Show()
        Return form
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

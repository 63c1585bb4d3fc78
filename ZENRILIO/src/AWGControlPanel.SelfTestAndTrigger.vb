' Handles the control panel's self-test, trigger and channel-selection events. Checkbox and
' spinner handlers copy their values into the shared globals. The AWG setters put a text command
' into TextBox_Command, then call SendCommand and route any exception to HandleCommunicationError.
' Drawing is deferred: Paint only starts Timer_Redraw, and the tick picks the view from
' DisplayMode. The self-test opens each AWG in turn, sweeps frequency, amplitude, offset, phase,
' duty cycle, inversion and enable, closes it, and repeats until Flag_StopTesting is set, while
' DoEvents calls let the Stop button set that flag and Timer_Signal blinks an indicator.
Partial Public Class AWGControlPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these four handlers mirrors one checkbox into AI_CH_Enable, filling indices 4
    ''' through 7 of its eight entries.
    ''' </summary>
    Private Sub CheckBox_AI_CH_EN4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN4.CheckedChanged
        AI_CH_Enable(4) = CheckBox_AI_CH_EN4.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN5.CheckedChanged
        AI_CH_Enable(5) = CheckBox_AI_CH_EN5.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN6.CheckedChanged
        AI_CH_Enable(6) = CheckBox_AI_CH_EN6.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN7.CheckedChanged
        AI_CH_Enable(7) = CheckBox_AI_CH_EN7.Checked
    End Sub

    ''' <summary>
    ''' Acts as a one-shot: the draw runs on the first tick after a Paint, and disabling the timer
    ''' here means it fires again only when another Paint re-enables it.
    ''' </summary>
    Private Sub Timer_Redraw_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Redraw.Tick
        UpdateDisplay()
        Timer_Redraw.Enabled = False
    End Sub

    Private Sub UpdateDisplay()
        ' Any value other than 0, 1 or 2, including the module default of -1, draws nothing.
        Select Case DisplayMode
            Case 0
                DrawAWGWaveform()
            Case 1
                DrawAISignals()
            Case 2
                DrawDIOSignals()
        End Select
    End Sub


    Private Sub MainDisplay_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainDisplay.Paint
        ' Paint itself draws nothing; it only arms Timer_Redraw so that the redraw happens in the
        ' tick handler.
        Timer_Redraw.Enabled = True
    End Sub

#Region "AI part"

    Private Sub NumericUpDown_AIBufferDepth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_AIBufferDepth.ValueChanged
        ' Only marks the change; the new depth is not read here.
        Flag_AIParametersChanged = True
    End Sub


#End Region

#Region "DIO part"

    Private Sub NumericUpDown_DIOBufferDepth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_DIOBufferDepth.ValueChanged
        Flag_DIOParametersChanged = True
    End Sub


    Private Sub CheckBox_DIOByte_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIOByte_DIR.CheckedChanged
        ' Checked means output, so DIO_dir_byte becomes 1 and the caption reads Out; unchecked
        ' gives 0 and In.
        If CheckBox_DIOByte_DIR.Checked Then
            DIO_dir_byte = 1
            CheckBox_DIOByte_DIR.Text = "Out"
        Else
            DIO_dir_byte = 0
            CheckBox_DIOByte_DIR.Text = "In"
        End If
    End Sub


    Private Sub CheckBox_DIOByte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIOByte.CheckedChanged
        Flag_DIOByteMode = CheckBox_DIOByte.Checked
    End Sub


#End Region


    Private Sub Button_WFMInvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_WFMInvert.Click
        ' The command is sent only when the AWG is connected and neither Flag_WFMUpdating nor
        ' Flag_ControlUpdating is set. Changes made while either flag is raised never reach the
        ' device, and the trigger and FreqOwn handlers below use the same guard.
        If Flag_AWGConnected And Not Flag_WFMUpdating And Not Flag_ControlUpdating Then
            AWGInvertOutput(WFMChannel)
        End If
    End Sub

    Private Sub Button_About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_About.Click
        AboutBox.ShowDialog()
    End Sub

    Private Sub TestAWGFunctions()
        Dim TempValue As Single
        Dim Step1 As Single
        Dim i As Integer
        Dim j As Integer

        ' Each stage starts with this check and restores its default afterwards. A stop inside a
        ' stage breaks the inner and outer loops but still runs that stage's restore loop before
        ' the next check ends the routine.
        If Flag_StopTesting Then Exit Sub
        TempValue = 0.001
        Step1 = 0.0001
        ' Decade sweep: Step1 grows tenfold before each group of nine steps, so j = 0 sets 0.001
        ' to 0.009 and ends at 0.010, and j = 1 sets 0.010 to 0.090. Likewise j = 10 covers 1e7 to
        ' 9e7, with Single arithmetic making the later values approximate.
        For j = 0 To 10
            Step1 = Step1 * 10
            For i = 1 To 9
                AWGSetFrequencyAll(TempValue)
                TextBox_TestFreq.Text = "Freq=" + Format(TempValue, "0.000")
                TempValue = TempValue + Step1
                If Flag_StopTesting Then Exit For
                System.Windows.Forms.Application.DoEvents()
            Next
            If Flag_StopTesting Then Exit For
        Next
        AWGSetFrequencyAll(100000) '100kHz

        If Flag_StopTesting Then Exit Sub
        ' Sets waveform types 2, 1 and 0 in turn on every channel, and for each type steps the
        ' amplitude from 0 to 4.0 in 0.1 steps (41 values); afterwards every amplitude returns to
        ' 1.
        For j = 2 To 0 Step -1
            For k = 0 To AWGChannelNum - 1
                AWGSetWaveformType(k, j)
            Next
            For i = 0 To 40
                TempValue = i / 10
                For k = 0 To AWGChannelNum - 1
                    AWGSetAmplitude(k, TempValue)
                Next
                TextBox_TestFreq.Text = "Amp=" + Format(TempValue, "0.000")
                If Flag_StopTesting Then Exit For
                System.Windows.Forms.Application.DoEvents()
            Next
            If Flag_StopTesting Then Exit For
        Next
        For k = 0 To AWGChannelNum - 1
            AWGSetAmplitude(k, 1)
        Next

        If Flag_StopTesting Then Exit Sub
        ' Offset runs from -4.0 to 4.0 in 0.1 steps, 81 values, and is then reset to 0.
        For j = -40 To 40
            TempValue = j / 10
            For k = 0 To AWGChannelNum - 1
                AWGSetOffset(k, TempValue)
            Next
            TextBox_TestFreq.Text = "Offset=" + Format(TempValue, "0.000")
            If Flag_StopTesting Then Exit For
            System.Windows.Forms.Application.DoEvents()
        Next
        For k = 0 To AWGChannelNum - 1
            AWGSetOffset(k, 0)
        Next


        If Flag_StopTesting Then Exit Sub
        ' Phase steps by 20 from -360 to 360, giving 37 values, then resets to 0.
        For j = -360 To 360 Step 20
            TempValue = j
            For k = 0 To AWGChannelNum - 1
                AWGSetPhase(k, TempValue)
            Next
            TextBox_TestFreq.Text = "Phase=" + Format(TempValue, "0.000")
            If Flag_StopTesting Then Exit For
            System.Windows.Forms.Application.DoEvents()
        Next
        For k = 0 To AWGChannelNum - 1
            AWGSetPhase(k, 0)
        Next

        If Flag_StopTesting Then Exit Sub
        For k = 0 To AWGChannelNum - 1
            AWGSetWaveformType(k, 1)    'set to pwm signal
        Next
        ' Duty cycle runs from 0 to 1 in hundredths (101 values) on waveform type 1; the restore
        ' loop then sets 0.5 and type 0.
        For j = 0 To 100 Step 1
            TempValue = j / 100
            For k = 0 To AWGChannelNum - 1
                AWGSetDutycycle(k, TempValue)
            Next
            TextBox_TestFreq.Text = "Dutycycle=" + Format(TempValue, "0.00")
            If Flag_StopTesting Then Exit For
            System.Windows.Forms.Application.DoEvents()
        Next
        For k = 0 To AWGChannelNum - 1
            AWGSetDutycycle(k, 0.5)
            AWGSetWaveformType(k, 0)    'set back to sine
        Next

        If Flag_StopTesting Then Exit Sub
        ' Runs twenty rounds, each calling AWGInvertOutput once on every channel, so every channel
        ' receives an even number of calls.
        For j = 0 To 19
            For k = 0 To AWGChannelNum - 1
                AWGInvertOutput(k)
            Next
            TextBox_TestFreq.Text = "Inverting output"
            If Flag_StopTesting Then Exit For
            System.Windows.Forms.Application.DoEvents()
        Next

        If Flag_StopTesting Then Exit Sub
        ' Each round disables and then re-enables every channel, so each round ends with all
        ' outputs enabled.
        For j = 0 To 19
            For k = 0 To AWGChannelNum - 1
                AWGEnableOutput(k, 0)
            Next
            TextBox_TestFreq.Text = "Output disabled"
            For k = 0 To AWGChannelNum - 1
                AWGEnableOutput(k, 1)
            Next
            TextBox_TestFreq.Text = "Output enabled"
            If Flag_StopTesting Then Exit For
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Runs the self-test until Stop is pressed: each pass opens, tests and closes every AWG index
    ''' from 0 to TotalNumAWGs - 1. With no AWGs, the loop only pumps events until stopped.
    ''' </summary>
    Private Sub Button_TestAWG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TestAWG.Click
        Dim i As Integer
        Dim ex As System.Exception

        Timer_Signal.Enabled = True
        Flag_TestingError = False
        Try
            Button_TestAWG.Enabled = False
            Button_StopTest.Enabled = True
            Flag_StopTesting = False
            ' The Stop click reaches this loop through the DoEvents calls here and in
            ' TestAWGFunctions.
            Do While Not Flag_StopTesting
                For i = 0 To TotalNumAWGs - 1
                    Open_AWG(i)
                    TestAWGFunctions()
                    Close_AWG()
                Next
                System.Windows.Forms.Application.DoEvents()
            Loop
            Button_TestAWG.Enabled = True
            Button_StopTest.Enabled = False
        Catch ex
            Button_TestAWG.Enabled = True
            Button_StopTest.Enabled = False
            ' When the exception comes from inside the For loop, i still holds the index of the
            ' AWG being opened, tested or closed, so the message names that unit.
            MsgBox("AWG #" + Format(i) + "had problem")
        End Try
        ' Runs on both the normal and the error path, so the indicator stops blinking either way,
        ' keeping whatever color it last had.
        Timer_Signal.Enabled = False
    End Sub

    Private Sub Button_StopTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StopTest.Click
        Flag_StopTesting = True
    End Sub

    Private Sub Timer_Signal_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Signal.Tick
        ' Each tick flips the flag, so the button alternates between white and a status color:
        ' lime while Flag_TestingError is clear, red once it is set.
        Flag_TimerSignalColor = Not Flag_TimerSignalColor
        If Flag_TimerSignalColor Then
            If Not Flag_TestingError Then
                Button_Signal.BackColor = Color.Lime
            Else
                Button_Signal.BackColor = Color.Red
            End If
        Else
            Button_Signal.BackColor = Color.White
        End If
    End Sub

    Private Sub NumericUpDown_TriggerDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_TriggerDelay.ValueChanged
        If Flag_AWGConnected And Not Flag_WFMUpdating And Not Flag_ControlUpdating Then
            ' The spinner's Decimal value is converted to Integer and kept in WFM_TrigDelay before
            ' it is sent.
            WFM_TrigDelay = NumericUpDown_TriggerDelay.Value
            AWGSetTriggerDelay(WFM_TrigDelay)
        End If
    End Sub

    ''' <summary>
    ''' Builds a command such as "trigdelay= 100" for a delay of 100. The command travels through
    ''' TextBox_Command, which is filled before SendCommand is called.
    ''' </summary>
    Private Sub AWGSetTriggerDelay(ByVal Delay As Integer)
        Dim tempStr As String
        Dim Ex As System.Exception

        Try
            tempStr = "trigdelay= " + Format(Delay)
            TextBox_Command.Text = tempStr
            SendCommand()
        Catch Ex
            HandleCommunicationError()
        End Try
    End Sub

    Private Sub NumericUpDown_TriggerWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_TriggerWidth.ValueChanged
        If Flag_AWGConnected And Not Flag_WFMUpdating And Not Flag_ControlUpdating Then
            WFM_TrigWidth = NumericUpDown_TriggerWidth.Value
            AWGSetTriggerWidth(WFM_TrigWidth)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as AWGSetTriggerDelay with the "trigwidth= " prefix; the default
    ''' WFM_TrigWidth of 50 gives "trigwidth= 50".
    ''' </summary>
    Private Sub AWGSetTriggerWidth(ByVal Width As Integer)
        Dim tempStr As String
        Dim Ex As System.Exception

        Try
            tempStr = "trigwidth= " + Format(Width)
            TextBox_Command.Text = tempStr
            SendCommand()
        Catch Ex
            HandleCommunicationError()
        End Try
    End Sub


    ''' <summary>
    ''' Sends "freqown= 1" or "freqown= 0", as chosen through CheckBox_FreqOwn.
    ''' </summary>
    Private Sub AWGSetFreqControl(ByVal ControlValue As Integer)
        Dim tempStr As String
        Dim Ex As System.Exception

        Try
            tempStr = "freqown= " + Format(ControlValue)
            TextBox_Command.Text = tempStr
            SendCommand()
        Catch Ex
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Sends "freqown?" and pumps events once through DoEvents. Without Flag_AnswerReceived, or if
    ''' another exception is raised, it returns with Wfm_FreqOwn unchanged.
    ''' </summary>
    Private Sub AWGGetFreqControl()
        Dim tempStr As String
        Dim Ex As System.Exception

        Try
            tempStr = "freqown?"
            TextBox_Command.Text = tempStr
            SendCommand()
            Do
                System.Windows.Forms.Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop Until Flag_AnswerReceived
            ' Format returns the answer text as a string, and assigning it to the Integer
            ' Wfm_FreqOwn converts it. A non-numeric answer therefore raises an exception, which
            ' the Catch turns into a silent return.
            Wfm_FreqOwn = Format(TextBox_Answer.Text)
        Catch Ex
            Exit Sub
        End Try
    End Sub

    Private Sub CheckBox_FreqOwn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_FreqOwn.CheckedChanged
        If Flag_AWGConnected And Not Flag_WFMUpdating And Not Flag_ControlUpdating Then
            If CheckBox_FreqOwn.Checked Then
                AWGSetFreqControl(1)
            Else
                AWGSetFreqControl(0)
            End If
            ' After the mode changes, the channel's parameters are read back from the device and
            ' the controls are refreshed from them.
            ReadWfmParametersFromAWG(WFMChannel)
            UpdateControlValues(WFMChannel)
        End If
    End Sub
End Class

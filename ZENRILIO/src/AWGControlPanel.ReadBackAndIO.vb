' Reads a channel's waveform settings, its waveform samples, the firmware version, the serial
' number and the analog-output levels back from the AWG, and drives its analog outputs, analog
' inputs and digital-I/O sampling from form controls. Every exchange follows one pattern: put a
' command string in TextBox_Command, call SendCommand, check Flag_AnswerReceived, then parse
' TextBox_Answer. Flag_SendCommand is shared between ReadAOVoltages and the analog-output
' handlers, so that readback can set the spin boxes without echoing commands back. Analog-input
' and DIO sampling fill ring buffers indexed by AIBufferIndex and DIOBufferIndex, which the Init_
' routines resize and timestamp. Continuous mode loops on the UI thread with DoEvents until a stop
' flag is set.
Imports System.Math
Imports System.IO.Ports

Partial Public Class AWGControlPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queries one channel's waveform settings and fills that channel's WFM_ arrays from the reply.
    ''' Communication or conversion errors go to HandleCommunicationError.
    ''' </summary>
    Private Sub ReadWfmParametersFromAWG(ByVal channel As Integer)
        ' Any exception inside, including a reply field that cannot be converted, jumps to the
        ' Catch, so AWGGetFreqControl is skipped in that case.
        Try
            If channel >= 0 And channel < AWGChannelNum Then
                Dim strAns As String
                Dim strSplit() As String
                ' Format with an empty format string gives the plain number, so channel 1 sends
                ' "wfmprm? 1".
                Dim strCommand As String = "wfmprm? " & Format(channel, "")

                TextBox_Command.Text = strCommand
                SendCommand()

                ' Do...Loop While pumps events once; SendCommand has already read the reply, so
                ' without Flag_AnswerReceived none is coming. Other form events, including button
                ' clicks, run during DoEvents, so handlers can re-enter this code.
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False

                strAns = TextBox_Answer.Text
                ' Runs of spaces are collapsed to one so that Split yields one element per field;
                ' "1  0   2.5" becomes "1 0 2.5" and splits into three. A leading or trailing
                ' space still produces an empty element.
                Do Until InStr(strAns, "  ") = 0
                    strAns = Replace(strAns, "  ", " ")
                Loop
                strSplit = Split(strAns, " ")

                ' Only a reply with exactly eight fields is used; any other count leaves this
                ' channel's WFM_ values as they were, and no error is raised.
                If strSplit.Length = 8 Then
                    ' Fields are taken by position. If one cannot be converted to its target's
                    ' type, the exception comes after the earlier fields are already stored.
                    WFM_Enable(channel) = Format(strSplit(0), "")
                    WFM_Type(channel) = Format(strSplit(1), "")
                    WFM_Amplitude(channel) = Format(strSplit(2), "")
                    WFM_Offset(channel) = Format(strSplit(3), "")
                    WFM_Phase(channel) = Format(strSplit(4), "")
                    WFM_Dutycycle(channel) = Format(strSplit(5), "")
                    WFM_Frequency(channel) = Format(strSplit(6), "")
                    ' WFM_TrigCount is a single value, not indexed by channel, so each channel
                    ' read overwrites it with that channel's reply.
                    WFM_TrigCount = Format(strSplit(7), "")
                End If
            End If

            ' Sits after the range check, so it still runs for an out-of-range channel that sent
            ' no query.
            AWGGetFreqControl()
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Reads one channel's waveform memory in blocks of eight points, sending "wfmdata? addr" for
    ''' each block from WFM_StartAddress(channel) onward. It stores the values in WFM_Data relative
    ''' to the start address and advances ProgressBar_WFM. On an error, the blocks read so far stay
    ''' stored and HandleCommunicationError runs.
    ''' </summary>
    Private Sub ReadWaveformDataFromAWG(ByVal channel As Integer)
        Dim strAns As String
        Dim strSplit() As String
        Dim strCommand As String
        Try
            If channel >= 0 And channel < AWGChannelNum Then
                ' With a start address of 0 and TotalWfmPoints of 256, addr takes 0, 8, ..., 248,
                ' which is 32 queries; each reply fills the eight points from addr onward.
                For addr = WFM_StartAddress(channel) To WFM_StartAddress(channel) + TotalWfmPoints - 1 Step 8
                    strCommand = "wfmdata? " & Format(addr, "")
                    TextBox_Command.Text = strCommand
                    SendCommand()
                    Do
                        Application.DoEvents()
                        If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                    Loop While Flag_AnswerReceived = False
                    strAns = TextBox_Answer.Text
                    Do Until InStr(strAns, "  ") = 0
                        strAns = Replace(strAns, "  ", " ")
                    Loop
                    strSplit = Split(strAns, " ")
                    ' A reply that is not exactly eight fields is skipped, so that block of
                    ' WFM_Data keeps its old values and the loop goes on to the next address.
                    If strSplit.Length = 8 Then
                        For i = 0 To 7
                            ' The index is addr minus the start address plus i, so for start 1000
                            ' and addr 1016 the eight values land at indexes 16 to 23.
                            WFM_Data(channel, addr - WFM_StartAddress(channel) + i) = Format(strSplit(i), "")
                        Next
                    End If
                    ' Progress is the offset of the block just read over the total. With 256
                    ' points the last block gives 248 / 256 * 100 = 96.875, which the Integer
                    ' Value property rounds to 97, so the bar is set to 100 once the loop ends.
                    ProgressBar_WFM.Value = (addr - WFM_StartAddress(channel)) / TotalWfmPoints * 100
                Next
                ProgressBar_WFM.Value = 100
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try

    End Sub

    ''' <summary>
    ''' Sends the new level of analog output 0 as "ao= 0 value" and shows it as a voltage scaled by
    ''' AOFullScaleVoltage / AOFullScale, so a value equal to AOFullScale reads as
    ''' AOFullScaleVoltage. While ReadAOVoltages loads the spin box, Flag_SendCommand is False, so
    ''' that load neither sends a command nor updates the label here.
    ''' </summary>
    Private Sub NumericUpDown_AO_0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_AO_0.ValueChanged
        Try
            If Flag_SendCommand = True Then
                AO0Value = NumericUpDown_AO_0.Value
                Label_voltage_AO0.Text = Format(AO0Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
                CommandString = "ao= 0 " & Format(AO0Value, "")
                TextBox_Command.Text = CommandString
                SendCommand()
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the output 0 handler, for output 1 with the command prefix "ao= 1".
    ''' </summary>
    Private Sub NumericUpDown_AO_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_AO_1.ValueChanged
        Try
            If Flag_SendCommand = True Then
                AO1Value = NumericUpDown_AO_1.Value
                Label_voltage_AO1.Text = Format(AO1Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
                CommandString = "ao= 1 " & Format(AO1Value, "")
                TextBox_Command.Text = CommandString
                SendCommand()
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the output 0 handler, for output 2 with the command prefix "ao= 2".
    ''' </summary>
    Private Sub NumericUpDown_AO_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_AO_2.ValueChanged
        Try
            If Flag_SendCommand = True Then
                AO2Value = NumericUpDown_AO_2.Value
                Label_voltage_AO2.Text = Format(AO2Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
                CommandString = "ao= 2 " & Format(AO2Value, "")
                TextBox_Command.Text = CommandString
                SendCommand()
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Same as the output 0 handler, for output 3 with the command prefix "ao= 3".
    ''' </summary>
    Private Sub NumericUpDown_AO_3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_AO_3.ValueChanged
        Try
            If Flag_SendCommand = True Then
                AO3Value = NumericUpDown_AO_3.Value
                Label_voltage_AO3.Text = Format(AO3Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
                CommandString = "ao= 3 " & Format(AO3Value, "")
                TextBox_Command.Text = CommandString
                SendCommand()
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub


    ''' <summary>
    ''' Sends "fwver?" and stores the whole reply text in FirmwareVersion without trimming or
    ''' parsing; a missing reply leaves the previous value.
    ''' </summary>
    Private Sub ReadDeviceFirmwareVersion()
        Try
            CommandString = "fwver?"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            FirmwareVersion = Format(TextBox_Answer.Text)
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Sends "sn?" and stores the reply in DeviceSerialNumber and, prefixed with "SN:", in
    ''' TextBox_AWGSN; a missing reply leaves both unchanged.
    ''' </summary>
    Private Sub ReadDeviceSerialNumber()
        Try
            CommandString = "sn?"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            DeviceSerialNumber = Format(TextBox_Answer.Text)
            TextBox_AWGSN.Text = "SN:" & Format(DeviceSerialNumber, "")
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub

    ''' <summary>
    ''' Queries outputs 0 to 3 in order, then loads the four spin boxes and voltage labels together.
    ''' If a later query fails, the earlier AOxValue fields are already updated but no control is,
    ''' since the controls are set only after all four replies.
    ''' </summary>
    Private Sub ReadAOVoltages()
        Try
            CommandString = "ao? 0"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            ' The reply text is converted to the field's type on assignment; a non-numeric reply
            ' raises here and ends the readback.
            AO0Value = Format(TextBox_Answer.Text, "")

            CommandString = "ao? 1"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            AO1Value = Format(TextBox_Answer.Text, "")

            CommandString = "ao? 2"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            AO2Value = Format(TextBox_Answer.Text, "")

            CommandString = "ao? 3"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop While Flag_AnswerReceived = False
            AO3Value = Format(TextBox_Answer.Text, "")

            ' Cleared before setting the NumericUpDown values, because each assignment raises
            ' ValueChanged. It is restored after all four are set, or when one fails.
            Flag_SendCommand = False
            ' If a reply lies outside the spin box's Minimum to Maximum range, setting Value
            ' throws ArgumentOutOfRangeException, and the Catch then leaves the later outputs
            ' unset.
            NumericUpDown_AO_0.Value = AO0Value
            Label_voltage_AO0.Text = Format(AO0Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
            NumericUpDown_AO_1.Value = AO1Value
            Label_voltage_AO1.Text = Format(AO1Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
            NumericUpDown_AO_2.Value = AO2Value
            Label_voltage_AO2.Text = Format(AO2Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
            NumericUpDown_AO_3.Value = AO3Value
            Label_voltage_AO3.Text = Format(AO3Value / AOFullScale * AOFullScaleVoltage, "0.000") & " V"
            Flag_SendCommand = True
        Catch ex As Exception
            Flag_SendCommand = True
            HandleCommunicationError()
        End Try
    End Sub

#Region "Analog_Input"
    ''' <summary>
    ''' With the AWG connected, a click either takes one sample of every enabled analog input, or,
    ''' when continuous mode is on, keeps sampling and redrawing until Flag_StopContinuousRead
    ''' becomes True. The mode is chosen once, when the click starts.
    ''' </summary>
    Private Sub Button_ReadAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReadAI.Click
        If Flag_AWGConnected = True Then
            If Flag_AIReadContinuous = False Then
                ' Buffer depth is read from its spin box only when Flag_AIParametersChanged is
                ' set. A new depth therefore takes effect at the next reset, which also clears all
                ' stored samples.
                If Flag_AIParametersChanged = True Then
                    AIBufferDepth = NumericUpDown_AIBufferDepth.Value
                    AIBufferIndex = 0
                    Init_AITimeStamp()
                    Flag_AIParametersChanged = False
                End If
                ' The index advances before the read and cycles through 0 to AIBufferDepth - 1;
                ' with depth 4 after a reset it goes 1, 2, 3, 0, 1. AIBufferDepth must be at least
                ' 1, since Mod by 0 raises DivideByZeroException.
                AIBufferIndex = (AIBufferIndex + 1) Mod AIBufferDepth
                ReadAIValues()
                DrawAISignals()
            Else
                ' Disabling the read button keeps the DoEvents calls in this loop from starting a
                ' second loop on top of it.
                Button_ReadAI.Enabled = False
                Button_StopReadAI.Enabled = True
                Flag_StopContinuousRead = False
                ' Forces a buffer reset on the first pass of each continuous run, so old samples
                ' are cleared whenever continuous reading starts.
                Flag_AIParametersChanged = True

                Do Until Flag_StopContinuousRead = True
                    If Flag_AIParametersChanged = True Then
                        AIBufferDepth = NumericUpDown_AIBufferDepth.Value
                        AIBufferIndex = 0
                        Init_AITimeStamp()
                        Flag_AIParametersChanged = False
                    End If
                    AIBufferIndex = (AIBufferIndex + 1) Mod AIBufferDepth
                    ReadAIValues()
                    DrawAISignals()
                    ' Lets the stop click run even when no channel is enabled, since ReadAIValues
                    ' pumps events only inside its enabled-channel reads.
                    Application.DoEvents()
                Loop

                Button_ReadAI.Enabled = True
                Button_StopReadAI.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Restarts the time base and resizes AI_Time and AIBuffer to the current AIBufferDepth, with
    ''' one column per slot and one row per input channel. ReDim without Preserve discards all
    ''' earlier samples.
    ''' </summary>
    Private Sub Init_AITimeStamp()
        AI_StartTime = Date.Now
        ReDim AI_Time(0 To AIBufferDepth - 1)
        For i = 0 To AIBufferDepth - 1
            AI_Time(i) = 0
        Next
        ReDim AIBuffer(0 To AIChannelNum - 1, 0 To AIBufferDepth - 1)
    End Sub


    ''' <summary>
    ''' Queries each enabled analog input from 0 to 7 in turn with "ai? n", stores the raw reading
    ''' in AIBuffer at the current index, and shows it raw and as a voltage. A reading is divided by
    ''' 1024 and scaled by AI_FullScaleVoltage, so 512 shows half the full-scale voltage to two
    ''' decimals.
    ''' </summary>
    Private Sub ReadAIValues()
        ' Errors here are swallowed rather than passed to HandleCommunicationError. A failure
        ' leaves later channels and the timestamp for this index unwritten.
        Try
            ' A disabled channel sends no query, and its AIBuffer slot at this index keeps
            ' whatever it held, which is zero after a reset.
            If AI_CH_Enable(0) = True Then
                CommandString = "ai? 0"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI0Value = Format(TextBox_Answer.Text, "")
                AIBuffer(0, AIBufferIndex) = AI0Value
                TextBox_AI0_Value.Text = Format(AI0Value, "")
                Label_voltage_AI0.Text = Format(AI0Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(1) = True Then
                CommandString = "ai? 1"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI1Value = Format(TextBox_Answer.Text, "")
                AIBuffer(1, AIBufferIndex) = AI1Value
                TextBox_AI1_Value.Text = Format(AI1Value, "")
                Label_voltage_AI1.Text = Format(AI1Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(2) = True Then
                CommandString = "ai? 2"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI2Value = Format(TextBox_Answer.Text, "")
                AIBuffer(2, AIBufferIndex) = AI2Value
                TextBox_AI2_Value.Text = Format(AI2Value, "")
                Label_voltage_AI2.Text = Format(AI2Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(3) = True Then
                CommandString = "ai? 3"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI3Value = Format(TextBox_Answer.Text, "")
                AIBuffer(3, AIBufferIndex) = AI3Value
                TextBox_AI3_Value.Text = Format(AI3Value, "")
                Label_voltage_AI3.Text = Format(AI3Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(4) = True Then
                CommandString = "ai? 4"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI4Value = Format(TextBox_Answer.Text, "")
                AIBuffer(4, AIBufferIndex) = AI4Value
                TextBox_AI4_Value.Text = Format(AI4Value, "")
                Label_voltage_AI4.Text = Format(AI4Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(5) = True Then
                CommandString = "ai? 5"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI5Value = Format(TextBox_Answer.Text, "")
                AIBuffer(5, AIBufferIndex) = AI5Value
                TextBox_AI5_Value.Text = Format(AI5Value, "")
                Label_voltage_AI5.Text = Format(AI5Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(6) = True Then
                CommandString = "ai? 6"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI6Value = Format(TextBox_Answer.Text, "")
                AIBuffer(6, AIBufferIndex) = AI6Value
                TextBox_AI6_Value.Text = Format(AI6Value, "")
                Label_voltage_AI6.Text = Format(AI6Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If
            If AI_CH_Enable(7) = True Then
                CommandString = "ai? 7"
                TextBox_Command.Text = CommandString
                SendCommand()
                Do
                    Application.DoEvents()
                    If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
                Loop While Flag_AnswerReceived = False
                AI7Value = Format(TextBox_Answer.Text, "")
                AIBuffer(7, AIBufferIndex) = AI7Value
                TextBox_AI7_Value.Text = Format(AI7Value, "")
                Label_voltage_AI7.Text = Format(AI7Value / 1024.0 * AI_FullScaleVoltage, "0.00") & " V"
            End If

            ' One timestamp per sweep, in milliseconds since Init_AITimeStamp, taken after the
            ' last enabled channel, so it marks the end of the sweep rather than each reading.
            AI_Time(AIBufferIndex) = (Date.Now - AI_StartTime).TotalMilliseconds
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only records the choice; Button_ReadAI_Click reads it at click time, so changing it during a
    ''' continuous run does not end that run.
    ''' </summary>
    Private Sub CheckBox_ContinuousAI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ContinuousAI.CheckedChanged
        Flag_AIReadContinuous = CheckBox_ContinuousAI.Checked
    End Sub

    ''' <summary>
    ''' The continuous loop checks this flag once per pass, so it stops after finishing its current
    ''' sample and redraw.
    ''' </summary>
    Private Sub Button_StopReadAI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_StopReadAI.Click
        Flag_StopContinuousRead = True
    End Sub

#End Region

#Region "DIO"
    ''' <summary>
    ''' Sets DIO_dir_bit0 to 1 when the box is checked (labelled "Out") and to 0 when it is clear
    ''' ("In"). Nothing is sent to the AWG here.
    ''' </summary>
    Private Sub CheckBox_DIO0_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO0_DIR.CheckedChanged
        If CheckBox_DIO0_DIR.Checked = True Then
            DIO_dir_bit0 = 1
            CheckBox_DIO0_DIR.Text = "Out"
        Else
            DIO_dir_bit0 = 0
            CheckBox_DIO0_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO1_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO1_DIR.CheckedChanged
        If CheckBox_DIO1_DIR.Checked = True Then
            DIO_dir_bit1 = 1
            CheckBox_DIO1_DIR.Text = "Out"
        Else
            DIO_dir_bit1 = 0
            CheckBox_DIO1_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO2_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO2_DIR.CheckedChanged
        If CheckBox_DIO2_DIR.Checked = True Then
            DIO_dir_bit2 = 1
            CheckBox_DIO2_DIR.Text = "Out"
        Else
            DIO_dir_bit2 = 0
            CheckBox_DIO2_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO3_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO3_DIR.CheckedChanged
        If CheckBox_DIO3_DIR.Checked = True Then
            DIO_dir_bit3 = 1
            CheckBox_DIO3_DIR.Text = "Out"
        Else
            DIO_dir_bit3 = 0
            CheckBox_DIO3_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO4_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO4_DIR.CheckedChanged
        If CheckBox_DIO4_DIR.Checked = True Then
            DIO_dir_bit4 = 1
            CheckBox_DIO4_DIR.Text = "Out"
        Else
            DIO_dir_bit4 = 0
            CheckBox_DIO4_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO5_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO5_DIR.CheckedChanged
        If CheckBox_DIO5_DIR.Checked = True Then
            DIO_dir_bit5 = 1
            CheckBox_DIO5_DIR.Text = "Out"
        Else
            DIO_dir_bit5 = 0
            CheckBox_DIO5_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO6_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO6_DIR.CheckedChanged
        If CheckBox_DIO6_DIR.Checked = True Then
            DIO_dir_bit6 = 1
            CheckBox_DIO6_DIR.Text = "Out"
        Else
            DIO_dir_bit6 = 0
            CheckBox_DIO6_DIR.Text = "In"
        End If
    End Sub

    Private Sub CheckBox_DIO7_DIR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_DIO7_DIR.CheckedChanged
        If CheckBox_DIO7_DIR.Checked = True Then
            DIO_dir_bit7 = 1
            CheckBox_DIO7_DIR.Text = "Out"
        Else
            DIO_dir_bit7 = 0
            CheckBox_DIO7_DIR.Text = "In"
        End If
    End Sub

    ''' <summary>
    ''' Follows the analog-input click for the digital lines: one Update_DIO and redraw per click,
    ''' or, when Flag_ContinuousDIO is set, a loop until Flag_StopContinuousDIO becomes True. The
    ''' same ring-buffer rules apply: depth is read only on a reset, the index advances before each
    ''' update, and DIOBufferDepth must be at least 1 for the Mod.
    ''' </summary>
    Private Sub Button_Update_DIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Update_DIO.Click
        If Flag_AWGConnected = True Then
            If Flag_ContinuousDIO = False Then
                If Flag_DIOParametersChanged = True Then
                    DIOBufferDepth = NumericUpDown_DIOBufferDepth.Value
                    DIOBufferIndex = 0
                    Init_DIOTimeStamp()
                    Flag_DIOParametersChanged = False
                End If
                DIOBufferIndex = (DIOBufferIndex + 1) Mod DIOBufferDepth
                Update_DIO()
                DrawDIOSignals()
            Else
                ' The update button stays disabled for the run, so a click handled during DoEvents
                ' cannot start a nested loop.
                Button_Update_DIO.Enabled = False
                Button_Stop_DIO.Enabled = True
                Flag_StopContinuousDIO = False
                ' Forces a buffer reset at the start of each continuous run, clearing earlier DIO
                ' samples.
                Flag_DIOParametersChanged = True

                Do Until Flag_StopContinuousDIO = True
                    If Flag_DIOParametersChanged = True Then
                        DIOBufferDepth = NumericUpDown_DIOBufferDepth.Value
                        DIOBufferIndex = 0
                        Init_DIOTimeStamp()
                        Flag_DIOParametersChanged = False
                    End If
                    DIOBufferIndex = (DIOBufferIndex + 1) Mod DIOBufferDepth
                    Update_DIO()
                    DrawDIOSignals()
                    ' Lets pending clicks, including the one that stops the run, be handled
                    ' between passes.
                    Application.DoEvents()
                Loop

                Button_Update_DIO.Enabled = True
                Button_Stop_DIO.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restarts the DIO time base and resizes DIO_Time and DIOBuffer to DIOBufferDepth slots by
    ''' DIOChannelNum lines, discarding earlier samples because ReDim runs without Preserve.
    ''' </summary>
    Private Sub Init_DIOTimeStamp()
        DIO_StartTime = Date.Now
        ReDim DIO_Time(0 To DIOBufferDepth - 1)
        For i = 0 To DIOBufferDepth - 1
            DIO_Time(i) = 0
        Next
        ReDim DIOBuffer(0 To DIOChannelNum - 1, 0 To DIOBufferDepth - 1)
    End Sub


#End Region

End Class

' Handles the form's digital IO port, the per-channel waveform settings and the shared plot area.
' Most handlers return early unless Flag_AWGConnected is set. They then turn user edits into text
' commands, which are placed in TextBox_Command and sent through SendCommand. UpdateControlValues
' raises Flag_ControlUpdating so that copying AWG values into the controls is not echoed back to
' the device. DIO reads and writes record bits into the DIOBuffer column at DIOBufferIndex, with a
' time stamp in DIO_Time. DrawDIOSignals, DrawAISignals and DrawAWGWaveform all plot on
' MainDisplay, and DisplayMode records which plot was drawn last so the axis labels are reset only
' when the plot type changes.
Partial Public Class AWGControlPanel
    Inherits System.Windows.Forms.Form

#Region "Digital IO Control"

    ''' <summary>
    ''' Queries one bit with "di? n" (for example "di? 5"), shows the reply in that bit's
    ''' NumericUpDown and stores it in DIOBuffer(n, DIOBufferIndex). Any exception, including the
    ''' timeout thrown below, is caught by the empty Catch, so the caller never learns of a failure
    ''' and the buffer slot keeps its old value.
    ''' </summary>
    Private Sub ReadDIOPort_Bit(ByVal WhichBit As Int32)
        Try
            Dim BitValue As Int32
            CommandString = "di? " + Format(WhichBit, "")
            TextBox_Command.Text = CommandString
            SendCommand()
            ' This pumps the message loop once. SendCommand has already read the reply, so without
            ' the reply flag none is coming and nothing is parsed. Other control events and timer
            ' ticks can run during DoEvents.
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop Until Flag_AnswerReceived = True
            Select Case WhichBit
                Case 0
                    ' The reply string is converted to Int32 implicitly, so a non-numeric answer
                    ' throws here and skips the buffer write.
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO0.Text = Format(BitValue, "")
                Case 1
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO1.Text = Format(BitValue, "")
                Case 2
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO2.Text = Format(BitValue, "")
                Case 3
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO3.Text = Format(BitValue, "")
                Case 4
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO4.Text = Format(BitValue, "")
                Case 5
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO5.Text = Format(BitValue, "")
                Case 6
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO6.Text = Format(BitValue, "")
                Case 7
                    BitValue = Format(TextBox_Answer.Text, "")
                    NumericUpDown_DIO7.Text = Format(BitValue, "")
            End Select
            ' DIOBufferIndex is not advanced here, so repeated calls overwrite the same column
            ' until the index changes.
            DIOBuffer(WhichBit, DIOBufferIndex) = BitValue
            ' Stored as milliseconds since DIO_StartTime; DrawDIOSignals divides by 1000 for its
            ' seconds labels.
            DIO_Time(DIOBufferIndex) = (Now() - DIO_StartTime).TotalMilliseconds
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads the whole port with "dibyte?", shows the value in NumericUpDown_DIOByte and splits it
    ''' into one DIOBuffer entry per channel at the current index.
    ''' </summary>
    Private Sub ReadDIOPort_Byte()
        Try
            Dim ByteValue As Int32, i As Int32, BitValue As Int32
            CommandString = "dibyte?"
            TextBox_Command.Text = CommandString
            SendCommand()
            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop Until Flag_AnswerReceived = True
            ByteValue = Format(TextBox_Answer.Text, "")
            ' Assigning a Value outside the control's Minimum..Maximum throws, and the bits below
            ' are then not stored.
            NumericUpDown_DIOByte.Value = ByteValue

            ' Peels off bits from least significant upward. For example, 13 gives bit0 = 1, then 6
            ' gives bit1 = 0, then 3 gives bit2 = 1, then 1 gives bit3 = 1, and the remaining
            ' channels get 0. Bits at or above DIOChannelNum are dropped.
            For i = 0 To DIOChannelNum - 1
                ' Subtracting the remainder first keeps the division exact, so assigning the
                ' Double result to Int32 involves no rounding.
                BitValue = ByteValue Mod 2
                DIOBuffer(i, DIOBufferIndex) = BitValue
                ' calculate next bit
                ByteValue = (ByteValue - BitValue) / 2
            Next i
            DIO_Time(DIOBufferIndex) = (Now() - DIO_StartTime).TotalMilliseconds
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sends the value of one bit's NumericUpDown to the port, then records that same value in
    ''' DIOBuffer; the value is not read back from the device.
    ''' </summary>
    Private Sub WriteDIOPort_Bit(ByVal WhichBit As Int32)
        Try
            Dim BitValue As Int32
            Select Case WhichBit
                Case 0
                    BitValue = Convert.ToInt32(NumericUpDown_DIO0.Value)
                Case 1
                    BitValue = Convert.ToInt32(NumericUpDown_DIO1.Value)
                Case 2
                    BitValue = Convert.ToInt32(NumericUpDown_DIO2.Value)
                Case 3
                    BitValue = Convert.ToInt32(NumericUpDown_DIO3.Value)
                Case 4
                    BitValue = Convert.ToInt32(NumericUpDown_DIO4.Value)
                Case 5
                    BitValue = Convert.ToInt32(NumericUpDown_DIO5.Value)
                Case 6
                    BitValue = Convert.ToInt32(NumericUpDown_DIO6.Value)
                Case 7
                    BitValue = Convert.ToInt32(NumericUpDown_DIO7.Value)
            End Select
            ' For example, bit 3 set to 1 gives "do= 3 1".
            CommandString = "do= " + Format(WhichBit, "") + " " + Format(BitValue, "")
            TextBox_Command.Text = CommandString
            SendCommand()
            ' This runs only if SendCommand returned without throwing; otherwise the empty Catch
            ' skips the buffer update.
            DIOBuffer(WhichBit, DIOBufferIndex) = BitValue
            DIO_Time(DIOBufferIndex) = (Now() - DIO_StartTime).TotalMilliseconds
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole port as one number with "dobyte=" and then records its bits in DIOBuffer,
    ''' using the same bit split as ReadDIOPort_Byte.
    ''' </summary>
    Private Sub WriteDIOPort_Byte()
        Try
            Dim ByteValue As Int32
            Dim BitValue As Int32
            Dim i As Int32
            ByteValue = Convert.ToInt32(NumericUpDown_DIOByte.Value)
            CommandString = "dobyte= " + Format(ByteValue, "")
            TextBox_Command.Text = CommandString
            SendCommand()
            ' The loop starts from the value that was sent, so the buffer mirrors the command
            ' rather than a device reply.
            For i = 0 To DIOChannelNum - 1
                BitValue = ByteValue Mod 2
                DIOBuffer(i, DIOBufferIndex) = BitValue
                ByteValue = (ByteValue - BitValue) / 2
            Next i
            DIO_Time(DIOBufferIndex) = (Now() - DIO_StartTime).TotalMilliseconds
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Performs one DIO update. In byte mode a single command covers the port. Otherwise each of
    ''' the eight bits is written or read, according to its own direction flag.
    ''' </summary>
    Private Sub Update_DIO()
        If Flag_DIOByteMode Then
            If DIO_dir_byte Then
                WriteDIOPort_Byte()
            Else
                ReadDIOPort_Byte()
            End If
        Else
            ' Bits are handled in order 0 to 7, and each call rewrites DIO_Time at the same index,
            ' so the stored time is that of bit 7. The read calls each pump the message loop, so
            ' other events can run between bits.
            If DIO_dir_bit0 Then
                WriteDIOPort_Bit(0)
            Else
                ReadDIOPort_Bit(0)
            End If
            If DIO_dir_bit1 Then
                WriteDIOPort_Bit(1)
            Else
                ReadDIOPort_Bit(1)
            End If
            If DIO_dir_bit2 Then
                WriteDIOPort_Bit(2)
            Else
                ReadDIOPort_Bit(2)
            End If
            If DIO_dir_bit3 Then
                WriteDIOPort_Bit(3)
            Else
                ReadDIOPort_Bit(3)
            End If
            If DIO_dir_bit4 Then
                WriteDIOPort_Bit(4)
            Else
                ReadDIOPort_Bit(4)
            End If
            If DIO_dir_bit5 Then
                WriteDIOPort_Bit(5)
            Else
                ReadDIOPort_Bit(5)
            End If
            If DIO_dir_bit6 Then
                WriteDIOPort_Bit(6)
            Else
                ReadDIOPort_Bit(6)
            End If
            If DIO_dir_bit7 Then
                WriteDIOPort_Bit(7)
            Else
                ReadDIOPort_Bit(7)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only sets the flag; nothing in this handler stops any transfer directly.
    ''' </summary>
    Private Sub Button_Stop_DIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop_DIO.Click
        Flag_StopContinuousDIO = True
    End Sub
    ''' <summary>
    ''' Only mirrors the check box state into Flag_ContinuousDIO.
    ''' </summary>
    Private Sub CheckBox_ContinuousDIO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ContinuousDIO.CheckedChanged
        Flag_ContinuousDIO = CheckBox_ContinuousDIO.Checked

    End Sub

#End Region

#Region "AWG Signal Generation"

#Region "Waveform Setting"

    ''' <summary>
    ''' Switches the channel that the waveform controls edit. It first refreshes that channel's
    ''' parameters from the AWG and then loads them into the controls.
    ''' </summary>
    Private Sub ComboBox_WFMChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_WFMChannel.SelectedIndexChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        WFMChannel = ComboBox_WFMChannel.SelectedIndex
        PB_ChannelColor.BackColor = ChannelColor(WFMChannel)
        ReadWfmParametersFromAWG(WFMChannel)
        ' This runs after the read so the controls show the fresh values. UpdateControlValues sets
        ' Flag_ControlUpdating so the handlers fired by those assignments send nothing back.
        UpdateControlValues(WFMChannel)
    End Sub
    ''' <summary>
    ''' Clamps a sample to 0..MaxDACValue. For example, -5 becomes 0, and any value above
    ''' MaxDACValue becomes MaxDACValue.
    ''' </summary>
    Private Function FitRange(ByVal x As Single) As Single
        If x > MaxDACValue Then Return MaxDACValue
        If x < 0 Then Return 0
        Return x
    End Function
    ''' <summary>
    ''' Lets the user pick a .wfm file, starting in the WFMs folder under the program directory, and
    ''' fills WFM_Data for one channel. Cancelling the dialog leaves the data untouched. Only the
    ''' local array changes; sending the data to the AWG is done by Button_WriteWFM_Click.
    ''' </summary>
    Private Sub LoadCustomWaveform(ByVal channel As Int32)
        Try
            OpenFileDialog.InitialDirectory = Application.StartupPath & "\WFMs\"
            OpenFileDialog.Filter = "Waveform Data Files (*.wfm)|*.wfm|All Files (*.*)|*.*"
            If OpenFileDialog.ShowDialog(Me) = DialogResult.OK Then
                Dim filename As String
                filename = OpenFileDialog.FileName
                Using reader As New IO.StreamReader(filename)
                    Dim i As Int32 = 0
                    Do
                        ' Exactly 4096 lines are read, one sample per line, and extra lines are
                        ' ignored. A line that fails to convert throws. The Catch then tells the
                        ' user, and the samples already loaded stay in place.
                        WFM_Data(channel, i) = FitRange(reader.ReadLine())
                        i = i + 1
                    Loop Until i = TotalWfmPoints
                    reader.Close()
                End Using
            End If
        Catch ex As Exception
            ' The message replaces any propagation of the exception, so callers continue as if the
            ' load had finished.
            MsgBox("The waveform file could not be loaded: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Index 3 means custom: the file is loaded and plotted before the type is sent. The type
    ''' command goes out even when the file dialog was cancelled.
    ''' </summary>
    Private Sub ComboBox_WFMType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_WFMType.SelectedIndexChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process

        If ComboBox_WFMType.SelectedIndex = 3 Then ' custom waveform
            LoadCustomWaveform(WFMChannel)
            DrawAWGWaveform() ' update waveform display
        End If
        AWGSetWaveformType(WFMChannel, ComboBox_WFMType.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The Decimal control value is converted to Single for the AWG command.
    ''' </summary>
    Private Sub NumericUpDown_WFMAmplitude_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WFMAmplitude.ValueChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        AWGSetAmplitude(WFMChannel, System.Convert.ToSingle(NumericUpDown_WFMAmplitude.Value))
    End Sub

    Private Sub NumericUpDown_WFMOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WFMOffset.ValueChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        AWGSetOffset(WFMChannel, System.Convert.ToSingle(NumericUpDown_WFMOffset.Value))
    End Sub


    Private Sub NumericUpDown_WFMPhase_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WFMPhase.ValueChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        AWGSetPhase(WFMChannel, System.Convert.ToSingle(NumericUpDown_WFMPhase.Value))
    End Sub

    Private Sub NumericUpDown_Dutycycle_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_Dutycycle.ValueChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        ' The control holds a percentage and the AWG takes a fraction; for example, 25 is sent as
        ' 0.25. UpdateControlValues applies the reverse scaling.
        AWGSetDutycycle(WFMChannel, Convert.ToDouble(NumericUpDown_Dutycycle.Value) / 100)
    End Sub

    ''' <summary>
    ''' This handler checks only the connection and not the updating flags, so a save can start
    ''' during an update.
    ''' </summary>
    Private Sub Button_SaveWFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SaveWFM.Click
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        AWGSaveWFM()
    End Sub
    Private Sub CheckBox_WfmEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_WfmEnable.CheckedChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        ' Output enable is sent as 1 or 0, following the check box.
        If CheckBox_WfmEnable.Checked Then
            AWGEnableOutput(WFMChannel, 1)
        Else
            AWGEnableOutput(WFMChannel, 0)
        End If
    End Sub

    ''' <summary>
    ''' The port name can change only while the port is closed. While it is open, the list is put
    ''' back to AWGCOMPortIndex, so the visible choice stays on the port in use.
    ''' </summary>
    Private Sub COMPortsList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMPortsList.SelectedIndexChanged

        If SerialPort_AWG.IsOpen = False Then
            SerialPort_AWG.PortName = COMPortsList.Text
        Else
            COMPortsList.SelectedIndex = AWGCOMPortIndex
        End If

    End Sub

    ''' <summary>
    ''' Sends the local WFM_Data for the current channel first, then issues the update, so the
    ''' device applies the newly written samples.
    ''' </summary>
    Private Sub Button_WriteWFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_WriteWFM.Click
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        WriteWaveformToAWG(WFMChannel)
        AWGUpdateWaveform(WFMChannel)
    End Sub
    ''' <summary>
    ''' Sends "wfminv= n" for one channel, for example "wfminv= 1". A failure closes the connection
    ''' through HandleCommunicationError.
    ''' </summary>
    Private Sub AWGInvertOutput(ByVal Channel As Int32)
        ' This local hides the class-level CommandString used by the DIO methods, so that field is
        ' left unchanged here.
        Dim CommandString As String
        Try
            CommandString = "wfminv= " & Format(Channel, "")
            TextBox_Command.Text = CommandString
            SendCommand()
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub
    ''' <summary>
    ''' While connected, each tick writes "mdnm?" straight to the serial port and waits on ReadLine
    ''' for the model name. Any exception in that exchange closes the connection.
    ''' </summary>
    Private Sub Timer_CheckCOM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_CheckCOM.Tick
        Try
            If Flag_AWGConnected Then
                SerialPort_AWG.WriteLine("mdnm?")
                Dim answer As String = SerialPort_AWG.ReadLine
                ' Both spellings of the name are accepted. A different answer leaves the status
                ' text as it was and does not count as an error.
                If answer = "AWG 2300" Or answer = "AWG2300" Then ToolStripStatusLabel_DeviceConnection.Text = "AWG connected"
            End If
        Catch ex As Exception
            HandleCommunicationError()
        End Try
        ' This runs outside the Try, so the port list is refreshed on every tick, whether or not
        ' the device check failed.
        UpdateCOMPortList()

    End Sub
    ''' <summary>
    ''' Shows the error in the status bar and then closes the AWG connection; every command helper
    ''' in this class funnels its exceptions here.
    ''' </summary>
    Private Sub HandleCommunicationError()
        ToolStripStatusLabel_DeviceConnection.Text = "AWG communication error"
        Call Close_AWG()
    End Sub

    Private Sub NumericUpDown_TrigCount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_TrigCount.ValueChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If Flag_ControlUpdating Then Exit Sub ' skip control events during updating process
        ' The trigger count is held in one variable rather than per channel, so switching channels
        ' does not change it.
        WFM_TrigCount = Convert.ToInt32(NumericUpDown_TrigCount.Value)
        AWGSetTriggerCount(WFM_TrigCount)
    End Sub
    Private Sub AWGSetTriggerCount(ByVal count As Int32)
        Dim CommandString As String
        Try
            ' For example, a count of 5 gives "wfmtrgcnt= 5".
            CommandString = "wfmtrgcnt= " & Format(count, "")
            TextBox_Command.Text = CommandString
            SendCommand()
        Catch ex As Exception
            HandleCommunicationError()
        End Try
    End Sub


#End Region

#Region "Signal Display"

    ''' <summary>
    ''' Plots WFM_Data for each AWG channel whose WFM_Display flag is set, as a polyline in the
    ''' channel's color over the whole width, on top of three gray reference lines.
    ''' </summary>
    Private Sub DrawAWGWaveform()

        Dim r, g, b, i As Int32, X0, Y0, X1, Y1 As Int32

        ' The labels are rewritten only when another plot was shown last; the DisplayMode
        ' assignment at the end records this plot.
        If DisplayMode <> 0 Then ' update axis symbol only when mode switch
            Label_X0.Text = "0"
            Label_X1.Text = Format(TotalWfmPoints - 1, "")
            Label_XCaption.Text = "Waveform Points"
            Label_Y0.Text = "0"
            Label_Y1.Text = "1"
        End If


        MainDisplay.Canvas.Clear(0, 0, 0)

        ' draw axis
        r = Color.DimGray.R
        g = Color.DimGray.G
        b = Color.DimGray.B
        ' Reference lines are drawn at 50%, 98% and 2% of the height, matching the 0.02..0.98 band
        ' that samples are mapped into.
        Y0 = MainDisplay.Height * 0.5
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)
        Y0 = MainDisplay.Height * 0.98
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)
        Y0 = MainDisplay.Height * 0.02
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)

        For k = 0 To AWGChannelNum - 1
            If WFM_Display(k) Then
                r = ChannelColor(k).R
                g = ChannelColor(k).G
                b = ChannelColor(k).B

                For i = 0 To TotalWfmPoints - 1
                    ' With 4096 points and a width of 800, point 2047 gives 2047 / 4095 * 800 ≈
                    ' 399.9, which becomes 400 when stored in Int32.
                    X0 = i / (TotalWfmPoints - 1) * MainDisplay.Width
                    ' A sample at 0 maps to 2% of the height and full scale to 98%. Half of
                    ' WFM_FullScaleNumber gives 0.5 * 0.96 + 0.02 = 0.5, which falls on the middle
                    ' line.
                    Y0 = (WFM_Data(k, i) / WFM_FullScaleNumber * 0.96 + 0.02) * MainDisplay.Height
                    ' The first point only seeds X1 and Y1, so one channel's trace never connects
                    ' to the previous channel's last point.
                    If i > 0 Then MainDisplay.Canvas.Line(X0, Y0, X1, Y1, r, g, b)
                    X1 = X0
                    Y1 = Y0
                Next i
            End If
        Next k

        MainDisplay.Render()

        DisplayMode = 0 ' update DisplayMode

    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Plots each enabled analog input channel from the circular AIBuffer, with the newest sample
    ''' at the right edge and the oldest at the left. The labels under the plot show the time span
    ''' covered.
    ''' </summary>
    Private Sub DrawAISignals()

        Dim r, g, b, i, j As Int32, X0, Y0, X1, Y1, XP0 As Int32

        If DisplayMode <> 1 Then ' update axis symbol only when mode switch
            Label_X0.Text = "0"
            Label_X1.Text = "0"
            Label_XCaption.Text = "Analog Input Time (Seconds)"
            Label_Y0.Text = "0V"
            Label_Y1.Text = "3.3V"
        End If

        MainDisplay.Canvas.Clear(0, 0, 0)

        ' draw axis
        r = Color.DimGray.R
        g = Color.DimGray.G
        b = Color.DimGray.B
        Y0 = MainDisplay.Height * 0.5
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)
        Y0 = MainDisplay.Height * 0.98
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)
        Y0 = MainDisplay.Height * 0.02
        MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)

        ' XP0 rotates the buffer on screen. Sample i goes to position (XP0 + i) Mod depth. With
        ' depth 100 and AIBufferIndex 30, XP0 is 69: sample 30 lands at position 99, the right
        ' edge, and sample 31 at position 0, the left edge.
        XP0 = AIBufferDepth - AIBufferIndex - 1


        For j = 0 To AIChannelNum - 1
            If AI_CH_Enable(j) Then
                r = ChannelColor(j).R
                g = ChannelColor(j).G
                b = ChannelColor(j).B

                For i = 0 To AIBufferDepth - 1
                    ' Seeding from the last buffer entry lets sample 0 connect to sample depth-1,
                    ' which is its neighbour on screen unless the wrap point lies between them.
                    If i = 0 Then
                        X1 = ((XP0 + AIBufferDepth - 1) Mod AIBufferDepth) / (AIBufferDepth - 1) * MainDisplay.Width
                        Y1 = (AIBuffer(j, AIBufferDepth - 1) / AI_FullScaleNumber * 0.96 + 0.02) * MainDisplay.Height
                    End If
                    X0 = ((XP0 + i) Mod AIBufferDepth) / (AIBufferDepth - 1) * MainDisplay.Width
                    Y0 = (AIBuffer(j, i) / AI_FullScaleNumber * 0.96 + 0.02) * MainDisplay.Height
                    ' No segment ends at x = 0, so the oldest sample does not connect back to the
                    ' newest one at the right edge.
                    If X0 > 0 Then MainDisplay.Canvas.Line(X0, Y0, X1, Y1, r, g, b)
                    X1 = X0
                    Y1 = Y0
                Next i
            End If
        Next j
        MainDisplay.Render()

        ' The right label is the time of the newest sample and the left label the time of the
        ' oldest sample, at (AIBufferIndex + 1) Mod depth, both in seconds with three decimals.
        Label_X1.Text = Format(AI_Time(AIBufferIndex) / 1000, "0.000")
        Label_X0.Text = Format(AI_Time((AIBufferIndex + 1) Mod AIBufferDepth) / 1000, "0.000")
        DisplayMode = 1 ' update DisplayMode
    End Sub

    ''' <summary>
    ''' Draws every DIO channel as a step trace from the circular DIOBuffer in its own horizontal
    ''' band. Unlike the AI plot, there is no per-channel enable check.
    ''' </summary>
    Private Sub DrawDIOSignals()

        Dim r, g, b, i, j As Int32, X0, Y0, X1, Y1, XP0 As Int32

        If DisplayMode <> 2 Then ' update axis symbol only when mode switch
            Label_X0.Text = "0"
            Label_X1.Text = "0"
            Label_XCaption.Text = "Digital IO Time (Seconds)"
            Label_Y0.Text = ""
            Label_Y1.Text = ""
        End If

        MainDisplay.Canvas.Clear(0, 0, 0)

        ' draw axis
        r = Color.DimGray.R
        g = Color.DimGray.G
        b = Color.DimGray.B
        ' Band separators are drawn at Height / DIOChannelNum * i; for example, a height of 400
        ' with 8 channels gives lines at 0, 50, … 350.
        For i = 0 To DIOChannelNum - 1
            Y0 = MainDisplay.Height / DIOChannelNum * i
            MainDisplay.Canvas.Line(0, Y0, MainDisplay.Width, Y0, r, g, b)
        Next i


        ' This uses the same rotation as DrawAISignals, so the sample at DIOBufferIndex ends up at
        ' the right edge.
        XP0 = DIOBufferDepth - DIOBufferIndex - 1


        For j = 0 To DIOChannelNum - 1
            r = ChannelColor(j).R
            g = ChannelColor(j).G
            b = ChannelColor(j).B

            For i = 0 To DIOBufferDepth - 1
                If i = 0 Then
                    X1 = ((XP0 + DIOBufferDepth - 1) Mod DIOBufferDepth) / (DIOBufferDepth - 1) * MainDisplay.Width
                    Y1 = DIOBuffer(j, DIOBufferDepth - 1) * DIO_Bit_Height + DIO_Bit_Bot(j)
                End If
                X0 = ((XP0 + i) Mod DIOBufferDepth) / (DIOBufferDepth - 1) * MainDisplay.Width
                ' A bit of 0 or 1 gives one of two levels that are DIO_Bit_Height apart, measured
                ' from the channel's base DIO_Bit_Bot(j).
                Y0 = DIOBuffer(j, i) * DIO_Bit_Height + DIO_Bit_Bot(j)
                If X0 > 0 Then MainDisplay.Canvas.Line(X0, Y0, X1, Y1, r, g, b)
                ' Each sample is drawn as a flat step DIO_Bit_Width wide. The connecting line
                ' above joins it to the end of the previous step, and forms a vertical edge when
                ' the bit changes.
                MainDisplay.Canvas.Line(X0, Y0, X0 + DIO_Bit_Width, Y0, r, g, b)
                X1 = X0 + DIO_Bit_Width
                Y1 = Y0
            Next i
        Next j
        MainDisplay.Render()

        ' The labels are derived the same way as in DrawAISignals, from the newest and oldest
        ' DIO_Time entries.
        Label_X1.Text = Format(DIO_Time(DIOBufferIndex) / 1000, "0.000")
        Label_X0.Text = Format(DIO_Time((DIOBufferIndex + 1) Mod DIOBufferDepth) / 1000, "0.000")

        DisplayMode = 2 ' update DisplayMode
    End Sub


    Private Sub PictureBox_Waveform_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Reads the waveform data of every AWG channel, then redraws once after all reads. This
    ''' handler does not check Flag_ControlUpdating.
    ''' </summary>
    Private Sub Button_ReadWFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReadWFM.Click
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        For i = 0 To AWGChannelNum - 1
            ReadWaveformDataFromAWG(i)
        Next i
        DrawAWGWaveform()
    End Sub
    ''' <summary>
    ''' Copies the stored parameters of one channel into the controls. Each value is range-checked
    ''' first because setting a NumericUpDown Value outside its limits throws; a value out of range
    ''' leaves the control showing its previous value.
    ''' </summary>
    Private Sub UpdateControlValues(ByVal channel As Int32)
        Flag_ControlUpdating = True
        ' While Flag_ControlUpdating is True, the ValueChanged handlers these assignments trigger
        ' return at once, so no commands are sent.
        If WFM_Frequency(channel) >= NumericUpDown_WFMFrequency.Minimum And WFM_Frequency(channel) <= NumericUpDown_WFMFrequency.Maximum Then NumericUpDown_WFMFrequency.Value = WFM_Frequency(channel)
        If WFM_TrigCount >= NumericUpDown_TrigCount.Minimum And WFM_TrigCount <= NumericUpDown_TrigCount.Maximum Then NumericUpDown_TrigCount.Value = WFM_TrigCount
        If WFM_Enable(channel) Then
            CheckBox_WfmEnable.Checked = True
        Else
            CheckBox_WfmEnable.Checked = False
        End If
        ' Only type indexes 0..5 are applied to the combo box; the custom type at index 3 does not
        ' reload a file because the type handler is blocked by the flag.
        If WFM_Type(channel) >= 0 And WFM_Type(channel) <= 5 Then ComboBox_WFMType.SelectedIndex = WFM_Type(channel)
        If WFM_Amplitude(channel) >= NumericUpDown_WFMAmplitude.Minimum And WFM_Amplitude(channel) <= NumericUpDown_WFMAmplitude.Maximum Then NumericUpDown_WFMAmplitude.Value = WFM_Amplitude(channel)
        If WFM_Offset(channel) >= NumericUpDown_WFMOffset.Minimum And WFM_Offset(channel) <= NumericUpDown_WFMOffset.Maximum Then NumericUpDown_WFMOffset.Value = WFM_Offset(channel)
        If WFM_Phase(channel) >= NumericUpDown_WFMPhase.Minimum And WFM_Phase(channel) <= NumericUpDown_WFMPhase.Maximum Then NumericUpDown_WFMPhase.Value = WFM_Phase(channel)
        ' The stored fraction is shown as a percentage; for example, 0.4 appears as 40.
        If WFM_Dutycycle(channel) >= 0 And WFM_Dutycycle(channel) <= 1 Then NumericUpDown_Dutycycle.Value = WFM_Dutycycle(channel) * 100.0
        ' FreqOwn is a single setting rather than one per channel, so it is the same for every
        ' channel.
        If Wfm_FreqOwn Then
            CheckBox_FreqOwn.Checked = True
        Else
            CheckBox_FreqOwn.Checked = False
        End If

        Flag_ControlUpdating = False
    End Sub


    ''' <summary>
    ''' Turns the trace of the current channel on or off and redraws right away; it changes only
    ''' local display state and sends nothing to the AWG.
    ''' </summary>
    Private Sub CheckBox_Display_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Display.CheckedChanged
        If Flag_AWGConnected = False Then
            Exit Sub
        End If
        If Flag_WFMUpdating Then Exit Sub ' skip control events during updating process
        If CheckBox_Display.Checked Then
            WFM_Display(WFMChannel) = True
        Else
            WFM_Display(WFMChannel) = False
        End If
        DrawAWGWaveform()
    End Sub

#Region "Signal Acquisition Control"

    ''' <summary>
    ''' These four handlers only store the enable flag; DrawAISignals reads it on its next redraw.
    ''' </summary>
    Private Sub CheckBox_AI_CH_EN0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN0.CheckedChanged
        AI_CH_Enable(0) = CheckBox_AI_CH_EN0.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN1.CheckedChanged
        AI_CH_Enable(1) = CheckBox_AI_CH_EN1.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN2.CheckedChanged
        AI_CH_Enable(2) = CheckBox_AI_CH_EN2.Checked
    End Sub

    Private Sub CheckBox_AI_CH_EN3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_AI_CH_EN3.CheckedChanged
        AI_CH_Enable(3) = CheckBox_AI_CH_EN3.Checked
    End Sub

#End Region

End Class

' Drives a serial-port waveform generator from a Windows form. It finds the generator by probing
' each COM port, except COM1, with a model-name query. It then opens the chosen port and reads
' back the channel count, output voltages, firmware and serial number. Every setting is sent as
' one text command through SendCommand, which writes the line, logs it to the history box and
' reads exactly one reply line. Query helpers then parse TextBox_Answer, and any failure goes to
' HandleCommunicationError.
Imports System
Imports System.IO.FileStream
Imports System.IO.Ports
Imports System.Math
Imports System.Threading
Imports System.Threading.Thread
Imports System.Drawing.Graphics
Imports System.Windows.Forms

Partial Public Class AWGControlPanel
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#Region "Private Functions/Subroutines"
    ''' <summary>
    ''' Sends whatever is in TextBox_Command, adds it to the history and reads exactly one reply
    ''' line. Any write or read exception, including a read timeout, goes to
    ''' HandleCommunicationError.
    ''' </summary>
    Private Sub SendCommand()

        Try
            ' The flag is cleared before writing, so it reflects only this command's reply. An
            ' empty reply, or a write or read that fails, leaves it False.
            Flag_AnswerReceived = False
            SerialPort_AWG.WriteLine(TextBox_Command.Text)
            ' The command is logged before the reply is read, so a command that times out still
            ' shows in the history.
            TextBox_CommandHistory.AppendText(TextBox_Command.Text & vbCrLf)

            Dim Answer As String
            ' ReadLine blocks until a newline or the port's read timeout, which throws and lands
            ' in the Catch.
            Answer = SerialPort_AWG.ReadLine

            ' A blank reply leaves the previous answer in TextBox_Answer, so callers must test
            ' Flag_AnswerReceived rather than the text.
            If Answer.Length > 0 Then
                TextBox_Answer.Text = Answer
                Flag_AnswerReceived = True
            End If

        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    ''' <summary>
    ''' AWG_ID selects an entry of COMPortsList; -1, as the Open button passes, keeps the PortName
    ''' already set by UpdateCOMPortList or PortIsAWG.
    ''' </summary>
    Private Sub Open_AWG(ByVal AWG_ID As Integer)

        Try

            ' Closing first avoids opening a port that is already open, which SerialPort rejects
            ' with an exception.
            If Flag_AWGConnected Then
                SerialPort_AWG.Close()
            End If

            ' An out-of-range index is ignored rather than rejected, so the current PortName is
            ' used.
            If AWG_ID >= 0 And AWG_ID < TotalNumAWGs Then
                SerialPort_AWG.PortName = COMPortsList.Items(AWG_ID)
            End If

            SerialPort_AWG.Open()
            Flag_COMPortClosed = False

            Button_OpenDevice.Text = "Close"
            COMPortsList.Enabled = False

            ' PortOpenButtonFunction False makes the next button click close instead of open.
            PortOpenButtonFunction = False
            Flag_AWGConnected = True

            AWGCOMPortName = SerialPort_AWG.PortName
            AWGCOMPortIndex = COMPortsList.SelectedIndex

            'Get the number of channels first
            'and then read back all the parameters
            Call AWGGetNumChannel(AWGChannelNum)
            ' Channel names are built from ASCII letters: with a count of 3 the list holds "CH A",
            ' "CH B" and "CH C".
            ComboBox_WFMChannel.Items.Clear()
            ' If the channel-count query failed, AWGChannelNum keeps its earlier value and the
            ' list is built from that.
            For i As Integer = 0 To AWGChannelNum - 1
                ComboBox_WFMChannel.Items.Add("CH " & Chr(i + 65))
            Next

            Call ReadAOVoltages()

            'Read device firmware version and serial number
            Call ReadDeviceFirmwareVersion()
            Call ReadDeviceSerialNumber()

            'Select the first channel by default
            ComboBox_WFMChannel.SelectedIndex = 0

            ' Rechecked because the readbacks above can run error handling before this point.
            If Flag_AWGConnected Then ToolStripStatusLabel_DeviceConnection.Text = "AWG is connected"

        Catch ex As Exception
            ' Any failure here, including opening a missing port, shows this message without
            ' resetting the button or flags set earlier.
            MsgBox("No AWG is detected.")
        End Try

    End Sub

    Private Sub Close_AWG()

        Try
            ' Does nothing when no device is open, so FormClosing can call it unconditionally.
            If Flag_AWGConnected Then
                SerialPort_AWG.Close()

                Flag_AWGConnected = False
                Button_OpenDevice.Text = "Open"
                PortOpenButtonFunction = True
                COMPortsList.Enabled = True

                ToolStripStatusLabel_DeviceConnection.Text = "AWG is disconnected"
                ' The rescan runs after Close so that PortIsAWG can reuse the same SerialPort
                ' object without finding it already open.
                Call UpdateCOMPortList()
            End If
        Catch ex As Exception
            ' On failure the UI is still returned to the closed state, but the port list is not
            ' refreshed.
            Flag_TestingError = True
            MsgBox("AWG is disconnected. Please check the USB cable connection.")
            SerialPort_AWG.Close()

            Flag_AWGConnected = False
            Button_OpenDevice.Text = "Open"
            PortOpenButtonFunction = True
            COMPortsList.Enabled = True
        End Try

    End Sub

    'check if the COM ports are changed.
    'if there's a change, update the COM port list
    Private Function UpdateCOMPortList() As Boolean
        ' Returns True when the system's port names differ in count, order or content from
        ' SavedCOMPortList, and then rebuilds the device list.
        Dim PortListIsChanged As Boolean
        Dim index As Integer
        index = 0
        PortListIsChanged = False

        ' With an equal count, names are compared position by position, so a reordering also
        ' counts as a change.
        If TotalNumPorts = SerialPort.GetPortNames.Length Then
            For Each PortName As String In SerialPort.GetPortNames
                If Not (SavedCOMPortList(index).Equals(PortName)) Then
                    PortListIsChanged = True
                    ' Entries are updated as they are compared; the full rebuild below rewrites
                    ' them anyway.
                    SavedCOMPortList(index) = PortName
                End If
                index = index + 1
            Next
        Else
            PortListIsChanged = True
        End If


        If PortListIsChanged = True Then
            COMPortsList.Items.Clear()
            TotalNumAWGs = 0
            TotalNumPorts = 0

            ' SavedCOMPortList records every port, including COM1 and ports that fail the probe,
            ' while COMPortsList shows only answering devices. For ports COM1, COM3 and COM4 with
            ' a generator on COM4 only, TotalNumPorts becomes 3 and TotalNumAWGs becomes 1.
            For Each PortName As String In SerialPort.GetPortNames
                If Not (PortName = "COM1") Then
                    ' Probing opens each port in turn and waits for a reply, so a rescan takes up
                    ' to one read timeout per silent port.
                    If PortIsAWG(PortName) Then
                        COMPortsList.Items.Add(PortName)
                        TotalNumAWGs = TotalNumAWGs + 1
                    End If
                End If
                SavedCOMPortList(TotalNumPorts) = PortName
                TotalNumPorts = TotalNumPorts + 1
            Next

            If TotalNumAWGs > 0 Then
                COMPortsList.SelectedIndex = 0
                ' PortIsAWG leaves PortName at the last probed port; this restores it to the first
                ' listed device.
                SerialPort_AWG.PortName = COMPortsList.Text

                If TotalNumAWGs > 1 Then
                    ToolStripStatusLabel_DeviceConnection.Text = Format(TotalNumAWGs) & " AWGs connected."
                Else
                    ToolStripStatusLabel_DeviceConnection.Text = Format(TotalNumAWGs) & " AWG connected."
                End If
            Else
                ToolStripStatusLabel_DeviceConnection.Text = "No AWG found."
            End If

        End If

        Return PortListIsChanged

    End Function

    ''' <summary>
    ''' Reuses SerialPort_AWG for the probe, so the port must be closed when called; its PortName
    ''' stays at the probed port afterwards.
    ''' </summary>
    Private Function PortIsAWG(ByVal PortName As String) As Boolean

        Dim Flag_ComExist As Boolean

        Try
            SerialPort_AWG.PortName = PortName
            SerialPort_AWG.Open()

            SerialPort_AWG.WriteLine("mdnm?")

            Dim Answer As String
            Answer = SerialPort_AWG.ReadLine
            ' Two spellings of the model reply are accepted; the matching one is kept in
            ' DeviceModelName.
            If Answer = "AWG 2300" Or Answer = "AWG2300" Then
                Flag_ComExist = True
                DeviceModelName = Answer
            Else
                Flag_ComExist = False
            End If

            SerialPort_AWG.Close()

        Catch ex As Exception
            ' A timeout, a busy port or a port that cannot open all count as "not a generator".
            Flag_ComExist = False
            SerialPort_AWG.Close()
        End Try

        Return Flag_ComExist

    End Function

#End Region

#Region "Main Windows Functions"
    Private Sub Button_OpenDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OpenDevice.Click

        ' The flag tracks the button's caption: True while it reads "Open".
        If PortOpenButtonFunction Then
            Open_AWG(-1)
        Else
            Close_AWG()
        End If

    End Sub

    Private Sub TextBox_Command_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_Command.KeyPress

        ' Chr(13) is the Enter key, so a typed command is sent only on Enter and only while the
        ' port is open.
        If e.KeyChar = Chr(13) Then
            If SerialPort_AWG.IsOpen Then
                Call SendCommand()
            End If
        End If

    End Sub

    Private Sub AWGControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call InitializeVariables()

    End Sub

    Private Sub AWGControlPanel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The port is closed before the display is finalized.
        Call Close_AWG()

        Call FinalizeVariables()

    End Sub

#End Region


#End Region

#Region "Initialize Variables and Controls"

    Private Sub InitializeVariables()

        ' Each channel's waveform occupies its own 4096-address block in device memory;
        ' WriteWaveformToAWG adds this base to each sample index.
        WFM_StartAddress(0) = 0
        WFM_StartAddress(1) = 4096
        WFM_StartAddress(2) = 8192
        WFM_StartAddress(3) = 12288

        ChannelColor(0) = PB_AI0_Color.BackColor
        ChannelColor(1) = PB_AI1_Color.BackColor
        ChannelColor(2) = PB_AI2_Color.BackColor
        ChannelColor(3) = PB_AI3_Color.BackColor
        ChannelColor(4) = PB_AI4_Color.BackColor
        ChannelColor(5) = PB_AI5_Color.BackColor
        ChannelColor(6) = PB_AI6_Color.BackColor
        ChannelColor(7) = PB_AI7_Color.BackColor

        WFM_Display(0) = True
        WFM_Display(1) = True
        WFM_Display(2) = True
        WFM_Display(3) = True

        For i As Integer = 0 To DIOChannelNum - 1
            ' Splits the display height into equal rows per DIO channel. With a height of 400 and
            ' 8 channels, row 2 spans 100 to 150 and a bit is drawn 40 high.
            DIO_Bit_Bot(i) = MainDisplay.Height / DIOChannelNum * i
            DIO_Bit_Top(i) = MainDisplay.Height / DIOChannelNum * (i + 1)
        Next

        DIO_Bit_Width = MainDisplay.Width / DIOBufferDepth
        DIO_Bit_Height = MainDisplay.Height / DIOChannelNum * 0.8

    End Sub

    Private Sub FinalizeVariables()

        MainDisplay._Finalize_()

    End Sub

#End Region

    Private Sub NumericUpDown_WFMFreqIncrement_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WFMFreqIncrement.ValueChanged
        WFM_FrequencyIncrement = NumericUpDown_WFMFreqIncrement.Value
        ' Makes the frequency spinner's arrow step equal the chosen increment.
        NumericUpDown_WFMFrequency.Increment = WFM_FrequencyIncrement
    End Sub

    Private Sub NumericUpDown_WFMFrequency_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_WFMFrequency.ValueChanged

        ' Frequency is sent only when a device is open and the change comes from the user, not
        ' from code that is filling the controls while one of the updating flags is set.
        If Flag_AWGConnected And Not Flag_WFMUpdating And Not Flag_ControlUpdating Then
            ' Wfm_FreqOwn selects a per-channel frequency command; otherwise one command sets all
            ' channels.
            If Wfm_FreqOwn Then
                AWGSetFrequencyOwn(WFMChannel, NumericUpDown_WFMFrequency.Value)
            Else
                AWGSetFrequencyAll(NumericUpDown_WFMFrequency.Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the first of the 32 table entries whose minimum frequency the value reaches, or -1
    ''' when it is below every entry.
    ''' </summary>
    Private Function GetWfmUpdateRateID(ByVal TheFrequency As Single) As Integer

        For i As Integer = 0 To 31
            If TheFrequency >= WFM_MinFreq(i) Then
                Return i
            End If
        Next

        Return -1

    End Function

    Private Sub AWGSetWaveformType(ByVal ch As Integer, ByVal type As Integer)

        Try
            Dim cmd As String
            cmd = "wfmtype= " & Format(ch) & " " & Format(type)
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetFrequencyOwn(ByVal ch As Integer, ByVal freq As Single)

        Try
            Dim cmd As String
            ' Values go out with three decimals: channel 1 at 12.5 becomes "wfmfreqown= 1 12.500".
            cmd = "wfmfreqown= " & Format(ch) & " " & Format(freq, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetFrequencyAll(ByVal freq As Single)

        Try
            Dim cmd As String
            cmd = "wfmfreq= " & Format(freq, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGGetFrequency(ByVal ch As Integer)

        Try
            Dim cmd As String
            ' Frequency queries take the channel number; only the reply line is parsed.
            cmd = "wfmfreq? " & Format(ch)
            TextBox_Command.Text = cmd
            Call SendCommand()

            ' SendCommand sets Flag_AnswerReceived only for a non-empty reply; without one this is a
            ' communication error.
            Do
                ' The loop body runs once: SendCommand has already finished reading, so the flag
                ' is either set or the query failed.
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop Until Flag_AnswerReceived

            ' A reply that does not convert to the array's type throws and is handled as a
            ' communication error, leaving the stored frequency unchanged.
            WFM_Frequency(ch) = Format(TextBox_Answer.Text)
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetAmplitude(ByVal ch As Integer, ByVal amp As Single)

        Try
            Dim cmd As String
            cmd = "wfmamp= " & Format(ch) & " " & Format(amp, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetOffset(ByVal ch As Integer, ByVal offset As Single)

        Try
            Dim cmd As String
            cmd = "wfmoffset= " & Format(ch) & " " & Format(offset, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetPhase(ByVal ch As Integer, ByVal phase As Single)

        Try
            Dim cmd As String
            cmd = "wfmphase= " & Format(ch) & " " & Format(phase, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSetDutycycle(ByVal ch As Integer, ByVal dutycycle As Single)

        Try
            Dim cmd As String
            cmd = "wfmdutycycle= " & Format(ch) & " " & Format(dutycycle, "0.000")
            TextBox_Command.Text = cmd
            Call SendCommand()
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGGetNumChannel(ByRef NumChannel As Integer)

        Try
            Dim cmd As String
            cmd = "wfmchnum?"
            TextBox_Command.Text = cmd
            Call SendCommand()

            Do
                Application.DoEvents()
                If Flag_AnswerReceived = False Then Throw New TimeoutException("The AWG gave no answer.")
            Loop Until Flag_AnswerReceived

            ' A non-numeric reply fails the conversion, goes to error handling, and leaves
            ' NumChannel unchanged.
            NumChannel = Format(TextBox_Answer.Text)
        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGUpdateWaveform(ByVal channel As Integer)

        Try

            Dim cmd As String
            cmd = "wfmupdate= " & Format(channel)
            TextBox_Command.Text = cmd
            Call SendCommand()

        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGSaveWFM()
        Try

            Dim cmd As String
            cmd = "wfmsave"
            TextBox_Command.Text = cmd
            Call SendCommand()

        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub AWGEnableOutput(ByVal channel As Integer, ByVal OnOff As Integer)

        Try

            Dim cmd As String
            ' OnOff is sent as given, so the device decides which values mean on and off.
            cmd = "wfmon= " & Format(channel) & " " & Format(OnOff)
            TextBox_Command.Text = cmd
            Call SendCommand()

        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub

    Private Sub WriteWaveformToAWG(ByVal channel As Integer)

        Try

            ' An out-of-range channel sends nothing and leaves the progress bar untouched.
            If (channel >= 0) And (channel < AWGChannelNum) Then

                Dim cmd As String
                Dim address As Integer
                ' Eight samples go out per command, so samples i to i+7 are read each pass;
                ' TotalWfmPoints must be a multiple of 8. For channel 1 and i = 16 the command
                ' starts at address 4112.
                For i As Integer = 0 To TotalWfmPoints - 1 Step 8
                    address = i + WFM_StartAddress(channel)
                    cmd = "wfmdata= " & Format(address) & " " & Format(WFM_Data(channel, i)) & " " & _
                                        Format(WFM_Data(channel, i + 1)) & " " & _
                                        Format(WFM_Data(channel, i + 2)) & " " & _
                                        Format(WFM_Data(channel, i + 3)) & " " & _
                                        Format(WFM_Data(channel, i + 4)) & " " & _
                                        Format(WFM_Data(channel, i + 5)) & " " & _
                                        Format(WFM_Data(channel, i + 6)) & " " & _
                                        Format(WFM_Data(channel, i + 7))
                    TextBox_Command.Text = cmd
                    Call SendCommand()

                    ' The last pass starts at TotalWfmPoints - 8, so this never quite reaches 100;
                    ' with 1024 points, i = 512 gives about 50.
                    ProgressBar_WFM.Value = i / (TotalWfmPoints - 1) * 100
                    ' Keeps the form responsive during the many round trips of a full transfer.
                    Application.DoEvents()
                Next
                ' Set explicitly because the loop stops short of 100.
                ProgressBar_WFM.Value = 100
            End If

        Catch ex As Exception
            Call HandleCommunicationError()
        End Try

    End Sub


End Class

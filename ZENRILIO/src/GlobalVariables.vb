''' <summary>
''' Holds the program-wide state shared by the forms: hardware limits as constants, per-channel
''' waveform settings indexed by channel, sample buffers for analog input and digital I/O, and
''' Boolean flags. Event handlers set the flags and long-running loops poll them; for instance, the
''' Stop button sets Flag_StopTesting, and the self-test loops read it after each DoEvents. Arrays
''' declared with an upper bound hold one more element than that bound, since Visual Basic indexes
''' from 0.
''' </summary>
Module GlobalVariables
    'this module define all global variables
    Public Const MaxDACSamplingRate As Single = 300000000.0!    'DAC can sampling in 300MHz
    ''' <summary>
    ''' 16383 is 2^14 - 1, the largest 14-bit code; WFM_FullScaleNumber repeats it.
    ''' </summary>
    Public Const MaxDACValue = 16383
    Public Const TotalWfmPoints As Integer = 4096               'total we can store 4096 points

    Public Const MaxChaNum As Integer = 4
    Public DeviceModelName As String
    Public AWGChannelNum As Integer
    Public Const SoftwareType As Integer = 1


    'firmware version and device serial number variables
    Public FirmwareVersion As Single = -1
    Public DeviceSerialNumber As Integer = -1
    'flag for if AWG is opened
    Public Flag_AWGConnected As Boolean


#Region "COM port related"
    Public AWGCOMPortName As String
    Public AWGCOMPortIndex As Integer
    Public Flag_COMPortClosed As Boolean
#End Region

#Region "AWG frequency and wfmz related"
    ''' <summary>
    ''' An upper bound of 31 gives 32 entries, indices 0 to 31, here and in WFM_MinFreq.
    ''' </summary>
    Public WFM_UpdateRate(31) As Single
    Public WFM_SelectedUpdateRateID As Integer
    Public WFM_MinFreq(31) As Single
    Public Const WFM_FullScaleNumber As Integer = 16383
    ''' <summary>
    ''' Against WFM_FullScaleNumber this is about 0.232 mV per count (3.8 / 16383).
    ''' </summary>
    Public Const WFM_FullScaleVoltage As Single = 3.8!
    Public WFM_FrequencyIncrement As Single
    Public WFMChannel As Integer = 1
    Public WFM_TrigCount As Integer = 2
    Public WFM_TrigDelay As Integer = 0
    Public WFM_TrigWidth As Integer = 50
    ''' <summary>
    ''' The per-channel arrays have an upper bound of 4, so indices 0 to 4 exist, one more than
    ''' MaxChaNum.
    ''' </summary>
    Public WFM_Frequency(4) As Single
    Public WFM_Enable(4) As Integer
    Public WFM_Type(4) As Integer
    Public WFM_Amplitude(4) As Single
    Public WFM_Offset(4) As Single
    Public WFM_Phase(4) As Single
    Public WFM_Dutycycle(4) As Single
    Public WFM_StartAddress(4) As Integer
    Public WFM_Display(4) As Boolean
    ''' <summary>
    ''' Holds five rows of 4096 samples, one row per channel index, each an unsigned 16-bit code.
    ''' </summary>
    Public WFM_Data(4, TotalWfmPoints - 1) As UShort
    ''' <summary>
    ''' While either flag is set, the panel's handlers skip sending commands to the AWG.
    ''' </summary>
    Public Flag_WFMUpdating As Boolean
    Public Flag_ControlUpdating As Boolean
    ''' <summary>
    ''' Set from the device's answer to "freqown?" and left unchanged when no answer arrives.
    ''' </summary>
    Public Wfm_FreqOwn As Integer
#End Region

#Region "Command and Answer variables"
    Public Flag_SendCommand As Boolean = True
    Public CommandString As String
    ''' <summary>
    ''' AWGGetFreqControl checks this right after DoEvents and throws while it is still False.
    ''' </summary>
    Public Flag_AnswerReceived As Boolean
#End Region

#Region "AO part"
    Public Const AOFullScaleVoltage As Single = 4.096!
    ''' <summary>
    ''' 4.096 / 4095 is about 1.0002 mV per count.
    ''' </summary>
    Public Const AOFullScale As Single = 4095.0!
    Public AO0Value As Integer
    Public AO1Value As Integer
    Public AO2Value As Integer
    Public AO3Value As Integer
#End Region

#Region "AI part"
    Public Const AlwaysInverting As Boolean = True
    Public Const AIFullScaleVoltage As Single = 3.3!       '5v is internally set to 3.3v voltage
    Public Const AIChannelNum As Integer = 8
    Public AIBufferDepth As Integer = 256
    ''' <summary>
    ''' 1023 is 2^10 - 1, the largest 10-bit code.
    ''' </summary>
    Public Const AI_FullScaleNumber As Integer = 1023
    Public Const AI_FullScaleVoltage As Single = 3.3!
    Public Flag_AIReadContinuous As Boolean
    Public Flag_InContinuousRead As Boolean
    Public Flag_StopContinuousRead As Boolean
    Public AI0Value As Integer
    Public AI1Value As Integer
    Public AI2Value As Integer
    Public AI3Value As Integer
    Public AI4Value As Integer
    Public AI5Value As Integer
    Public AI6Value As Integer
    Public AI7Value As Integer
    Public AIBufferIndex As Integer
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until a ReDim sizes it.
    ''' </summary>
    Public AIBuffer(,) As Integer
    Public AI_Time() As Long
    Public AI_StartTime As Date
    Public AI_Time_X0 As Long
    Public AI_Time_X1 As Long
    ''' <summary>
    ''' Has eight entries, channels 0 to 7, which the panel's checkboxes write.
    ''' </summary>
    Public AI_CH_Enable(AIChannelNum - 1) As Boolean
    Public Flag_AIParametersChanged As Boolean
#End Region

#Region "DIO part"
    Public Const DIOChannelNum As Integer = 8
    Public DIOBufferDepth As Integer = 512
    ''' <summary>
    ''' Sized once at module initialization from the starting depth of 512; assigning DIOBufferDepth
    ''' later does not resize it.
    ''' </summary>
    Public DIOBuffer(DIOChannelNum - 1, DIOBufferDepth - 1) As Byte
    Public DIOBufferIndex As Integer
    Public DIO_Time() As Long
    Public DIO_StartTime As Date
    Public DIO_Time_X0 As Long
    Public DIO_Time_X1 As Long
    Public Flag_ContinuousDIO As Boolean
    Public Flag_StopContinuousDIO As Boolean
    Public Flag_DIOParametersChanged As Boolean
    Public Flag_DIOByteMode As Boolean
    ''' <summary>
    ''' Holds 1 when the byte-direction checkbox is checked (Out) and 0 otherwise (In).
    ''' </summary>
    Public DIO_dir_byte As Byte
    Public DIO_dir_bit0 As Byte
    Public DIO_dir_bit1 As Byte
    Public DIO_dir_bit2 As Byte
    Public DIO_dir_bit3 As Byte
    Public DIO_dir_bit4 As Byte
    Public DIO_dir_bit5 As Byte
    Public DIO_dir_bit6 As Byte
    Public DIO_dir_bit7 As Byte
    Public DIO_Bit_Width As Integer
    Public DIO_Bit_Height As Integer
    Public DIO_Bit_Top(DIOChannelNum - 1) As Integer
    Public DIO_Bit_Bot(DIOChannelNum - 1) As Integer
#End Region

    Public AWGPorts() As String
    Public TotalNumPorts As Integer
    Public TotalNumAWGs As Integer
    ''' <summary>
    ''' Set by the Stop button and polled throughout the self-test.
    ''' </summary>
    Public Flag_StopTesting As Boolean
    Public Flag_TimerSignalColor As Boolean
    Public Flag_TestingError As Boolean
    '-----Public Variables------
    Public DataValue As Integer = 100
    Public PortOpenButtonFunction As Boolean = True
    ''' <summary>
    ''' -1 matches no case in UpdateDisplay, so nothing is drawn until this is set to 0, 1 or 2.
    ''' </summary>
    Public DisplayMode As Integer = -1

    'Public variables for Opening and Saving dialogs
    Public OpenFileDialog As New OpenFileDialog
    ''' <summary>
    ''' This dialog and OpenFileDialog are each created once, when the module initializes, and every
    ''' caller shares them.
    ''' </summary>
    Public SaveFileDialog As New SaveFileDialog

    'Reference color for different channel
    Public ChannelColor(DIOChannelNum - 1) As Color

    'saved COM port list
    Public SavedCOMPortList(99) As String
End Module

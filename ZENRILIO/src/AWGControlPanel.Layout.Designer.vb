Partial Class AWGControlPanel
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AWGControlPanel))
        Me.SerialPort_AWG = New System.IO.Ports.SerialPort(Me.components)
        Me.TextBox_Command = New System.Windows.Forms.TextBox()
        Me.TextBox_Answer = New System.Windows.Forms.TextBox()
        Me.Button_OpenDevice = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown_WFMFrequency = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_WFMFreqIncrement = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.COMPortsList = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown_WFMOffset = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_voltage_AO3 = New System.Windows.Forms.Label()
        Me.Label_voltage_AO2 = New System.Windows.Forms.Label()
        Me.Label_voltage_AO1 = New System.Windows.Forms.Label()
        Me.Label_voltage_AO0 = New System.Windows.Forms.Label()
        Me.NumericUpDown_AO_3 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown_AO_2 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.NumericUpDown_AO_1 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumericUpDown_AO_0 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button_Signal = New System.Windows.Forms.Button()
        Me.TextBox_AWGSN = New System.Windows.Forms.TextBox()
        Me.TextBox_TestFreq = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button_TestAWG = New System.Windows.Forms.Button()
        Me.Button_StopTest = New System.Windows.Forms.Button()
        Me.Button_About = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox_DIOByte = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DIOByte_DIR = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown_DIOByte = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumericUpDown_DIOBufferDepth = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.NumericUpDown_DIO7 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO6 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO5 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_DIO0 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_DIO7_DIR = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO6_DIR = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO5_DIR = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO4_DIR = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO3_DIR = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO2_DIR = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO1_DIR = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox_DIO0_DIR = New System.Windows.Forms.CheckBox()
        Me.Button_Stop_DIO = New System.Windows.Forms.Button()
        Me.CheckBox_ContinuousDIO = New System.Windows.Forms.CheckBox()
        Me.Button_Update_DIO = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NumericUpDown_AIBufferDepth = New System.Windows.Forms.NumericUpDown()
        Me.PB_AI4_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI5_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI6_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI7_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI3_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI0_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI1_Color = New System.Windows.Forms.PictureBox()
        Me.PB_AI2_Color = New System.Windows.Forms.PictureBox()
        Me.CheckBox_AI_CH_EN7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_AI_CH_EN0 = New System.Windows.Forms.CheckBox()
        Me.Label_voltage_AI7 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI6 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI5 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI4 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI3 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI2 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI1 = New System.Windows.Forms.Label()
        Me.Label_voltage_AI0 = New System.Windows.Forms.Label()
        Me.TextBox_AI7_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI6_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI5_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI4_Value = New System.Windows.Forms.TextBox()
        Me.Button_StopReadAI = New System.Windows.Forms.Button()
        Me.CheckBox_ContinuousAI = New System.Windows.Forms.CheckBox()
        Me.Button_ReadAI = New System.Windows.Forms.Button()
        Me.TextBox_AI3_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI2_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI1_Value = New System.Windows.Forms.TextBox()
        Me.TextBox_AI0_Value = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox_CommandHistory = New System.Windows.Forms.TextBox()
        Me.GroupBox_AWG = New System.Windows.Forms.GroupBox()
        Me.CheckBox_FreqOwn = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.NumericUpDown_TriggerWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumericUpDown_TriggerDelay = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_Display = New System.Windows.Forms.CheckBox()
        Me.Button_WFMInvert = New System.Windows.Forms.Button()
        Me.PB_ChannelColor = New System.Windows.Forms.PictureBox()
        Me.Button_ReadWFM = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.NumericUpDown_TrigCount = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Dutycycle = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox_WFMType = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox_WFMChannel = New System.Windows.Forms.ComboBox()
        Me.Button_WriteWFM = New System.Windows.Forms.Button()
        Me.CheckBox_WfmEnable = New System.Windows.Forms.CheckBox()
        Me.Button_SaveWFM = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.NumericUpDown_WFMPhase = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.NumericUpDown_WFMAmplitude = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Timer_CheckCOM = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel_Label1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel_DeviceConnection = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatus_WfmPoints = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar_WFM = New System.Windows.Forms.ToolStripProgressBar()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Timer_Redraw = New System.Windows.Forms.Timer(Me.components)
        Me.Label_X0 = New System.Windows.Forms.Label()
        Me.Label_X1 = New System.Windows.Forms.Label()
        Me.Label_Y0 = New System.Windows.Forms.Label()
        Me.Label_XCaption = New System.Windows.Forms.Label()
        Me.Label_Y1 = New System.Windows.Forms.Label()
        Me.Timer_Signal = New System.Windows.Forms.Timer(Me.components)
        Me.MainDisplay = New IxmeVia.IxmeVia()
        CType(Me.NumericUpDown_WFMFrequency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WFMFreqIncrement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WFMOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NumericUpDown_AO_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_AO_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_AO_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_AO_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NumericUpDown_DIOByte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIOBufferDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_DIO0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown_AIBufferDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI4_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI5_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI6_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI7_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI3_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI0_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI1_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_AI2_Color, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox_AWG.SuspendLayout()
        CType(Me.NumericUpDown_TriggerWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_TriggerDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_ChannelColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_TrigCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Dutycycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WFMPhase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_WFMAmplitude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.MainDisplay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort_AWG
        '
        Me.SerialPort_AWG.PortName = "COM0"
        Me.SerialPort_AWG.ReadTimeout = 500
        Me.SerialPort_AWG.WriteBufferSize = 4096
        Me.SerialPort_AWG.WriteTimeout = 500
        '
        'TextBox_Command
        '
        Me.TextBox_Command.Location = New System.Drawing.Point(9, 66)
        Me.TextBox_Command.Name = "TextBox_Command"
        Me.TextBox_Command.Size = New System.Drawing.Size(155, 20)
        Me.TextBox_Command.TabIndex = 1
        '
        'TextBox_Answer
        '
        Me.TextBox_Answer.Location = New System.Drawing.Point(9, 179)
        Me.TextBox_Answer.Multiline = True
        Me.TextBox_Answer.Name = "TextBox_Answer"
        Me.TextBox_Answer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_Answer.Size = New System.Drawing.Size(155, 40)
        Me.TextBox_Answer.TabIndex = 2
        '
        'Button_OpenDevice
        '
        Me.Button_OpenDevice.Location = New System.Drawing.Point(108, 16)
        Me.Button_OpenDevice.Name = "Button_OpenDevice"
        Me.Button_OpenDevice.Size = New System.Drawing.Size(56, 24)
        Me.Button_OpenDevice.TabIndex = 3
        Me.Button_OpenDevice.Text = "Open"
        Me.Button_OpenDevice.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Command:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Answer:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(170, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Frequency (Hz):"
        '
        'NumericUpDown_WFMFrequency
        '
        Me.NumericUpDown_WFMFrequency.DecimalPlaces = 3
        Me.NumericUpDown_WFMFrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_WFMFrequency.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_WFMFrequency.Location = New System.Drawing.Point(255, 47)
        Me.NumericUpDown_WFMFrequency.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.NumericUpDown_WFMFrequency.Name = "NumericUpDown_WFMFrequency"
        Me.NumericUpDown_WFMFrequency.Size = New System.Drawing.Size(110, 20)
        Me.NumericUpDown_WFMFrequency.TabIndex = 12
        Me.NumericUpDown_WFMFrequency.ThousandsSeparator = True
        Me.NumericUpDown_WFMFrequency.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'NumericUpDown_WFMFreqIncrement
        '
        Me.NumericUpDown_WFMFreqIncrement.DecimalPlaces = 3
        Me.NumericUpDown_WFMFreqIncrement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown_WFMFreqIncrement.Location = New System.Drawing.Point(255, 73)
        Me.NumericUpDown_WFMFreqIncrement.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_WFMFreqIncrement.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDown_WFMFreqIncrement.Name = "NumericUpDown_WFMFreqIncrement"
        Me.NumericUpDown_WFMFreqIncrement.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown_WFMFreqIncrement.TabIndex = 14
        Me.NumericUpDown_WFMFreqIncrement.ThousandsSeparator = True
        Me.NumericUpDown_WFMFreqIncrement.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(170, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Increment(Hz):"
        '
        'COMPortsList
        '
        Me.COMPortsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.COMPortsList.FormattingEnabled = True
        Me.COMPortsList.Location = New System.Drawing.Point(36, 18)
        Me.COMPortsList.Name = "COMPortsList"
        Me.COMPortsList.Size = New System.Drawing.Size(66, 21)
        Me.COMPortsList.TabIndex = 16
        '
        'NumericUpDown_WFMOffset
        '
        Me.NumericUpDown_WFMOffset.DecimalPlaces = 3
        Me.NumericUpDown_WFMOffset.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_WFMOffset.Location = New System.Drawing.Point(95, 99)
        Me.NumericUpDown_WFMOffset.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_WFMOffset.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.NumericUpDown_WFMOffset.Name = "NumericUpDown_WFMOffset"
        Me.NumericUpDown_WFMOffset.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_WFMOffset.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox1.Controls.Add(Me.Label_voltage_AO3)
        Me.GroupBox1.Controls.Add(Me.Label_voltage_AO2)
        Me.GroupBox1.Controls.Add(Me.Label_voltage_AO1)
        Me.GroupBox1.Controls.Add(Me.Label_voltage_AO0)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_AO_3)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_AO_2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_AO_1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.NumericUpDown_AO_0)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 182)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        '
        'Label_voltage_AO3
        '
        Me.Label_voltage_AO3.AutoSize = True
        Me.Label_voltage_AO3.Location = New System.Drawing.Point(145, 123)
        Me.Label_voltage_AO3.Name = "Label_voltage_AO3"
        Me.Label_voltage_AO3.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AO3.TabIndex = 47
        Me.Label_voltage_AO3.Text = "0 V"
        '
        'Label_voltage_AO2
        '
        Me.Label_voltage_AO2.AutoSize = True
        Me.Label_voltage_AO2.Location = New System.Drawing.Point(145, 97)
        Me.Label_voltage_AO2.Name = "Label_voltage_AO2"
        Me.Label_voltage_AO2.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AO2.TabIndex = 46
        Me.Label_voltage_AO2.Text = "0 V"
        '
        'Label_voltage_AO1
        '
        Me.Label_voltage_AO1.AutoSize = True
        Me.Label_voltage_AO1.Location = New System.Drawing.Point(145, 71)
        Me.Label_voltage_AO1.Name = "Label_voltage_AO1"
        Me.Label_voltage_AO1.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AO1.TabIndex = 45
        Me.Label_voltage_AO1.Text = "0 V"
        '
        'Label_voltage_AO0
        '
        Me.Label_voltage_AO0.AutoSize = True
        Me.Label_voltage_AO0.Location = New System.Drawing.Point(145, 45)
        Me.Label_voltage_AO0.Name = "Label_voltage_AO0"
        Me.Label_voltage_AO0.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AO0.TabIndex = 44
        Me.Label_voltage_AO0.Text = "0 V"
        '
        'NumericUpDown_AO_3
        '
        Me.NumericUpDown_AO_3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_AO_3.Location = New System.Drawing.Point(80, 121)
        Me.NumericUpDown_AO_3.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.NumericUpDown_AO_3.Name = "NumericUpDown_AO_3"
        Me.NumericUpDown_AO_3.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown_AO_3.TabIndex = 30
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "AO 3:"
        '
        'NumericUpDown_AO_2
        '
        Me.NumericUpDown_AO_2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_AO_2.Location = New System.Drawing.Point(80, 95)
        Me.NumericUpDown_AO_2.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.NumericUpDown_AO_2.Name = "NumericUpDown_AO_2"
        Me.NumericUpDown_AO_2.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown_AO_2.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(34, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "AO 2:"
        '
        'NumericUpDown_AO_1
        '
        Me.NumericUpDown_AO_1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_AO_1.Location = New System.Drawing.Point(80, 69)
        Me.NumericUpDown_AO_1.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.NumericUpDown_AO_1.Name = "NumericUpDown_AO_1"
        Me.NumericUpDown_AO_1.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown_AO_1.TabIndex = 26
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "AO 1:"
        '
        'NumericUpDown_AO_0
        '
        Me.NumericUpDown_AO_0.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_AO_0.Location = New System.Drawing.Point(80, 43)
        Me.NumericUpDown_AO_0.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.NumericUpDown_AO_0.Name = "NumericUpDown_AO_0"
        Me.NumericUpDown_AO_0.Size = New System.Drawing.Size(59, 20)
        Me.NumericUpDown_AO_0.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "AO 0:"
        '
        'Button_Signal
        '
        Me.Button_Signal.BackColor = System.Drawing.Color.Lime
        Me.Button_Signal.Location = New System.Drawing.Point(244, 20)
        Me.Button_Signal.Name = "Button_Signal"
        Me.Button_Signal.Size = New System.Drawing.Size(51, 48)
        Me.Button_Signal.TabIndex = 8
        Me.Button_Signal.UseVisualStyleBackColor = False
        '
        'TextBox_AWGSN
        '
        Me.TextBox_AWGSN.Location = New System.Drawing.Point(72, 20)
        Me.TextBox_AWGSN.Name = "TextBox_AWGSN"
        Me.TextBox_AWGSN.Size = New System.Drawing.Size(152, 20)
        Me.TextBox_AWGSN.TabIndex = 7
        '
        'TextBox_TestFreq
        '
        Me.TextBox_TestFreq.Location = New System.Drawing.Point(72, 46)
        Me.TextBox_TestFreq.Name = "TextBox_TestFreq"
        Me.TextBox_TestFreq.Size = New System.Drawing.Size(152, 20)
        Me.TextBox_TestFreq.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Testing:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 49)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(40, 13)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Status:"
        '
        'Button_TestAWG
        '
        Me.Button_TestAWG.Location = New System.Drawing.Point(72, 79)
        Me.Button_TestAWG.Name = "Button_TestAWG"
        Me.Button_TestAWG.Size = New System.Drawing.Size(65, 26)
        Me.Button_TestAWG.TabIndex = 0
        Me.Button_TestAWG.Text = "Test"
        Me.Button_TestAWG.UseVisualStyleBackColor = True
        '
        'Button_StopTest
        '
        Me.Button_StopTest.Location = New System.Drawing.Point(164, 79)
        Me.Button_StopTest.Name = "Button_StopTest"
        Me.Button_StopTest.Size = New System.Drawing.Size(60, 26)
        Me.Button_StopTest.TabIndex = 1
        Me.Button_StopTest.Text = "Stop"
        Me.Button_StopTest.UseVisualStyleBackColor = True
        '
        'Button_About
        '
        Me.Button_About.Location = New System.Drawing.Point(343, 25)
        Me.Button_About.Name = "Button_About"
        Me.Button_About.Size = New System.Drawing.Size(68, 29)
        Me.Button_About.TabIndex = 32
        Me.Button_About.Text = "About"
        Me.Button_About.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIOBufferDepth)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.PictureBox4)
        Me.GroupBox2.Controls.Add(Me.PictureBox5)
        Me.GroupBox2.Controls.Add(Me.PictureBox6)
        Me.GroupBox2.Controls.Add(Me.PictureBox7)
        Me.GroupBox2.Controls.Add(Me.PictureBox8)
        Me.GroupBox2.Controls.Add(Me.PictureBox9)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO7)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO6)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO5)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO4)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO3)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO1)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown_DIO0)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO7_DIR)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO6_DIR)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO5_DIR)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO4_DIR)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO3_DIR)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO2_DIR)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO1_DIR)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.CheckBox_DIO0_DIR)
        Me.GroupBox2.Controls.Add(Me.Button_Stop_DIO)
        Me.GroupBox2.Controls.Add(Me.CheckBox_ContinuousDIO)
        Me.GroupBox2.Controls.Add(Me.Button_Update_DIO)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 182)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.CheckBox_DIOByte)
        Me.GroupBox5.Controls.Add(Me.CheckBox_DIOByte_DIR)
        Me.GroupBox5.Controls.Add(Me.NumericUpDown_DIOByte)
        Me.GroupBox5.Location = New System.Drawing.Point(331, 26)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(89, 98)
        Me.GroupBox5.TabIndex = 88
        Me.GroupBox5.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Value:"
        '
        'CheckBox_DIOByte
        '
        Me.CheckBox_DIOByte.AutoSize = True
        Me.CheckBox_DIOByte.Location = New System.Drawing.Point(6, -1)
        Me.CheckBox_DIOByte.Name = "CheckBox_DIOByte"
        Me.CheckBox_DIOByte.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox_DIOByte.TabIndex = 87
        Me.CheckBox_DIOByte.Text = "Byte Mode"
        Me.CheckBox_DIOByte.UseVisualStyleBackColor = True
        '
        'CheckBox_DIOByte_DIR
        '
        Me.CheckBox_DIOByte_DIR.AutoSize = True
        Me.CheckBox_DIOByte_DIR.Location = New System.Drawing.Point(18, 22)
        Me.CheckBox_DIOByte_DIR.Name = "CheckBox_DIOByte_DIR"
        Me.CheckBox_DIOByte_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIOByte_DIR.TabIndex = 86
        Me.CheckBox_DIOByte_DIR.Text = "In"
        Me.CheckBox_DIOByte_DIR.UseVisualStyleBackColor = True
        '
        'NumericUpDown_DIOByte
        '
        Me.NumericUpDown_DIOByte.Location = New System.Drawing.Point(18, 66)
        Me.NumericUpDown_DIOByte.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDown_DIOByte.Name = "NumericUpDown_DIOByte"
        Me.NumericUpDown_DIOByte.Size = New System.Drawing.Size(56, 20)
        Me.NumericUpDown_DIOByte.TabIndex = 84
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(23, 133)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 13)
        Me.Label11.TabIndex = 83
        Me.Label11.Text = "Display Length:"
        '
        'NumericUpDown_DIOBufferDepth
        '
        Me.NumericUpDown_DIOBufferDepth.Increment = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_DIOBufferDepth.Location = New System.Drawing.Point(26, 149)
        Me.NumericUpDown_DIOBufferDepth.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.NumericUpDown_DIOBufferDepth.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_DIOBufferDepth.Name = "NumericUpDown_DIOBufferDepth"
        Me.NumericUpDown_DIOBufferDepth.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDown_DIOBufferDepth.TabIndex = 82
        Me.NumericUpDown_DIOBufferDepth.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(233, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 81
        Me.Label16.Text = "In/Out"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(277, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Value"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Magenta
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(211, 30)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox2.TabIndex = 79
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Orange
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(211, 56)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox3.TabIndex = 78
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Turquoise
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(211, 81)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox4.TabIndex = 77
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Pink
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Location = New System.Drawing.Point(211, 106)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox5.TabIndex = 76
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.DodgerBlue
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Location = New System.Drawing.Point(50, 106)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox6.TabIndex = 75
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Yellow
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Location = New System.Drawing.Point(50, 27)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox7.TabIndex = 74
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Lime
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Location = New System.Drawing.Point(50, 52)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox8.TabIndex = 73
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Red
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Location = New System.Drawing.Point(50, 79)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox9.TabIndex = 72
        Me.PictureBox9.TabStop = False
        '
        'NumericUpDown_DIO7
        '
        Me.NumericUpDown_DIO7.Location = New System.Drawing.Point(275, 104)
        Me.NumericUpDown_DIO7.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO7.Name = "NumericUpDown_DIO7"
        Me.NumericUpDown_DIO7.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO7.TabIndex = 69
        '
        'NumericUpDown_DIO6
        '
        Me.NumericUpDown_DIO6.Location = New System.Drawing.Point(275, 79)
        Me.NumericUpDown_DIO6.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO6.Name = "NumericUpDown_DIO6"
        Me.NumericUpDown_DIO6.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO6.TabIndex = 68
        '
        'NumericUpDown_DIO5
        '
        Me.NumericUpDown_DIO5.Location = New System.Drawing.Point(275, 54)
        Me.NumericUpDown_DIO5.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO5.Name = "NumericUpDown_DIO5"
        Me.NumericUpDown_DIO5.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO5.TabIndex = 67
        '
        'NumericUpDown_DIO4
        '
        Me.NumericUpDown_DIO4.Location = New System.Drawing.Point(275, 28)
        Me.NumericUpDown_DIO4.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO4.Name = "NumericUpDown_DIO4"
        Me.NumericUpDown_DIO4.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO4.TabIndex = 66
        '
        'NumericUpDown_DIO3
        '
        Me.NumericUpDown_DIO3.Location = New System.Drawing.Point(114, 104)
        Me.NumericUpDown_DIO3.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO3.Name = "NumericUpDown_DIO3"
        Me.NumericUpDown_DIO3.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO3.TabIndex = 65
        '
        'NumericUpDown_DIO2
        '
        Me.NumericUpDown_DIO2.Location = New System.Drawing.Point(114, 78)
        Me.NumericUpDown_DIO2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO2.Name = "NumericUpDown_DIO2"
        Me.NumericUpDown_DIO2.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO2.TabIndex = 64
        '
        'NumericUpDown_DIO1
        '
        Me.NumericUpDown_DIO1.Location = New System.Drawing.Point(114, 52)
        Me.NumericUpDown_DIO1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO1.Name = "NumericUpDown_DIO1"
        Me.NumericUpDown_DIO1.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO1.TabIndex = 63
        '
        'NumericUpDown_DIO0
        '
        Me.NumericUpDown_DIO0.Location = New System.Drawing.Point(114, 27)
        Me.NumericUpDown_DIO0.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_DIO0.Name = "NumericUpDown_DIO0"
        Me.NumericUpDown_DIO0.Size = New System.Drawing.Size(46, 20)
        Me.NumericUpDown_DIO0.TabIndex = 62
        '
        'CheckBox_DIO7_DIR
        '
        Me.CheckBox_DIO7_DIR.AutoSize = True
        Me.CheckBox_DIO7_DIR.Location = New System.Drawing.Point(233, 108)
        Me.CheckBox_DIO7_DIR.Name = "CheckBox_DIO7_DIR"
        Me.CheckBox_DIO7_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO7_DIR.TabIndex = 61
        Me.CheckBox_DIO7_DIR.Text = "In"
        Me.CheckBox_DIO7_DIR.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(175, 109)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 13)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "BIT 7:"
        '
        'CheckBox_DIO6_DIR
        '
        Me.CheckBox_DIO6_DIR.AutoSize = True
        Me.CheckBox_DIO6_DIR.Location = New System.Drawing.Point(233, 81)
        Me.CheckBox_DIO6_DIR.Name = "CheckBox_DIO6_DIR"
        Me.CheckBox_DIO6_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO6_DIR.TabIndex = 58
        Me.CheckBox_DIO6_DIR.Text = "In"
        Me.CheckBox_DIO6_DIR.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(175, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(36, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "BIT 6:"
        '
        'CheckBox_DIO5_DIR
        '
        Me.CheckBox_DIO5_DIR.AutoSize = True
        Me.CheckBox_DIO5_DIR.Location = New System.Drawing.Point(233, 57)
        Me.CheckBox_DIO5_DIR.Name = "CheckBox_DIO5_DIR"
        Me.CheckBox_DIO5_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO5_DIR.TabIndex = 55
        Me.CheckBox_DIO5_DIR.Text = "In"
        Me.CheckBox_DIO5_DIR.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(175, 58)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 13)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "BIT 5:"
        '
        'CheckBox_DIO4_DIR
        '
        Me.CheckBox_DIO4_DIR.AutoSize = True
        Me.CheckBox_DIO4_DIR.Location = New System.Drawing.Point(233, 31)
        Me.CheckBox_DIO4_DIR.Name = "CheckBox_DIO4_DIR"
        Me.CheckBox_DIO4_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO4_DIR.TabIndex = 52
        Me.CheckBox_DIO4_DIR.Text = "In"
        Me.CheckBox_DIO4_DIR.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(175, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(36, 13)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "BIT 4:"
        '
        'CheckBox_DIO3_DIR
        '
        Me.CheckBox_DIO3_DIR.AutoSize = True
        Me.CheckBox_DIO3_DIR.Location = New System.Drawing.Point(72, 108)
        Me.CheckBox_DIO3_DIR.Name = "CheckBox_DIO3_DIR"
        Me.CheckBox_DIO3_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO3_DIR.TabIndex = 49
        Me.CheckBox_DIO3_DIR.Text = "In"
        Me.CheckBox_DIO3_DIR.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(14, 108)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "BIT 3:"
        '
        'CheckBox_DIO2_DIR
        '
        Me.CheckBox_DIO2_DIR.AutoSize = True
        Me.CheckBox_DIO2_DIR.Location = New System.Drawing.Point(72, 81)
        Me.CheckBox_DIO2_DIR.Name = "CheckBox_DIO2_DIR"
        Me.CheckBox_DIO2_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO2_DIR.TabIndex = 46
        Me.CheckBox_DIO2_DIR.Text = "In"
        Me.CheckBox_DIO2_DIR.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 83)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 13)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "BIT 2:"
        '
        'CheckBox_DIO1_DIR
        '
        Me.CheckBox_DIO1_DIR.AutoSize = True
        Me.CheckBox_DIO1_DIR.Location = New System.Drawing.Point(72, 55)
        Me.CheckBox_DIO1_DIR.Name = "CheckBox_DIO1_DIR"
        Me.CheckBox_DIO1_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO1_DIR.TabIndex = 43
        Me.CheckBox_DIO1_DIR.Text = "In"
        Me.CheckBox_DIO1_DIR.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 57)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(36, 13)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "BIT 1:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(72, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "In/Out"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(116, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Value"
        '
        'CheckBox_DIO0_DIR
        '
        Me.CheckBox_DIO0_DIR.AutoSize = True
        Me.CheckBox_DIO0_DIR.Location = New System.Drawing.Point(72, 30)
        Me.CheckBox_DIO0_DIR.Name = "CheckBox_DIO0_DIR"
        Me.CheckBox_DIO0_DIR.Size = New System.Drawing.Size(35, 17)
        Me.CheckBox_DIO0_DIR.TabIndex = 38
        Me.CheckBox_DIO0_DIR.Text = "In"
        Me.CheckBox_DIO0_DIR.UseVisualStyleBackColor = True
        '
        'Button_Stop_DIO
        '
        Me.Button_Stop_DIO.Enabled = False
        Me.Button_Stop_DIO.Location = New System.Drawing.Point(326, 144)
        Me.Button_Stop_DIO.Name = "Button_Stop_DIO"
        Me.Button_Stop_DIO.Size = New System.Drawing.Size(70, 26)
        Me.Button_Stop_DIO.TabIndex = 37
        Me.Button_Stop_DIO.Text = "Stop"
        Me.Button_Stop_DIO.UseVisualStyleBackColor = True
        '
        'CheckBox_ContinuousDIO
        '
        Me.CheckBox_ContinuousDIO.AutoSize = True
        Me.CheckBox_ContinuousDIO.Location = New System.Drawing.Point(155, 149)
        Me.CheckBox_ContinuousDIO.Name = "CheckBox_ContinuousDIO"
        Me.CheckBox_ContinuousDIO.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox_ContinuousDIO.TabIndex = 36
        Me.CheckBox_ContinuousDIO.Text = "Continuous"
        Me.CheckBox_ContinuousDIO.UseVisualStyleBackColor = True
        '
        'Button_Update_DIO
        '
        Me.Button_Update_DIO.Location = New System.Drawing.Point(240, 144)
        Me.Button_Update_DIO.Name = "Button_Update_DIO"
        Me.Button_Update_DIO.Size = New System.Drawing.Size(70, 26)
        Me.Button_Update_DIO.TabIndex = 35
        Me.Button_Update_DIO.Text = "Update"
        Me.Button_Update_DIO.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 24
        Me.Label19.Text = "BIT 0:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown_AIBufferDepth)
        Me.GroupBox3.Controls.Add(Me.PB_AI4_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI5_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI6_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI7_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI3_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI0_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI1_Color)
        Me.GroupBox3.Controls.Add(Me.PB_AI2_Color)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN7)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN6)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN5)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN4)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN3)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN2)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN1)
        Me.GroupBox3.Controls.Add(Me.CheckBox_AI_CH_EN0)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI7)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI6)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI5)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI4)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI3)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI2)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI1)
        Me.GroupBox3.Controls.Add(Me.Label_voltage_AI0)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI7_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI6_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI5_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI4_Value)
        Me.GroupBox3.Controls.Add(Me.Button_StopReadAI)
        Me.GroupBox3.Controls.Add(Me.CheckBox_ContinuousAI)
        Me.GroupBox3.Controls.Add(Me.Button_ReadAI)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI3_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI2_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI1_Value)
        Me.GroupBox3.Controls.Add(Me.TextBox_AI0_Value)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(434, 182)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Display Length:"
        '
        'NumericUpDown_AIBufferDepth
        '
        Me.NumericUpDown_AIBufferDepth.Increment = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_AIBufferDepth.Location = New System.Drawing.Point(26, 149)
        Me.NumericUpDown_AIBufferDepth.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.NumericUpDown_AIBufferDepth.Minimum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.NumericUpDown_AIBufferDepth.Name = "NumericUpDown_AIBufferDepth"
        Me.NumericUpDown_AIBufferDepth.Size = New System.Drawing.Size(77, 20)
        Me.NumericUpDown_AIBufferDepth.TabIndex = 72
        Me.NumericUpDown_AIBufferDepth.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        'PB_AI4_Color
        '
        Me.PB_AI4_Color.BackColor = System.Drawing.Color.Magenta
        Me.PB_AI4_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI4_Color.Location = New System.Drawing.Point(276, 28)
        Me.PB_AI4_Color.Name = "PB_AI4_Color"
        Me.PB_AI4_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI4_Color.TabIndex = 71
        Me.PB_AI4_Color.TabStop = False
        '
        'PB_AI5_Color
        '
        Me.PB_AI5_Color.BackColor = System.Drawing.Color.Orange
        Me.PB_AI5_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI5_Color.Location = New System.Drawing.Point(276, 54)
        Me.PB_AI5_Color.Name = "PB_AI5_Color"
        Me.PB_AI5_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI5_Color.TabIndex = 70
        Me.PB_AI5_Color.TabStop = False
        '
        'PB_AI6_Color
        '
        Me.PB_AI6_Color.BackColor = System.Drawing.Color.Turquoise
        Me.PB_AI6_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI6_Color.Location = New System.Drawing.Point(276, 80)
        Me.PB_AI6_Color.Name = "PB_AI6_Color"
        Me.PB_AI6_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI6_Color.TabIndex = 69
        Me.PB_AI6_Color.TabStop = False
        '
        'PB_AI7_Color
        '
        Me.PB_AI7_Color.BackColor = System.Drawing.Color.Pink
        Me.PB_AI7_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI7_Color.Location = New System.Drawing.Point(276, 106)
        Me.PB_AI7_Color.Name = "PB_AI7_Color"
        Me.PB_AI7_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI7_Color.TabIndex = 68
        Me.PB_AI7_Color.TabStop = False
        '
        'PB_AI3_Color
        '
        Me.PB_AI3_Color.BackColor = System.Drawing.Color.DodgerBlue
        Me.PB_AI3_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI3_Color.Location = New System.Drawing.Point(71, 106)
        Me.PB_AI3_Color.Name = "PB_AI3_Color"
        Me.PB_AI3_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI3_Color.TabIndex = 67
        Me.PB_AI3_Color.TabStop = False
        '
        'PB_AI0_Color
        '
        Me.PB_AI0_Color.BackColor = System.Drawing.Color.Yellow
        Me.PB_AI0_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI0_Color.Location = New System.Drawing.Point(71, 28)
        Me.PB_AI0_Color.Name = "PB_AI0_Color"
        Me.PB_AI0_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI0_Color.TabIndex = 66
        Me.PB_AI0_Color.TabStop = False
        '
        'PB_AI1_Color
        '
        Me.PB_AI1_Color.BackColor = System.Drawing.Color.Lime
        Me.PB_AI1_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI1_Color.Location = New System.Drawing.Point(71, 54)
        Me.PB_AI1_Color.Name = "PB_AI1_Color"
        Me.PB_AI1_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI1_Color.TabIndex = 65
        Me.PB_AI1_Color.TabStop = False
        '
        'PB_AI2_Color
        '
        Me.PB_AI2_Color.BackColor = System.Drawing.Color.Red
        Me.PB_AI2_Color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_AI2_Color.Location = New System.Drawing.Point(71, 79)
        Me.PB_AI2_Color.Name = "PB_AI2_Color"
        Me.PB_AI2_Color.Size = New System.Drawing.Size(18, 18)
        Me.PB_AI2_Color.TabIndex = 64
        Me.PB_AI2_Color.TabStop = False
        '
        'CheckBox_AI_CH_EN7
        '
        Me.CheckBox_AI_CH_EN7.AutoSize = True
        Me.CheckBox_AI_CH_EN7.Checked = True
        Me.CheckBox_AI_CH_EN7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN7.Location = New System.Drawing.Point(231, 106)
        Me.CheckBox_AI_CH_EN7.Name = "CheckBox_AI_CH_EN7"
        Me.CheckBox_AI_CH_EN7.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN7.TabIndex = 58
        Me.CheckBox_AI_CH_EN7.Text = "AI 7:"
        Me.CheckBox_AI_CH_EN7.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN6
        '
        Me.CheckBox_AI_CH_EN6.AutoSize = True
        Me.CheckBox_AI_CH_EN6.Checked = True
        Me.CheckBox_AI_CH_EN6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN6.Location = New System.Drawing.Point(231, 80)
        Me.CheckBox_AI_CH_EN6.Name = "CheckBox_AI_CH_EN6"
        Me.CheckBox_AI_CH_EN6.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN6.TabIndex = 57
        Me.CheckBox_AI_CH_EN6.Text = "AI 6:"
        Me.CheckBox_AI_CH_EN6.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN5
        '
        Me.CheckBox_AI_CH_EN5.AutoSize = True
        Me.CheckBox_AI_CH_EN5.Checked = True
        Me.CheckBox_AI_CH_EN5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN5.Location = New System.Drawing.Point(231, 54)
        Me.CheckBox_AI_CH_EN5.Name = "CheckBox_AI_CH_EN5"
        Me.CheckBox_AI_CH_EN5.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN5.TabIndex = 56
        Me.CheckBox_AI_CH_EN5.Text = "AI 5:"
        Me.CheckBox_AI_CH_EN5.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN4
        '
        Me.CheckBox_AI_CH_EN4.AutoSize = True
        Me.CheckBox_AI_CH_EN4.Checked = True
        Me.CheckBox_AI_CH_EN4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN4.Location = New System.Drawing.Point(231, 29)
        Me.CheckBox_AI_CH_EN4.Name = "CheckBox_AI_CH_EN4"
        Me.CheckBox_AI_CH_EN4.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN4.TabIndex = 55
        Me.CheckBox_AI_CH_EN4.Text = "AI 4:"
        Me.CheckBox_AI_CH_EN4.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN3
        '
        Me.CheckBox_AI_CH_EN3.AutoSize = True
        Me.CheckBox_AI_CH_EN3.Checked = True
        Me.CheckBox_AI_CH_EN3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN3.Location = New System.Drawing.Point(26, 106)
        Me.CheckBox_AI_CH_EN3.Name = "CheckBox_AI_CH_EN3"
        Me.CheckBox_AI_CH_EN3.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN3.TabIndex = 54
        Me.CheckBox_AI_CH_EN3.Text = "AI 3:"
        Me.CheckBox_AI_CH_EN3.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN2
        '
        Me.CheckBox_AI_CH_EN2.AutoSize = True
        Me.CheckBox_AI_CH_EN2.Checked = True
        Me.CheckBox_AI_CH_EN2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN2.Location = New System.Drawing.Point(26, 80)
        Me.CheckBox_AI_CH_EN2.Name = "CheckBox_AI_CH_EN2"
        Me.CheckBox_AI_CH_EN2.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN2.TabIndex = 53
        Me.CheckBox_AI_CH_EN2.Text = "AI 2:"
        Me.CheckBox_AI_CH_EN2.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN1
        '
        Me.CheckBox_AI_CH_EN1.AutoSize = True
        Me.CheckBox_AI_CH_EN1.Checked = True
        Me.CheckBox_AI_CH_EN1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN1.Location = New System.Drawing.Point(26, 54)
        Me.CheckBox_AI_CH_EN1.Name = "CheckBox_AI_CH_EN1"
        Me.CheckBox_AI_CH_EN1.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN1.TabIndex = 52
        Me.CheckBox_AI_CH_EN1.Text = "AI 1:"
        Me.CheckBox_AI_CH_EN1.UseVisualStyleBackColor = True
        '
        'CheckBox_AI_CH_EN0
        '
        Me.CheckBox_AI_CH_EN0.AutoSize = True
        Me.CheckBox_AI_CH_EN0.Checked = True
        Me.CheckBox_AI_CH_EN0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_AI_CH_EN0.Location = New System.Drawing.Point(26, 29)
        Me.CheckBox_AI_CH_EN0.Name = "CheckBox_AI_CH_EN0"
        Me.CheckBox_AI_CH_EN0.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_AI_CH_EN0.TabIndex = 51
        Me.CheckBox_AI_CH_EN0.Text = "AI 0:"
        Me.CheckBox_AI_CH_EN0.UseVisualStyleBackColor = True
        '
        'Label_voltage_AI7
        '
        Me.Label_voltage_AI7.AutoSize = True
        Me.Label_voltage_AI7.Location = New System.Drawing.Point(369, 107)
        Me.Label_voltage_AI7.Name = "Label_voltage_AI7"
        Me.Label_voltage_AI7.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI7.TabIndex = 50
        Me.Label_voltage_AI7.Text = "0 V"
        '
        'Label_voltage_AI6
        '
        Me.Label_voltage_AI6.AutoSize = True
        Me.Label_voltage_AI6.Location = New System.Drawing.Point(369, 81)
        Me.Label_voltage_AI6.Name = "Label_voltage_AI6"
        Me.Label_voltage_AI6.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI6.TabIndex = 49
        Me.Label_voltage_AI6.Text = "0 V"
        '
        'Label_voltage_AI5
        '
        Me.Label_voltage_AI5.AutoSize = True
        Me.Label_voltage_AI5.Location = New System.Drawing.Point(369, 55)
        Me.Label_voltage_AI5.Name = "Label_voltage_AI5"
        Me.Label_voltage_AI5.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI5.TabIndex = 48
        Me.Label_voltage_AI5.Text = "0 V"
        '
        'Label_voltage_AI4
        '
        Me.Label_voltage_AI4.AutoSize = True
        Me.Label_voltage_AI4.Location = New System.Drawing.Point(369, 29)
        Me.Label_voltage_AI4.Name = "Label_voltage_AI4"
        Me.Label_voltage_AI4.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI4.TabIndex = 47
        Me.Label_voltage_AI4.Text = "0 V"
        '
        'Label_voltage_AI3
        '
        Me.Label_voltage_AI3.AutoSize = True
        Me.Label_voltage_AI3.Location = New System.Drawing.Point(164, 109)
        Me.Label_voltage_AI3.Name = "Label_voltage_AI3"
        Me.Label_voltage_AI3.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI3.TabIndex = 46
        Me.Label_voltage_AI3.Text = "0 V"
        '
        'Label_voltage_AI2
        '
        Me.Label_voltage_AI2.AutoSize = True
        Me.Label_voltage_AI2.Location = New System.Drawing.Point(164, 81)
        Me.Label_voltage_AI2.Name = "Label_voltage_AI2"
        Me.Label_voltage_AI2.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI2.TabIndex = 45
        Me.Label_voltage_AI2.Text = "0 V"
        '
        'Label_voltage_AI1
        '
        Me.Label_voltage_AI1.AutoSize = True
        Me.Label_voltage_AI1.Location = New System.Drawing.Point(164, 55)
        Me.Label_voltage_AI1.Name = "Label_voltage_AI1"
        Me.Label_voltage_AI1.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI1.TabIndex = 44
        Me.Label_voltage_AI1.Text = "0 V"
        '
        'Label_voltage_AI0
        '
        Me.Label_voltage_AI0.AutoSize = True
        Me.Label_voltage_AI0.Location = New System.Drawing.Point(164, 29)
        Me.Label_voltage_AI0.Name = "Label_voltage_AI0"
        Me.Label_voltage_AI0.Size = New System.Drawing.Size(23, 13)
        Me.Label_voltage_AI0.TabIndex = 43
        Me.Label_voltage_AI0.Text = "0 V"
        '
        'TextBox_AI7_Value
        '
        Me.TextBox_AI7_Value.Location = New System.Drawing.Point(300, 104)
        Me.TextBox_AI7_Value.Name = "TextBox_AI7_Value"
        Me.TextBox_AI7_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI7_Value.TabIndex = 42
        '
        'TextBox_AI6_Value
        '
        Me.TextBox_AI6_Value.Location = New System.Drawing.Point(300, 78)
        Me.TextBox_AI6_Value.Name = "TextBox_AI6_Value"
        Me.TextBox_AI6_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI6_Value.TabIndex = 40
        '
        'TextBox_AI5_Value
        '
        Me.TextBox_AI5_Value.Location = New System.Drawing.Point(300, 52)
        Me.TextBox_AI5_Value.Name = "TextBox_AI5_Value"
        Me.TextBox_AI5_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI5_Value.TabIndex = 38
        '
        'TextBox_AI4_Value
        '
        Me.TextBox_AI4_Value.Location = New System.Drawing.Point(300, 26)
        Me.TextBox_AI4_Value.Name = "TextBox_AI4_Value"
        Me.TextBox_AI4_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI4_Value.TabIndex = 36
        '
        'Button_StopReadAI
        '
        Me.Button_StopReadAI.Enabled = False
        Me.Button_StopReadAI.Location = New System.Drawing.Point(326, 144)
        Me.Button_StopReadAI.Name = "Button_StopReadAI"
        Me.Button_StopReadAI.Size = New System.Drawing.Size(70, 26)
        Me.Button_StopReadAI.TabIndex = 34
        Me.Button_StopReadAI.Text = "Stop"
        Me.Button_StopReadAI.UseVisualStyleBackColor = True
        '
        'CheckBox_ContinuousAI
        '
        Me.CheckBox_ContinuousAI.AutoSize = True
        Me.CheckBox_ContinuousAI.Location = New System.Drawing.Point(155, 149)
        Me.CheckBox_ContinuousAI.Name = "CheckBox_ContinuousAI"
        Me.CheckBox_ContinuousAI.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox_ContinuousAI.TabIndex = 33
        Me.CheckBox_ContinuousAI.Text = "Continuous"
        Me.CheckBox_ContinuousAI.UseVisualStyleBackColor = True
        '
        'Button_ReadAI
        '
        Me.Button_ReadAI.Location = New System.Drawing.Point(240, 144)
        Me.Button_ReadAI.Name = "Button_ReadAI"
        Me.Button_ReadAI.Size = New System.Drawing.Size(70, 26)
        Me.Button_ReadAI.TabIndex = 32
        Me.Button_ReadAI.Text = "Update"
        Me.Button_ReadAI.UseVisualStyleBackColor = True
        '
        'TextBox_AI3_Value
        '
        Me.TextBox_AI3_Value.Location = New System.Drawing.Point(95, 104)
        Me.TextBox_AI3_Value.Name = "TextBox_AI3_Value"
        Me.TextBox_AI3_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI3_Value.TabIndex = 31
        '
        'TextBox_AI2_Value
        '
        Me.TextBox_AI2_Value.Location = New System.Drawing.Point(95, 78)
        Me.TextBox_AI2_Value.Name = "TextBox_AI2_Value"
        Me.TextBox_AI2_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI2_Value.TabIndex = 29
        '
        'TextBox_AI1_Value
        '
        Me.TextBox_AI1_Value.Location = New System.Drawing.Point(95, 52)
        Me.TextBox_AI1_Value.Name = "TextBox_AI1_Value"
        Me.TextBox_AI1_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI1_Value.TabIndex = 27
        '
        'TextBox_AI0_Value
        '
        Me.TextBox_AI0_Value.Location = New System.Drawing.Point(95, 26)
        Me.TextBox_AI0_Value.Name = "TextBox_AI0_Value"
        Me.TextBox_AI0_Value.Size = New System.Drawing.Size(60, 20)
        Me.TextBox_AI0_Value.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Port:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.TextBox_CommandHistory)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TextBox_Command)
        Me.GroupBox4.Controls.Add(Me.TextBox_Answer)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.COMPortsList)
        Me.GroupBox4.Controls.Add(Me.Button_OpenDevice)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(171, 229)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        '
        'TextBox_CommandHistory
        '
        Me.TextBox_CommandHistory.Location = New System.Drawing.Point(9, 92)
        Me.TextBox_CommandHistory.Multiline = True
        Me.TextBox_CommandHistory.Name = "TextBox_CommandHistory"
        Me.TextBox_CommandHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_CommandHistory.Size = New System.Drawing.Size(155, 68)
        Me.TextBox_CommandHistory.TabIndex = 27
        '
        'GroupBox_AWG
        '
        Me.GroupBox_AWG.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox_AWG.Controls.Add(Me.CheckBox_FreqOwn)
        Me.GroupBox_AWG.Controls.Add(Me.Label18)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_TriggerWidth)
        Me.GroupBox_AWG.Controls.Add(Me.Label15)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_TriggerDelay)
        Me.GroupBox_AWG.Controls.Add(Me.CheckBox_Display)
        Me.GroupBox_AWG.Controls.Add(Me.Button_WFMInvert)
        Me.GroupBox_AWG.Controls.Add(Me.PB_ChannelColor)
        Me.GroupBox_AWG.Controls.Add(Me.Button_ReadWFM)
        Me.GroupBox_AWG.Controls.Add(Me.Label32)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_TrigCount)
        Me.GroupBox_AWG.Controls.Add(Me.Label42)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_Dutycycle)
        Me.GroupBox_AWG.Controls.Add(Me.ComboBox_WFMType)
        Me.GroupBox_AWG.Controls.Add(Me.Label41)
        Me.GroupBox_AWG.Controls.Add(Me.ComboBox_WFMChannel)
        Me.GroupBox_AWG.Controls.Add(Me.Button_WriteWFM)
        Me.GroupBox_AWG.Controls.Add(Me.CheckBox_WfmEnable)
        Me.GroupBox_AWG.Controls.Add(Me.Button_SaveWFM)
        Me.GroupBox_AWG.Controls.Add(Me.Label34)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_WFMPhase)
        Me.GroupBox_AWG.Controls.Add(Me.Label39)
        Me.GroupBox_AWG.Controls.Add(Me.Label33)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_WFMAmplitude)
        Me.GroupBox_AWG.Controls.Add(Me.Label31)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_WFMOffset)
        Me.GroupBox_AWG.Controls.Add(Me.Label5)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_WFMFreqIncrement)
        Me.GroupBox_AWG.Controls.Add(Me.NumericUpDown_WFMFrequency)
        Me.GroupBox_AWG.Controls.Add(Me.Label3)
        Me.GroupBox_AWG.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_AWG.Name = "GroupBox_AWG"
        Me.GroupBox_AWG.Size = New System.Drawing.Size(434, 182)
        Me.GroupBox_AWG.TabIndex = 28
        Me.GroupBox_AWG.TabStop = False
        '
        'CheckBox_FreqOwn
        '
        Me.CheckBox_FreqOwn.AutoSize = True
        Me.CheckBox_FreqOwn.Location = New System.Drawing.Point(372, 49)
        Me.CheckBox_FreqOwn.Name = "CheckBox_FreqOwn"
        Me.CheckBox_FreqOwn.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox_FreqOwn.TabIndex = 71
        Me.CheckBox_FreqOwn.Text = "Own"
        Me.CheckBox_FreqOwn.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(170, 100)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(59, 13)
        Me.Label18.TabIndex = 69
        Me.Label18.Text = "Trig Width:"
        '
        'NumericUpDown_TriggerWidth
        '
        Me.NumericUpDown_TriggerWidth.Location = New System.Drawing.Point(255, 98)
        Me.NumericUpDown_TriggerWidth.Name = "NumericUpDown_TriggerWidth"
        Me.NumericUpDown_TriggerWidth.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown_TriggerWidth.TabIndex = 68
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(170, 127)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 13)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Trig Delay:"
        '
        'NumericUpDown_TriggerDelay
        '
        Me.NumericUpDown_TriggerDelay.Location = New System.Drawing.Point(255, 124)
        Me.NumericUpDown_TriggerDelay.Name = "NumericUpDown_TriggerDelay"
        Me.NumericUpDown_TriggerDelay.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown_TriggerDelay.TabIndex = 66
        '
        'CheckBox_Display
        '
        Me.CheckBox_Display.AutoSize = True
        Me.CheckBox_Display.Checked = True
        Me.CheckBox_Display.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Display.Location = New System.Drawing.Point(173, 24)
        Me.CheckBox_Display.Name = "CheckBox_Display"
        Me.CheckBox_Display.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox_Display.TabIndex = 65
        Me.CheckBox_Display.Text = "Display"
        Me.CheckBox_Display.UseVisualStyleBackColor = True
        '
        'Button_WFMInvert
        '
        Me.Button_WFMInvert.Location = New System.Drawing.Point(333, 19)
        Me.Button_WFMInvert.Name = "Button_WFMInvert"
        Me.Button_WFMInvert.Size = New System.Drawing.Size(80, 24)
        Me.Button_WFMInvert.TabIndex = 64
        Me.Button_WFMInvert.Text = "Invert Output"
        Me.Button_WFMInvert.UseVisualStyleBackColor = True
        '
        'PB_ChannelColor
        '
        Me.PB_ChannelColor.BackColor = System.Drawing.Color.White
        Me.PB_ChannelColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB_ChannelColor.Location = New System.Drawing.Point(72, 21)
        Me.PB_ChannelColor.Name = "PB_ChannelColor"
        Me.PB_ChannelColor.Size = New System.Drawing.Size(18, 18)
        Me.PB_ChannelColor.TabIndex = 63
        Me.PB_ChannelColor.TabStop = False
        '
        'Button_ReadWFM
        '
        Me.Button_ReadWFM.Location = New System.Drawing.Point(333, 94)
        Me.Button_ReadWFM.Name = "Button_ReadWFM"
        Me.Button_ReadWFM.Size = New System.Drawing.Size(80, 24)
        Me.Button_ReadWFM.TabIndex = 60
        Me.Button_ReadWFM.Text = "Read WFM"
        Me.Button_ReadWFM.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(170, 153)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 13)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = "Trig Count:"
        '
        'NumericUpDown_TrigCount
        '
        Me.NumericUpDown_TrigCount.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_TrigCount.Location = New System.Drawing.Point(255, 150)
        Me.NumericUpDown_TrigCount.Maximum = New Decimal(New Integer() {4094, 0, 0, 0})
        Me.NumericUpDown_TrigCount.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown_TrigCount.Name = "NumericUpDown_TrigCount"
        Me.NumericUpDown_TrigCount.Size = New System.Drawing.Size(69, 20)
        Me.NumericUpDown_TrigCount.TabIndex = 58
        Me.NumericUpDown_TrigCount.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(15, 152)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 13)
        Me.Label42.TabIndex = 56
        Me.Label42.Text = "Duty Cycle (%):"
        '
        'NumericUpDown_Dutycycle
        '
        Me.NumericUpDown_Dutycycle.DecimalPlaces = 1
        Me.NumericUpDown_Dutycycle.Location = New System.Drawing.Point(95, 151)
        Me.NumericUpDown_Dutycycle.Name = "NumericUpDown_Dutycycle"
        Me.NumericUpDown_Dutycycle.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_Dutycycle.TabIndex = 55
        Me.NumericUpDown_Dutycycle.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ComboBox_WFMType
        '
        Me.ComboBox_WFMType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_WFMType.FormattingEnabled = True
        Me.ComboBox_WFMType.Items.AddRange(New Object() {"Sine", "Square", "Triangle", "Custom..."})
        Me.ComboBox_WFMType.Location = New System.Drawing.Point(95, 46)
        Me.ComboBox_WFMType.Name = "ComboBox_WFMType"
        Me.ComboBox_WFMType.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox_WFMType.TabIndex = 54
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(15, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(49, 13)
        Me.Label41.TabIndex = 52
        Me.Label41.Text = "Channel:"
        '
        'ComboBox_WFMChannel
        '
        Me.ComboBox_WFMChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_WFMChannel.FormattingEnabled = True
        Me.ComboBox_WFMChannel.Location = New System.Drawing.Point(95, 19)
        Me.ComboBox_WFMChannel.Name = "ComboBox_WFMChannel"
        Me.ComboBox_WFMChannel.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox_WFMChannel.TabIndex = 51
        '
        'Button_WriteWFM
        '
        Me.Button_WriteWFM.Location = New System.Drawing.Point(333, 120)
        Me.Button_WriteWFM.Name = "Button_WriteWFM"
        Me.Button_WriteWFM.Size = New System.Drawing.Size(80, 24)
        Me.Button_WriteWFM.TabIndex = 45
        Me.Button_WriteWFM.Text = "Write WFM"
        Me.Button_WriteWFM.UseVisualStyleBackColor = True
        '
        'CheckBox_WfmEnable
        '
        Me.CheckBox_WfmEnable.AutoSize = True
        Me.CheckBox_WfmEnable.Location = New System.Drawing.Point(239, 24)
        Me.CheckBox_WfmEnable.Name = "CheckBox_WfmEnable"
        Me.CheckBox_WfmEnable.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox_WfmEnable.TabIndex = 44
        Me.CheckBox_WfmEnable.Text = "Enable"
        Me.CheckBox_WfmEnable.UseVisualStyleBackColor = True
        '
        'Button_SaveWFM
        '
        Me.Button_SaveWFM.Location = New System.Drawing.Point(333, 146)
        Me.Button_SaveWFM.Name = "Button_SaveWFM"
        Me.Button_SaveWFM.Size = New System.Drawing.Size(80, 24)
        Me.Button_SaveWFM.TabIndex = 43
        Me.Button_SaveWFM.Text = "Save WFM"
        Me.Button_SaveWFM.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 127)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 13)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Phase (deg.):"
        '
        'NumericUpDown_WFMPhase
        '
        Me.NumericUpDown_WFMPhase.DecimalPlaces = 3
        Me.NumericUpDown_WFMPhase.Location = New System.Drawing.Point(95, 125)
        Me.NumericUpDown_WFMPhase.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.NumericUpDown_WFMPhase.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.NumericUpDown_WFMPhase.Name = "NumericUpDown_WFMPhase"
        Me.NumericUpDown_WFMPhase.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_WFMPhase.TabIndex = 38
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(15, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 13)
        Me.Label39.TabIndex = 37
        Me.Label39.Text = "WFM Type:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(15, 101)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(54, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Offset (V):"
        '
        'NumericUpDown_WFMAmplitude
        '
        Me.NumericUpDown_WFMAmplitude.DecimalPlaces = 3
        Me.NumericUpDown_WFMAmplitude.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown_WFMAmplitude.Location = New System.Drawing.Point(95, 73)
        Me.NumericUpDown_WFMAmplitude.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown_WFMAmplitude.Name = "NumericUpDown_WFMAmplitude"
        Me.NumericUpDown_WFMAmplitude.Size = New System.Drawing.Size(60, 20)
        Me.NumericUpDown_WFMAmplitude.TabIndex = 23
        Me.NumericUpDown_WFMAmplitude.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(15, 75)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(72, 13)
        Me.Label31.TabIndex = 22
        Me.Label31.Text = "Amplitude (V):"
        '
        'Timer_CheckCOM
        '
        Me.Timer_CheckCOM.Enabled = True
        Me.Timer_CheckCOM.Interval = 1000
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel_Label1, Me.ToolStripStatusLabel_DeviceConnection, Me.ToolStripStatus_WfmPoints, Me.ToolStripStatusLabel1, Me.ProgressBar_WFM})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 550)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(650, 22)
        Me.StatusStrip.SizingGrip = False
        Me.StatusStrip.TabIndex = 32
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel_Label1
        '
        Me.ToolStripStatusLabel_Label1.Name = "ToolStripStatusLabel_Label1"
        Me.ToolStripStatusLabel_Label1.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel_Label1.Text = "Status:"
        '
        'ToolStripStatusLabel_DeviceConnection
        '
        Me.ToolStripStatusLabel_DeviceConnection.Name = "ToolStripStatusLabel_DeviceConnection"
        Me.ToolStripStatusLabel_DeviceConnection.Size = New System.Drawing.Size(405, 17)
        Me.ToolStripStatusLabel_DeviceConnection.Spring = True
        Me.ToolStripStatusLabel_DeviceConnection.Text = "No AWG connected"
        Me.ToolStripStatusLabel_DeviceConnection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatus_WfmPoints
        '
        Me.ToolStripStatus_WfmPoints.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatus_WfmPoints.Name = "ToolStripStatus_WfmPoints"
        Me.ToolStripStatus_WfmPoints.Size = New System.Drawing.Size(0, 17)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel1.Text = "Progress:"
        '
        'ProgressBar_WFM
        '
        Me.ProgressBar_WFM.Name = "ProgressBar_WFM"
        Me.ProgressBar_WFM.Size = New System.Drawing.Size(100, 16)
        '
        'MainTabControl
        '
        Me.MainTabControl.Controls.Add(Me.TabPage3)
        Me.MainTabControl.Controls.Add(Me.TabPage4)
        Me.MainTabControl.Controls.Add(Me.TabPage5)
        Me.MainTabControl.Controls.Add(Me.TabPage6)
        Me.MainTabControl.Controls.Add(Me.TabPage1)
        Me.MainTabControl.Location = New System.Drawing.Point(185, 8)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(454, 221)
        Me.MainTabControl.TabIndex = 34
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox_AWG)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(446, 195)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Waveform Generation"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(446, 195)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Analog Input"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(446, 195)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Digital IO"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(446, 195)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Analog Output"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(446, 195)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "Self Test"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.GroupBox6.Controls.Add(Me.Button_Signal)
        Me.GroupBox6.Controls.Add(Me.Button_About)
        Me.GroupBox6.Controls.Add(Me.TextBox_AWGSN)
        Me.GroupBox6.Controls.Add(Me.Button_TestAWG)
        Me.GroupBox6.Controls.Add(Me.TextBox_TestFreq)
        Me.GroupBox6.Controls.Add(Me.Button_StopTest)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(434, 179)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        '
        'Label_X0
        '
        Me.Label_X0.Location = New System.Drawing.Point(29, 533)
        Me.Label_X0.Name = "Label_X0"
        Me.Label_X0.Size = New System.Drawing.Size(63, 13)
        Me.Label_X0.TabIndex = 36
        Me.Label_X0.Text = "0"
        '
        'Label_X1
        '
        Me.Label_X1.Location = New System.Drawing.Point(553, 533)
        Me.Label_X1.Name = "Label_X1"
        Me.Label_X1.Size = New System.Drawing.Size(86, 13)
        Me.Label_X1.TabIndex = 37
        Me.Label_X1.Text = "0"
        Me.Label_X1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Y0
        '
        Me.Label_Y0.Location = New System.Drawing.Point(0, 517)
        Me.Label_Y0.Name = "Label_Y0"
        Me.Label_Y0.Size = New System.Drawing.Size(30, 13)
        Me.Label_Y0.TabIndex = 38
        Me.Label_Y0.Text = "0"
        Me.Label_Y0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_XCaption
        '
        Me.Label_XCaption.AutoSize = True
        Me.Label_XCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_XCaption.Location = New System.Drawing.Point(264, 533)
        Me.Label_XCaption.Name = "Label_XCaption"
        Me.Label_XCaption.Size = New System.Drawing.Size(68, 13)
        Me.Label_XCaption.TabIndex = 40
        Me.Label_XCaption.Text = "Time (Sec)"
        '
        'Label_Y1
        '
        Me.Label_Y1.Location = New System.Drawing.Point(0, 234)
        Me.Label_Y1.Name = "Label_Y1"
        Me.Label_Y1.Size = New System.Drawing.Size(30, 13)
        Me.Label_Y1.TabIndex = 41
        Me.Label_Y1.Text = "0"
        Me.Label_Y1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer_Signal
        '
        Me.Timer_Signal.Interval = 250
        '
        'MainDisplay
        '
        Me.MainDisplay.BackColor = System.Drawing.Color.Black
        Me.MainDisplay.IsRequired = False
        Me.MainDisplay.Location = New System.Drawing.Point(27, 234)
        Me.MainDisplay.Name = "MainDisplay"
        Me.MainDisplay.Size = New System.Drawing.Size(611, 296)
        Me.MainDisplay.TabIndex = 35
        Me.MainDisplay.TabStop = False
        '
        'AWGControlPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 572)
        Me.Controls.Add(Me.MainDisplay)
        Me.Controls.Add(Me.Label_Y1)
        Me.Controls.Add(Me.Label_XCaption)
        Me.Controls.Add(Me.Label_Y0)
        Me.Controls.Add(Me.Label_X1)
        Me.Controls.Add(Me.Label_X0)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "AWGControlPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Multifunction Arbitrary Waveform Generator"
        CType(Me.NumericUpDown_WFMFrequency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WFMFreqIncrement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WFMOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NumericUpDown_AO_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_AO_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_AO_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_AO_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.NumericUpDown_DIOByte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIOBufferDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_DIO0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown_AIBufferDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI4_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI5_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI6_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI7_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI3_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI0_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI1_Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_AI2_Color, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox_AWG.ResumeLayout(False)
        Me.GroupBox_AWG.PerformLayout()
        CType(Me.NumericUpDown_TriggerWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_TriggerDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_ChannelColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_TrigCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Dutycycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WFMPhase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_WFMAmplitude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.MainDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

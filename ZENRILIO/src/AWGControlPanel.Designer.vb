<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AWGControlPanel
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SerialPort_AWG As System.IO.Ports.SerialPort
    Friend WithEvents TextBox_Command As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Answer As System.Windows.Forms.TextBox
    Friend WithEvents Button_OpenDevice As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_WFMFrequency As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_WFMFreqIncrement As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents COMPortsList As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown_WFMOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_AO_0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_AO_1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_AO_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_AO_2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox_AI3_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI2_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI1_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI0_Value As System.Windows.Forms.TextBox
    Friend WithEvents Button_ReadAI As System.Windows.Forms.Button
    Friend WithEvents CheckBox_ContinuousAI As System.Windows.Forms.CheckBox
    Friend WithEvents Button_StopReadAI As System.Windows.Forms.Button
    Friend WithEvents TextBox_AI7_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI6_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI5_Value As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AI4_Value As System.Windows.Forms.TextBox
    Friend WithEvents Label_voltage_AI7 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI6 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI5 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI4 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI3 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI2 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI1 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AI0 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO7_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO6_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO5_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO4_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO3_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO2_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO1_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_DIO0_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Stop_DIO As System.Windows.Forms.Button
    Friend WithEvents CheckBox_ContinuousDIO As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Update_DIO As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AO3 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AO2 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AO1 As System.Windows.Forms.Label
    Friend WithEvents Label_voltage_AO0 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_DIO7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DIO0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox_AWG As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown_WFMAmplitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_WFMPhase As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_SaveWFM As System.Windows.Forms.Button
    Friend WithEvents CheckBox_WfmEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Button_WriteWFM As System.Windows.Forms.Button
    Friend WithEvents ComboBox_WFMChannel As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_WFMType As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_Dutycycle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Timer_CheckCOM As System.Windows.Forms.Timer
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel_Label1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel_DeviceConnection As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_TrigCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button_ReadWFM As System.Windows.Forms.Button
    Friend WithEvents ToolStripStatus_WfmPoints As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PB_ChannelColor As System.Windows.Forms.PictureBox
    Friend WithEvents Button_WFMInvert As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Display As System.Windows.Forms.CheckBox
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox_AI_CH_EN7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_AI_CH_EN0 As System.Windows.Forms.CheckBox
    Friend WithEvents PB_AI4_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI5_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI6_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI7_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI3_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI0_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI1_Color As System.Windows.Forms.PictureBox
    Friend WithEvents PB_AI2_Color As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_Redraw As System.Windows.Forms.Timer
    Friend WithEvents NumericUpDown_AIBufferDepth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_X0 As System.Windows.Forms.Label
    Friend WithEvents Label_X1 As System.Windows.Forms.Label
    Friend WithEvents Label_Y0 As System.Windows.Forms.Label
    Friend WithEvents Label_XCaption As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Y1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_DIOBufferDepth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MainDisplay As IxmeVia.IxmeVia
    Friend WithEvents TextBox_CommandHistory As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_DIOByte As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_DIOByte_DIR As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDown_DIOByte As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button_About As System.Windows.Forms.Button
    Friend WithEvents Button_TestAWG As System.Windows.Forms.Button
    Friend WithEvents Button_StopTest As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox_TestFreq As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_AWGSN As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Timer_Signal As System.Windows.Forms.Timer
    Friend WithEvents Button_Signal As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_TriggerDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown_TriggerWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ProgressBar_WFM As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents CheckBox_FreqOwn As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
End Class

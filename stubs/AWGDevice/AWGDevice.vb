' Stands in for the AWG 2300 unit: a device that can't be had here. It answers the panel's
' commands on a serial line (one end of a pseudo-terminal pair, whose path is the first argument),
' one reply line ending in "\n" for every command line, and prints each command and its reply.
Imports System.Globalization
Imports System.IO

Module AWGDevice

    Const ChannelCount As Integer = 4
    Const SerialNumber As Integer = 230001

    ' Per channel: enable, type, amplitude, offset, phase, duty cycle (0 to 1), frequency.
    ReadOnly Enable(ChannelCount - 1) As Integer
    ReadOnly WaveType(ChannelCount - 1) As Integer
    ReadOnly Amplitude(ChannelCount - 1) As Double
    ReadOnly Offset(ChannelCount - 1) As Double
    ReadOnly Phase(ChannelCount - 1) As Double
    ReadOnly DutyCycle(ChannelCount - 1) As Double
    ReadOnly Frequency(ChannelCount - 1) As Double
    Dim TriggerCount As Integer = 64
    Dim TriggerDelay As Integer = 0
    Dim TriggerWidth As Integer = 50
    Dim FrequencyOwn As Integer = 0
    ' Channel c owns the samples 4096 * c to 4096 * c + 4095.
    ReadOnly Samples(4096 * ChannelCount - 1) As Integer
    ReadOnly AnalogOut(3) As Integer
    Dim DigitalLines As Integer = 0

    Sub Main(ByVal args() As String)
        For ch As Integer = 0 To ChannelCount - 1
            Enable(ch) = 1
            Amplitude(ch) = 1
            DutyCycle(ch) = 0.5
            Frequency(ch) = 1000
        Next
        Using reader As New StreamReader(New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite)),
              writer As New StreamWriter(New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite))
            writer.NewLine = vbLf
            writer.AutoFlush = True
            Do
                Dim command As String = reader.ReadLine()
                If command Is Nothing Then Exit Do
                command = command.Trim()
                If command = "" Then Continue Do
                Dim reply As String = Answer(command)
                Console.WriteLine("> " & command)
                Console.WriteLine("< " & reply)
                writer.WriteLine(reply)
            Loop
        End Using
    End Sub

    Function Text(ByVal value As Double) As String
        Return value.ToString(CultureInfo.InvariantCulture)
    End Function

    Function Answer(ByVal command As String) As String
        Dim part() As String = command.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim n(part.Length - 1) As Double
        Try
            For i As Integer = 1 To part.Length - 1
                n(i) = Double.Parse(part(i), CultureInfo.InvariantCulture)
            Next
            Dim ch As Integer = If(part.Length > 1, CInt(n(1)), 0)
            Select Case part(0)
                Case "mdnm?" : Return "AWG2300"
                Case "wfmchnum?" : Return ChannelCount.ToString()
                Case "fwver?" : Return "1.0"
                Case "sn?" : Return SerialNumber.ToString()
                Case "wfmprm?"
                    Return String.Join(" ", Enable(ch).ToString(), WaveType(ch).ToString(), Text(Amplitude(ch)),
                                       Text(Offset(ch)), Text(Phase(ch)), Text(DutyCycle(ch)), Text(Frequency(ch)),
                                       TriggerCount.ToString())
                Case "freqown?" : Return FrequencyOwn.ToString()
                Case "wfmdata?"
                    Dim values(7) As String
                    For i As Integer = 0 To 7
                        values(i) = Samples(ch + i).ToString()
                    Next
                    Return String.Join(" ", values)
                Case "ao?" : Return AnalogOut(ch).ToString()
                Case "ai?"
                    ' Analog input n reads analog output n mod 4, wired back: 10 bits for 0 to 3.3 V.
                    Dim volts As Double = AnalogOut(ch Mod 4) / 4095.0 * 4.096
                    Return Math.Min(1023, CInt(Math.Floor(volts / 3.3 * 1024))).ToString()
                Case "di?" : Return ((DigitalLines >> ch) And 1).ToString()
                Case "dibyte?" : Return DigitalLines.ToString()
                Case "wfmon=" : Enable(ch) = CInt(n(2))
                Case "wfmtype=" : WaveType(ch) = CInt(n(2))
                Case "wfmamp=" : Amplitude(ch) = n(2)
                Case "wfmoffset=" : Offset(ch) = n(2)
                Case "wfmphase=" : Phase(ch) = n(2)
                Case "wfmdutycycle=" : DutyCycle(ch) = n(2)
                Case "wfmfreq="
                    For i As Integer = 0 To ChannelCount - 1
                        Frequency(i) = n(1)
                    Next
                Case "wfmfreqown=" : Frequency(ch) = n(2)
                Case "wfmtrgcnt=" : TriggerCount = CInt(n(1))
                Case "trigdelay=" : TriggerDelay = CInt(n(1))
                Case "trigwidth=" : TriggerWidth = CInt(n(1))
                Case "freqown=" : FrequencyOwn = CInt(n(1))
                Case "wfminv=", "wfmupdate="
                    If ch < 0 Or ch >= ChannelCount Then Return "ERR"
                Case "wfmsave"
                Case "wfmdata="
                    For i As Integer = 0 To 7
                        Samples(ch + i) = CInt(n(i + 2))
                    Next
                Case "ao=" : AnalogOut(ch) = CInt(n(2))
                Case "do="
                    DigitalLines = (DigitalLines And Not (1 << ch)) Or ((CInt(n(2)) And 1) << ch)
                Case "dobyte=" : DigitalLines = CInt(n(1)) And 255
                Case Else : Return "ERR"
            End Select
            Return "OK"
        Catch ex As Exception
            Return "ERR"
        End Try
    End Function

End Module

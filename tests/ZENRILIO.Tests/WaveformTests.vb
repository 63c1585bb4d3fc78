Imports System.IO

''' <summary>
''' Channel c's samples live at unit addresses from c × 4096, which the write and read tests below
''' rely on.
''' </summary>
Public Class WaveformTests

    ''' <summary>
    ''' Sets the unit up through the command line, then clears the panel's history.
    ''' </summary>
    Private Shared Sub Type(ByVal form As ZENRILIO.AWGControlPanel, ByVal ParamArray commands() As String)
        For Each command As String In commands
            Panel.TypeCommand(form, command)
        Next
        ' Clearing after setup leaves only the commands the form sends afterwards for Panel.Sent
        ' to check.
        form.TextBox_CommandHistory.Clear()
    End Sub

    <Fact>
    Sub ChoosingAChannelReadsItsSettingsWithoutEchoingThem()
        Panel.WithUnit(
            Sub(form)
                Type(form, "wfmon= 2 0", "wfmtype= 2 2", "wfmamp= 2 2.5", "wfmoffset= 2 -1", "wfmphase= 2 90",
                     "wfmdutycycle= 2 0.25", "wfmfreqown= 2 1234.5", "wfmtrgcnt= 100", "freqown= 1")
                ' Choosing CH C reads its settings back; filling the controls from the reply must
                ' not send set commands, so only the two queries appear.
                form.ComboBox_WFMChannel.SelectedIndex = 2

                Assert.Equal({"wfmprm? 2", "freqown?"}, Panel.Sent(form))
                Assert.False(form.CheckBox_WfmEnable.Checked)
                Assert.Equal(2, form.ComboBox_WFMType.SelectedIndex)
                Assert.Equal(2.5D, form.NumericUpDown_WFMAmplitude.Value)
                Assert.Equal(-1D, form.NumericUpDown_WFMOffset.Value)
                Assert.Equal(90D, form.NumericUpDown_WFMPhase.Value)
                ' The unit's duty cycle of 0.25 shows as 25 percent.
                Assert.Equal(25D, form.NumericUpDown_Dutycycle.Value)
                Assert.Equal(1234.5D, form.NumericUpDown_WFMFrequency.Value)
                Assert.Equal(100D, form.NumericUpDown_TrigCount.Value)
                Assert.True(form.CheckBox_FreqOwn.Checked)
            End Sub)
    End Sub

    <Fact>
    Sub EachSettingChangedGoesToTheUnit()
        Panel.WithUnit(
            Sub(form)
                Type(form, "wfmon= 1 1", "wfmtype= 1 0", "wfmamp= 1 1", "wfmoffset= 1 0", "wfmphase= 1 0",
                     "wfmdutycycle= 1 0.5", "wfmtrgcnt= 64", "freqown= 0")
                ' Selecting channel 1 reads its settings in, and those queries are cleared so only
                ' the changes below are checked.
                form.ComboBox_WFMChannel.SelectedIndex = 1
                form.TextBox_CommandHistory.Clear()

                form.ComboBox_WFMType.SelectedIndex = 2
                form.NumericUpDown_WFMFrequency.Value = 2000
                form.CheckBox_FreqOwn.Checked = True
                form.NumericUpDown_WFMFrequency.Value = 3000
                form.NumericUpDown_WFMAmplitude.Value = 2.5D
                form.NumericUpDown_WFMOffset.Value = 0.5D
                form.NumericUpDown_WFMPhase.Value = 45
                form.NumericUpDown_Dutycycle.Value = 30
                form.CheckBox_WfmEnable.Checked = False
                form.NumericUpDown_TrigCount.Value = 100
                form.NumericUpDown_TriggerDelay.Value = 7
                form.NumericUpDown_TriggerWidth.Value = 9

                ' With freqown off, frequency goes out as the shared wfmfreq with no channel;
                ' checking FreqOwn sends freqown= 1 and rereads the channel, after which frequency
                ' goes out per channel as wfmfreqown. Values carry three decimals, the duty cycle
                ' goes as a fraction (30 becomes 0.300), and the trigger settings carry no
                ' channel.
                Assert.Equal({"wfmtype= 1 2", "wfmfreq= 2000.000", "freqown= 1", "wfmprm? 1", "freqown?",
                              "wfmfreqown= 1 3000.000", "wfmamp= 1 2.500", "wfmoffset= 1 0.500", "wfmphase= 1 45.000",
                              "wfmdutycycle= 1 0.300", "wfmon= 1 0", "wfmtrgcnt= 100", "trigdelay= 7", "trigwidth= 9"},
                             Panel.Sent(form))
                Panel.TypeCommand(form, "wfmprm? 1")
                ' The reply lists on, type, amplitude, offset, phase, duty, frequency and trigger
                ' count, each matching the last value sent above.
                Assert.Equal("0 2 2.5 0.5 45 0.3 3000 100", form.TextBox_Answer.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ACustomWaveformIsLoadedClampedAndDrawn()
        Dim wfmFile As String = Path.GetTempFileName()
        ' Values run from -2000 to 18475 in steps of 5, past both ends of the range 0 to 16383.
        File.WriteAllLines(wfmFile, Enumerable.Range(0, 4096).Select(Function(i) CStr(i * 5 - 2000)))
        Try
            Panel.WithUnit(
                Sub(form)
                    ' The file dialog: the file's name typed into its focused box, then its Open button.
                    Dim dialog As Func(Of Form) =
                        Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open IsNot form AndAlso open.Visible)
                    ' Choosing type 3 opens a file dialog; the timer waits until its focused
                    ' control is the file name combo box, types the path and presses Open.
                    Using answer As Timer = Panel.Later(
                        Function() TypeOf dialog()?.ActiveControl Is ComboBox,
                        Sub()
                            dialog().ActiveControl.Text = wfmFile
                            dialog().AcceptButton.PerformClick()
                        End Sub)
                        form.TextBox_CommandHistory.Clear()
                        form.ComboBox_WFMType.SelectedIndex = 3
                    End Using

                    ' -2000 at point 0 is clamped to 0, 3000 at point 1000 is kept, and 18475 at
                    ' point 4095 is clamped to 16383.
                    Assert.Equal(0, ZENRILIO.WFM_Data(0, 0))
                    Assert.Equal(5 * 1000 - 2000, CInt(ZENRILIO.WFM_Data(0, 1000)))
                    Assert.Equal(16383, CInt(ZENRILIO.WFM_Data(0, 4095)))
                    Assert.Equal(0, ZENRILIO.DisplayMode)
                    ' Only the type command goes out, for channel 0, the channel selected at
                    ' start; loading the samples sends nothing.
                    Assert.Equal({"wfmtype= 0 3"}, Panel.Sent(form))
                End Sub)
        Finally
            File.Delete(wfmFile)
        End Try
    End Sub

    <Fact>
    Sub WriteSendsTheChannelsSamplesAndUpdatesIt()
        Panel.WithUnit(
            Sub(form)
                form.ComboBox_WFMChannel.SelectedIndex = 1
                For i As Integer = 0 To 4095
                    ZENRILIO.WFM_Data(1, i) = CUShort(i * 3)
                Next
                form.TextBox_CommandHistory.Clear()
                form.Button_WriteWFM.PerformClick()

                Dim sent() As String = Panel.Sent(form)
                ' 4096 samples sent 8 per command make 512 wfmdata lines, plus the closing
                ' wfmupdate.
                Assert.Equal(513, sent.Length)
                ' The address 4096 is channel 1 × 4096 plus sample 0.
                Assert.Equal("wfmdata= 4096 0 3 6 9 12 15 18 21", sent(0))
                Assert.Equal("wfmupdate= 1", sent(512))
                Assert.Equal(100, form.ProgressBar_WFM.Value)
                ' 8184 = 4096 + 4088, so the reply is channel 1's samples 4088 to 4095: 4088 × 3 =
                ' 12264, then up by 3 each.
                Panel.TypeCommand(form, "wfmdata? 8184")
                Assert.Equal("12264 12267 12270 12273 12276 12279 12282 12285", form.TextBox_Answer.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ReadBringsEveryChannelBackAndDrawsIt()
        Panel.WithUnit(
            Sub(form)
                ' 12296 = 3 × 4096 + 8, which puts 1 to 8 at channel 3's samples 8 to 15 on the
                ' unit.
                Panel.TypeCommand(form, "wfmdata= 12296 1 2 3 4 5 6 7 8")
                ' DisplayMode is set to -1 first, so the caption checked below must come from the
                ' read.
                ZENRILIO.DisplayMode = -1
                form.Button_ReadWFM.PerformClick()

                Assert.Equal({1, 2, 3, 4, 5, 6, 7, 8}, Enumerable.Range(8, 8).Select(Function(i) CInt(ZENRILIO.WFM_Data(3, i))))
                Assert.Equal(100, form.ProgressBar_WFM.Value)
                Assert.Equal("Waveform Points", form.Label_XCaption.Text)
            End Sub)
    End Sub

    <Fact>
    Sub SaveInvertAndDisplayActOnTheChosenChannel()
        Panel.WithUnit(
            Sub(form)
                form.ComboBox_WFMChannel.SelectedIndex = 2
                For i As Integer = 0 To 4095
                    For ch As Integer = 0 To 3
                        ZENRILIO.WFM_Data(ch, i) = If(ch = 2, 16383US, 0US)
                    Next
                Next
                form.TextBox_CommandHistory.Clear()
                form.Button_SaveWFM.PerformClick()
                form.Button_WFMInvert.PerformClick()
                ' Save takes no channel, while Invert carries the chosen channel, 2.
                Assert.Equal({"wfmsave", "wfminv= 2"}, Panel.Sent(form))

                Dim x As Integer = form.MainDisplay.Width \ 2
                ' Row 0.98 of the height is where channel 2's full-scale trace lies.
                Dim top As Integer = CInt(form.MainDisplay.Height * 0.98)
                form.CheckBox_Display.Checked = False
                Assert.False(ZENRILIO.WFM_Display(2))
                ' With channel 2's display off, that row shows only DimGray; turning it back on
                ' redraws channel 2 there in red.
                Assert.Equal(Color.DimGray.ToArgb(), Panel.Pixel(form.MainDisplay, x, top).ToArgb())
                form.CheckBox_Display.Checked = True
                Assert.Equal(Color.Red.ToArgb(), Panel.Pixel(form.MainDisplay, x, top).ToArgb())
            End Sub)
    End Sub

End Class

''' <summary>
''' Exercises the analog and digital I/O tabs against a unit whose outputs are wired back to its
''' inputs. Each test selects the tab, clears the command history, acts through the controls, and
''' then checks the exact commands sent, the values shown and pixels on the display canvas. Loops
''' that run until Stop are ended by a Panel.Later timer, because the click that starts a loop
''' returns only once the loop stops.
''' </summary>
Public Class IOTests

    <Fact>
    Sub AnAnalogOutputGoesToTheUnitWithItsVoltage()
        Panel.WithUnit(
            Sub(form)
                form.MainTabControl.SelectedTab = form.TabPage6
                form.TextBox_CommandHistory.Clear()
                ' Setting the value alone sends the command, and the history then holds just that
                ' one line; 1000 counts show as 1.000 V.
                form.NumericUpDown_AO_2.Value = 1000

                Assert.Equal({"ao= 2 1000"}, Panel.Sent(form))
                Assert.Equal("1.000 V", form.Label_voltage_AO2.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ReadingTheAnalogInputsShowsTheEnabledChannels()
        Panel.WithUnit(
            Sub(form)
                form.MainTabControl.SelectedTab = form.TabPage4
                Panel.TypeCommand(form, "ao= 1 2048")
                ' Only AI1 and AI5 stay checked, so each read asks for those two, in channel
                ' order.
                For Each channel As CheckBox In {form.CheckBox_AI_CH_EN0, form.CheckBox_AI_CH_EN2, form.CheckBox_AI_CH_EN3,
                                                 form.CheckBox_AI_CH_EN4, form.CheckBox_AI_CH_EN6, form.CheckBox_AI_CH_EN7}
                    channel.Checked = False
                Next
                form.NumericUpDown_AIBufferDepth.Value = 16
                form.TextBox_CommandHistory.Clear()
                form.Button_ReadAI.PerformClick()
                ' Two reads give two samples per channel, enough for the X axis to span a time
                ' range and for a line to join the samples.
                form.Button_ReadAI.PerformClick()

                ' AO1 at 2048 is 2.049 V, wired back to AI1 and AI5: 635 counts of 1024 to 3.3 V.
                Assert.Equal({"ai? 1", "ai? 5", "ai? 1", "ai? 5"}, Panel.Sent(form))
                Assert.Equal("635", form.TextBox_AI1_Value.Text)
                ' 635 × 3.3 / 1024 = 2.046, shown to two places as 2.05 V.
                Assert.Equal("2.05 V", form.Label_voltage_AI5.Text)
                Assert.Equal("Analog Input Time (Seconds)", form.Label_XCaption.Text)
                Assert.True(CDbl(form.Label_X1.Text) > CDbl(form.Label_X0.Text))
                ' The two newest samples, at the right edge, are joined at the sample's height.
                Dim display As IxmeVia.IxmeVia = form.MainDisplay
                ' 635 / 1023 × 0.96 + 0.02 = 0.616 of the height; x is one pixel in from the right
                ' edge.
                Dim y As Integer = CInt((635 / 1023 * 0.96 + 0.02) * display.Height)
                Assert.Equal(Color.Orange.ToArgb(), Panel.Pixel(display, display.Width - 2, y).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Sub ContinuousAnalogInputRunsUntilStop()
        Panel.WithUnit(
            Sub(form)
                form.MainTabControl.SelectedTab = form.TabPage4
                form.CheckBox_ContinuousAI.Checked = True
                ' Stop is pressed only once it is enabled and five samples are in, so the run has
                ' really looped.
                Using stopper As Timer = Panel.Later(Function() form.Button_StopReadAI.Enabled AndAlso ZENRILIO.AIBufferIndex >= 5,
                                                     Sub() form.Button_StopReadAI.PerformClick())
                    ' This click returns only after the timer presses Stop.
                    form.Button_ReadAI.PerformClick()
                End Using

                Assert.True(ZENRILIO.AIBufferIndex >= 5)
                Assert.True(form.Button_ReadAI.Enabled)
                Assert.False(form.Button_StopReadAI.Enabled)
            End Sub)
    End Sub

    <Fact>
    Sub ALineDrivenOutReadsBackInAndIsDrawnInItsLane()
        Panel.WithUnit(
            Sub(form)
                form.MainTabControl.SelectedTab = form.TabPage5
                Panel.TypeCommand(form, "dobyte= 0")
                form.CheckBox_DIO3_DIR.Checked = True
                form.NumericUpDown_DIO3.Value = 1
                form.TextBox_CommandHistory.Clear()
                form.Button_Update_DIO.PerformClick()
                Assert.Equal({"di? 0", "di? 1", "di? 2", "do= 3 1", "di? 4", "di? 5", "di? 6", "di? 7"}, Panel.Sent(form))

                form.CheckBox_DIO3_DIR.Checked = False
                form.NumericUpDown_DIO3.Value = 0
                form.Button_Update_DIO.PerformClick()
                Assert.Equal("1", form.NumericUpDown_DIO3.Text)
                Assert.Equal("Digital IO Time (Seconds)", form.Label_XCaption.Text)
                ' Beside the newest sample, at the right edge: line 3 high in its lane, line 2 low in its own.
                Dim x As Integer = form.MainDisplay.Width - 1
                ' A lane's top is its bottom plus DIO_Bit_Height, which is where a high line is
                ' drawn.
                Assert.Equal(Color.DodgerBlue.ToArgb(), Panel.Pixel(form.MainDisplay, x, ZENRILIO.DIO_Bit_Bot(3) + ZENRILIO.DIO_Bit_Height).ToArgb())
                Assert.Equal(Color.Red.ToArgb(), Panel.Pixel(form.MainDisplay, x, ZENRILIO.DIO_Bit_Bot(2)).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Sub TheDigitalByteGoesOutAndReadsBackContinuouslyUntilStop()
        Panel.WithUnit(
            Sub(form)
                form.MainTabControl.SelectedTab = form.TabPage5
                form.CheckBox_DIOByte.Checked = True
                form.CheckBox_DIOByte_DIR.Checked = True
                form.NumericUpDown_DIOByte.Value = 13
                form.Button_Update_DIO.PerformClick()

                form.CheckBox_DIOByte_DIR.Checked = False
                form.NumericUpDown_DIOByte.Value = 0
                form.CheckBox_ContinuousDIO.Checked = True
                form.TextBox_CommandHistory.Clear()
                Using stopper As Timer = Panel.Later(Function() form.Button_Stop_DIO.Enabled AndAlso ZENRILIO.DIOBufferIndex >= 3,
                                                     Sub() form.Button_Stop_DIO.PerformClick())
                    form.Button_Update_DIO.PerformClick()
                End Using

                ' With byte mode and continuous input on, every command sent is the byte read.
                Assert.All(Panel.Sent(form), Sub(command) Assert.Equal("dibyte?", command))
                Assert.True(ZENRILIO.DIOBufferIndex >= 3)
                Assert.Equal(13D, form.NumericUpDown_DIOByte.Value)
                ' 13 is binary 00001101, so bits 0 to 7 of the newest sample read 1, 0, 1, 1, 0,
                ' 0, 0, 0.
                Assert.Equal({1, 0, 1, 1, 0, 0, 0, 0}, Enumerable.Range(0, 8).Select(Function(bit) CInt(ZENRILIO.DIOBuffer(bit, ZENRILIO.DIOBufferIndex))))
                Assert.True(form.Button_Update_DIO.Enabled)
            End Sub)
    End Sub

End Class

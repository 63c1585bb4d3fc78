''' <summary>
''' Runs the panel's self test, which steps the unit through frequency and then amplitude settings
''' while blinking a signal button. A 20 ms timer records each step text and colour and presses Stop
''' once white is seen. The checks then confirm that the sweep ended and the unit was left at 100
''' kHz.
''' </summary>
Public Class SelfTestTests

    <Fact>
    Sub TheSelfTestSweepsTheUnitUntilStop()
        Panel.WithUnit(
            Sub(form)
                ' Stop once Button_Signal has blinked white, or after 20 seconds.
                Dim steps As New List(Of String)
                Dim colours As New HashSet(Of Integer)
                Dim giveUp As Date = Date.Now.AddSeconds(20)
                ' The click on Button_TestAWG holds until Stop, so all watching happens in this
                ' timer's ticks.
                Using watch As New Timer With {.Interval = 20}
                    AddHandler watch.Tick,
                        Sub()
                            If steps.LastOrDefault() <> form.TextBox_TestFreq.Text Then steps.Add(form.TextBox_TestFreq.Text)
                            colours.Add(form.Button_Signal.BackColor.ToArgb())
                            If colours.Contains(Color.White.ToArgb()) Or Date.Now > giveUp Then form.Button_StopTest.PerformClick()
                        End Sub
                    form.MainTabControl.SelectedTab = form.TabPage1
                    watch.Start()
                    form.Button_TestAWG.PerformClick()
                End Using

                Assert.StartsWith("Freq=", steps.First())
                Assert.Contains(steps, Function(shown) shown.StartsWith("Amp="))
                Assert.Contains(Color.White.ToArgb(), colours)
                Assert.False(form.Timer_Signal.Enabled)
                Assert.True(form.Button_TestAWG.Enabled)
                ' However far the sweeps got, the unit is left at 100 kHz.
                form.Button_OpenDevice.PerformClick()
                Panel.TypeCommand(form, "wfmprm? 3")
                ' Field 6 of the wfmprm? reply is the channel's frequency.
                Assert.Equal("100000", form.TextBox_Answer.Text.Split(" "c)(6))
            End Sub)
    End Sub

End Class

''' <summary>
''' Drives the control panel against a unit on a serial port and checks how it finds, opens, talks
''' to and loses that unit. Most tests run inside Panel.WithUnit, which starts the form, waits for
''' the port scan and opens the unit before the test body runs. Commands go in through the panel's
''' command box, so each answer and history line is one the form itself produced. A suspended device
''' process is resumed in a Finally block and its late replies dropped, so later tests open a line
''' with nothing stale on it.
''' </summary>
Public Class DeviceTests

    <Fact>
    Sub ThePortScanListsTheUnit()
        Dim form As ZENRILIO.AWGControlPanel = Panel.Start()
        Try
            Panel.WaitFor(Function() form.COMPortsList.Items.Count > 0)
            ' The scan picks a port named like a Linux USB serial device as the list's current
            ' text.
            Assert.StartsWith("/dev/ttyUSB", form.COMPortsList.Text)
            Assert.Equal("1 AWG connected.", form.ToolStripStatusLabel_DeviceConnection.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Sub OpenReadsTheUnitAndCloseLetsItGo()
        Panel.WithUnit(
            Sub(form)
                ' AO1 is set on the unit first, so reopening can be seen reading the value back
                ' rather than keeping the form's own.
                Panel.TypeCommand(form, "ao= 1 1234")
                ' WithUnit has already opened the unit, so this first click closes it and the
                ' second click reopens it.
                form.Button_OpenDevice.PerformClick()
                Assert.Equal("AWG is disconnected", form.ToolStripStatusLabel_DeviceConnection.Text)
                Assert.Equal("Open", form.Button_OpenDevice.Text)

                form.Button_OpenDevice.PerformClick()
                Assert.Equal("AWG is connected", form.ToolStripStatusLabel_DeviceConnection.Text)
                Assert.Equal("Close", form.Button_OpenDevice.Text)
                Assert.Equal(New Object() {"CH A", "CH B", "CH C", "CH D"}, form.ComboBox_WFMChannel.Items.Cast(Of Object)())
                ' 1234 counts read back show as 1.234 V, one millivolt per count.
                Assert.Equal(1234D, form.NumericUpDown_AO_1.Value)
                Assert.Equal("1.234 V", form.Label_voltage_AO1.Text)
                Assert.Equal("SN:230001", form.TextBox_AWGSN.Text)
            End Sub)
    End Sub

    <Fact>
    Sub ACommandTypedGoesOutWithItsAnswer()
        Panel.WithUnit(
            Sub(form)
                Panel.TypeCommand(form, "mdnm?")
                Assert.Equal("AWG2300", form.TextBox_Answer.Text)
                Assert.EndsWith("mdnm?" & vbCrLf, form.TextBox_CommandHistory.Text)
                Panel.TypeCommand(form, "hello?")
                ' A command the unit does not know is answered with ERR, and that text is shown
                ' like any other answer.
                Assert.Equal("ERR", form.TextBox_Answer.Text)
            End Sub)
    End Sub

    <Fact>
    Sub AUnitThatStopsAnsweringIsClosed()
        Panel.WithUnit(
            Sub(form)
                ' kill -STOP suspends the device process, so the sn? below gets no reply at all.
                Panel.SignalDevice("STOP")
                Try
                    Panel.TypeCommand(form, "sn?")
                    Assert.False(ZENRILIO.Flag_AWGConnected)
                    Assert.False(form.SerialPort_AWG.IsOpen)
                    Assert.Equal("Open", form.Button_OpenDevice.Text)

                    ' Opening it again ends too, and does not claim a connection.
                    Dim rescued As Boolean = False
                    Dim deadline As Date = Date.Now.AddSeconds(10)
                    ' If Open loops waiting for an answer, this timer ends the loop after 10
                    ' seconds by setting the answer flag, and records that it had to.
                    Using watchdog As Timer = Panel.Later(Function() Date.Now > deadline,
                        Sub()
                            rescued = True
                            ZENRILIO.Flag_AnswerReceived = True
                        End Sub)
                        form.Button_OpenDevice.PerformClick()
                    End Using
                    Assert.False(rescued, "Open waited for an answer that never came")
                    Assert.False(ZENRILIO.Flag_AWGConnected)
                    Assert.Equal("AWG communication error", form.ToolStripStatusLabel_DeviceConnection.Text)
                    Assert.Equal("Open", form.Button_OpenDevice.Text)
                Finally
                    ' Resuming sits in Finally so a failed assertion cannot leave the device
                    ' process suspended for the tests that follow.
                    Panel.SignalDevice("CONT")
                    ' The unit now answers the commands it missed; those late answers are taken off the line.
                    Threading.Thread.Sleep(500)
                    form.SerialPort_AWG.Open()
                    form.SerialPort_AWG.DiscardInBuffer()
                    form.SerialPort_AWG.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Sub TheAboutBoxShowsTheConnectedUnit()
        Panel.WithUnit(
            Sub(form)
                Dim shown As String() = Nothing
                ' The click returns only after the About box closes, so its labels are read and
                ' the box is closed from a timer on the message loop.
                Using look As Timer = Panel.Later(
                    Function() Application.OpenForms.OfType(Of ZENRILIO.AboutBox)().Any(Function(about) about.Visible),
                    Sub()
                        Dim about As ZENRILIO.AboutBox = Application.OpenForms.OfType(Of ZENRILIO.AboutBox)().First()
                        shown = {about.LabelProductName.Text, about.LabelModelNumber.Text, about.LabelFWVersion.Text,
                                 about.LabelSerialNumber.Text, about.LabelCompanyName.Text}
                        about.Close()
                    End Sub)
                    form.MainTabControl.SelectedTab = form.TabPage1
                    form.Button_About.PerformClick()
                End Using
                Assert.Equal({"LORVARA AWG", "Model Name: AWG2300", "Firmware Version: 1.0", "Serial Number: 230001", "LORVARA"}, shown)
            End Sub)
    End Sub

End Class

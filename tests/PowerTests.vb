''' <summary>
''' Checks the Power tab's readings, port switches, current limits, port timers and saved port
''' states against the hub state file. Values are set in the file before connecting, and readings
''' are waited for after shortening the poll or timer intervals. Switch, timer and save actions are
''' checked through the port keys that the program writes back to the file.
''' </summary>
Public Class PowerTests
    Inherits HubTest

    ''' <summary>
    ''' Drops the trailing "A" and parses the rest in the current culture, so an amps label such as
    ''' "1.50A" gives 1.5.
    ''' </summary>
    Private Shared Function Amps(lbl As Label) As Double
        Return Double.Parse(lbl.Text.TrimEnd("A"c))
    End Function

    <Fact>
    Sub Readings_show_after_the_first_polls()
        Hub("temperature") = 21.5
        Hub("volts") = 13.2
        Hub("port1") = 1
        Hub("port1_amps") = 1.5
        Hub("port3_amps") = 0.9
        Hub("usb_amps") = 0.35
        Hub("position") = 5100
        OnConnected(Sub(frm)
                        frm.txtSteps.Text = "30"
                        frm.tmrTempHum.Interval = 100
                        ' Volts appear on the first poll while lblTemp2 still reads "Wait", so the
                        ' temperature arrives on a later poll.
                        Wait(Function() frm.lblVolts.Text = "13.2v", "the first poll")
                        Assert.Equal("Wait", frm.lblTemp2.Text)
                        Wait(Function() frm.lblTemp2.Text = "21.5°C", "the temperature")
                        Assert.InRange(Amps(frm.lblAmps1), 1.49, 1.51)
                        ' The file holds 0.9 for port3_amps but sets no port3 key, and the label
                        ' must still read 0.00A.
                        Assert.Equal("0.00A", frm.lblAmps3.Text)
                        ' A value of 0.35 A must show as 340 to 360 mA.
                        Assert.InRange(Double.Parse(frm.lblUSBAmps.Text.Replace("mA", "")), 340, 360)
                        Assert.Equal("5100", frm.lblCurrPos.Text)
                        Assert.Equal("0", frm.lblNumTimeout.Text)
                        Assert.Equal("21.5", Driver("Focuser").GetValue("ASCOM.MHPV4.Focuser", "AscomTemp"))
                        ' The poll writes the 30-step count into focus_steps.
                        Assert.Equal(30, Hub("focus_steps"))
                    End Sub)
    End Sub

    <Fact>
    Sub Temperature_below_zero_shows_in_C_and_in_F_and_the_unit_is_kept()
        ' -10.125 must be shown to one decimal place as -10.1 °C. In °F it is −10.125 × 9 / 5 + 32
        ' = 13.775, which shows as 13.8.
        Hub("temperature") = -10.125
        OnConnected(Sub(frm)
                        frm.tmrTempHum.Interval = 100
                        Wait(Function() frm.lblTemp2.Text = "-10.1°C", "the temperature in C")
                        ShowTab(frm.rdoDegF)
                        frm.rdoDegF.Checked = True
                        Wait(Function() frm.lblTemp2.Text = "13.8°F", "the temperature in F")
                        Assert.Equal("F", Global.Mount_Hub_Pro_V4.My.MySettings.Default.TempUnit)
                    End Sub)
    End Sub

    <Fact>
    Sub Each_switch_switches_its_port()
        ' Switch i sets the hub key port(i + 1); for example, swiP3 sets port3 to 1, then back to
        ' 0.
        OnConnected(Sub(frm)
                        Dim switches() As NSOnOffBox = {frm.swiP1, frm.swiP2, frm.swiP3, frm.swiP4}
                        For i As Integer = 0 To 3
                            switches(i).Checked = True
                            Assert.Equal(1, Hub("port" & i + 1))
                            switches(i).Checked = False
                            Assert.Equal(0, Hub("port" & i + 1))
                        Next
                    End Sub)
    End Sub

    <Fact>
    Sub Limit_warns_above_90_percent_and_switches_the_port_off_above_it()
        Hub("port1") = 1
        Hub("port1_amps") = 1.9
        OnConnected(Sub(frm)
                        Mouse(frm.lbllimw1, "MouseWheel", delta:=2400)
                        Assert.Equal("2.0", frm.lbllimw1.Text)
                        frm.chkLim1.Checked = True
                        frm.tmrTempHum.Interval = 100
                        Wait(Function() frm.ledlim1.FillColor = Color.Orange, "the warning")
                        Hub("port1_amps") = 1.5
                        Wait(Function() frm.ledlim1.FillColor = Color.Green, "the warning to end")
                        Hub("port1_amps") = 2.5
                        Wait(Function() frm.ledlim1.FillColor = Color.Red, "the trip")
                        Assert.False(frm.swiP1.Checked)
                        Assert.Equal(0, Hub("port1"))
                        Assert.Equal("Timer End", frm.btn_Timer1.Text)
                    End Sub)
    End Sub

    <Fact>
    Sub Timer_switches_the_port_on_counts_down_and_switches_it_off()
        ' With tmr_min shortened to 300 ms, the countdown set by the two right-clicks passes 01
        ' and ends within Wait's ten seconds. While it runs, the port is on with an orange LED;
        ' when it ends, the LED is red and the port is off.
        OnConnected(Sub(frm)
                        Mouse(frm.lblmm1, "MouseClick", MouseButtons.Right)
                        Mouse(frm.lblmm1, "MouseClick", MouseButtons.Right)
                        Click(frm.btn_Timer1)
                        Assert.Equal(1, Hub("port1"))
                        Assert.Equal(Color.Orange, frm.ledP1.FillColor)
                        Assert.Equal("Stop Timer", frm.btn_Timer1.Text)
                        frm.tmr_min.Interval = 300
                        Wait(Function() frm.lblmm1.Text = "01", "one minute")
                        Wait(Function() frm.ledP1.FillColor = Color.Red, "the end")
                        Assert.Equal(0, Hub("port1"))
                        Assert.Equal("00", frm.lblmm1.Text)
                        Assert.Equal("Start Timer", frm.btn_Timer1.Text)
                        ' Starting a timer at 00 must not switch the port back on.
                        Click(frm.btn_Timer1)
                        Assert.Equal(0, Hub("port1"))
                    End Sub)
    End Sub

    <Fact>
    Sub Timer_counts_across_the_hour_and_Stop_Timer_switches_the_port_off()
        ' One wheel notch each sets 01:01. The count must then pass 01:00 to 00:59, taking the
        ' minute from the hour.
        OnConnected(Sub(frm)
                        Mouse(frm.lblhh2, "MouseWheel", delta:=120)
                        Mouse(frm.lblmm2, "MouseWheel", delta:=120)
                        Click(frm.btn_timer2)
                        frm.tmr_min.Interval = 300
                        Wait(Function() frm.lblhh2.Text = "01" AndAlso frm.lblmm2.Text = "00", "01:00")
                        Wait(Function() frm.lblhh2.Text = "00" AndAlso frm.lblmm2.Text = "59", "00:59")
                        ' Stopping by hand leaves the LED green, not the red shown when a timer
                        ' runs out.
                        Click(frm.btn_timer2)
                        Assert.Equal(0, Hub("port2"))
                        Assert.Equal(Color.Green, frm.ledp2.FillColor)
                        Assert.Equal("Start Timer", frm.btn_timer2.Text)
                    End Sub)
    End Sub

    <Fact>
    Sub Save_Port_States_stores_them_in_the_hub()
        ' Only port 2 is on when Save is clicked, so saved1 is 0 and saved2 is 1.
        OnConnected(Sub(frm)
                        frm.swiP2.Checked = True
                        Click(frm.btnSave)
                        Assert.Equal(0, Hub("saved1"))
                        Assert.Equal(1, Hub("saved2"))
                    End Sub)
    End Sub
End Class

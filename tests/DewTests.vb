''' <summary>
''' Checks the three dew heaters. The tests cover the on/off switches, the level sliders, the preset
''' buttons, the current readings and the startup default saved in the hub. The hub's values are
''' checked after each action on the window.
''' </summary>
Public Class DewTests
    Inherits HubTest

    <Fact>
    Sub Heaters_switch_and_take_their_level()
        OnConnected(Sub(frm)
                        frm.trkDew1.Value = 40
                        frm.swiD1.Checked = True
                        ' A level of 40% is expected as a power of 102 (40 × 255 / 100, fraction
                        ' dropped). In the same way, 20% becomes 51, 50% becomes 127 and 75%
                        ' becomes 191.
                        Assert.Equal(102, Hub("dew1_power"))
                        frm.trkDew1.Value = 20
                        ' The new level is checked after a MouseUp on the slider, as happens when
                        ' the user lets it go.
                        Mouse(frm.trkDew1, "MouseUp")
                        Assert.Equal(51, Hub("dew1_power"))
                        Assert.Equal("20%", frm.lblDew1.Text)
                        frm.swiD1.Checked = False
                        Assert.Equal(0, Hub("dew1_power"))

                        frm.trkDew2.Value = 40
                        frm.swiD2.Checked = True
                        Assert.Equal(102, Hub("dew2_power"))
                        frm.trkDew3.Value = 40
                        frm.swiD3.Checked = True
                        ' Heater 3 is expected in a different form: its level is half the percent.
                        ' So 40 gives 20, and 75 gives 38 further down.
                        Assert.Equal(20, Hub("dew3_level"))

                        Hub("dew3_amps") = 0.5
                        frm.tmrTempHum.Interval = 100
                        Wait(Function() frm.lblDewAmp3.Text <> "0A", "heater 3's current")
                        ' A 100 ms poll would run inside the switch's wait and take its reply.
                        frm.tmrTempHum.Stop()
                        frm.swiD3.Checked = False
                        ' A new USB current marks a poll that came after heater 3 was switched
                        ' off. The 0A checked below is therefore from that poll.
                        Hub("usb_amps") = 0.35
                        frm.tmrTempHum.Start()
                        Wait(Function() frm.lblUSBAmps.Text <> "0000mA", "a reading after heater 3 is off")
                        Assert.Equal("0A", frm.lblDewAmp3.Text)
                    End Sub)
    End Sub

    <Fact>
    Sub Presets_set_slider_label_switch_and_hub()
        OnConnected(Sub(frm)
                        ' The preset box is on another tab, so that tab is shown before typing
                        ' into it.
                        ShowTab(frm.txtDP7)
                        frm.txtDP7.Text = "40"
                        Click(frm.btnFil7)
                        Assert.Equal(40, frm.trkDew1.Value)
                        Assert.Equal("40%", frm.lblDew1.Text)
                        Assert.True(frm.swiD1.Checked)
                        Assert.Equal(102, Hub("dew1_power"))

                        Click(frm.btn_dew2_50)
                        Assert.Equal(50, frm.trkDew2.Value)
                        Assert.Equal("50%", frm.lblDew2.Text)
                        Assert.Equal(127, Hub("dew2_power"))
                        Click(frm.btn_dew2_75)
                        Assert.Equal("75%", frm.lblDew2.Text)
                        Assert.Equal(191, Hub("dew2_power"))
                        Click(frm.btn_d2_0)
                        Assert.False(frm.swiD2.Checked)
                        Assert.Equal(0, Hub("dew2_power"))

                        Click(frm.btn_dew3_75)
                        Assert.True(frm.swiD3.Checked)
                        Assert.Equal("75%", frm.lblDew3.Text)
                        Assert.Equal(38, Hub("dew3_level"))
                    End Sub)
    End Sub

    <Fact>
    Sub Startup_Default_is_read_back_at_the_next_connect()
        OnConnected(Sub(frm)
                        frm.trkDew3.Value = 30
                        frm.swiD3.Checked = True
                        Click(frm.btn_Dewstartup)
                    End Sub)
        ' The startup level is stored as the percent itself (30), not in the 255 scale used for
        ' dew power.
        Assert.NotEqual(0, Hub("start_dew3"))
        Assert.Equal(30, Hub("start_level3"))
        OnConnected(Sub(frm)
                        Assert.True(frm.swiD3.Checked)
                        Assert.Equal(30, frm.trkDew3.Value)
                        Assert.Equal("30%", frm.lblDew3.Text)
                        ' The second connect restores only what was saved, so heater 1 stays off.
                        Assert.False(frm.swiD1.Checked)
                    End Sub)
    End Sub
End Class

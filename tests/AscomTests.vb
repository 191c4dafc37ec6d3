''' <summary>
''' Drives the main window through values written under the focuser and switch driver IDs, the way
''' those drivers pass values to the program. Each test writes values, starts the window with
''' OnConnected or OnWindow, and then checks the window's controls and the simulated hub. Wait takes
''' a condition and a note on what is being awaited, because the window sees a driver's values only
''' on a tmrTempHum tick.
''' </summary>
Public Class AscomTests
    Inherits HubTest

    Private Const FocuserID As String = "ASCOM.MHPV4.Focuser"
    Private Const SwitchID As String = "ASCOM.MHPV4Switch.Switch"

    <Fact>
    Sub Focuser_driver_takes_over_the_focuser()
        Dim focuser = Driver("Focuser")
        ' Starting from False means the later switch to True is a change that chkTempComp has to
        ' follow.
        focuser.WriteValue(FocuserID, "TempComp", "False")
        OnConnected(Sub(frm)
                        frm.tmrTempHum.Interval = 100
                        ' The 100 ms interval set just above makes the tick that reads this value
                        ' come soon.
                        focuser.WriteValue(FocuserID, "S_AscomConnect_Focus", "True")
                        Wait(Function() frm.lblFocusMode.Text = "ASCOM", "the driver to be seen")
                        ' The fast interval is only needed until ASCOM mode is detected. The tests
                        ' after it check that the driver has locked out the manual focus and slew
                        ' buttons.
                        frm.tmrTempHum.Interval = 5000
                        Assert.Equal(Color.Green, frm.ovl_asc_stepper.FillColor)
                        Assert.False(frm.btnFocusIn.Enabled)
                        Assert.False(frm.btnSlew.Enabled)

                        focuser.WriteValue(FocuserID, "TempComp", "True")
                        ' S_APOS is the target position the driver asks for. The hub's position
                        ' reaching 5200 shows that the window carried out the slew.
                        focuser.WriteValue(FocuserID, "S_APOS", "5200")
                        Wait(Function() Hub("position") = 5200, "the slew")
                        Wait(Function() frm.chkTempComp.Checked, "TempComp")
                    End Sub)
    End Sub

    <Fact>
    Sub Switch_driver_sets_ports_heaters_and_levels()
        Dim switch = Driver("Switch")
        ' Each value starts at 0, so nothing left over in the profile turns on a port or heater
        ' when the driver connects.
        For Each name As String In {"S1", "S2", "S3", "S4", "D1", "D2", "D3", "D1V", "D2V", "D3V"}
            switch.WriteValue(SwitchID, name, "0")
        Next
        OnConnected(Sub(frm)
                        frm.tmrTempHum.Interval = 100
                        switch.WriteValue(SwitchID, "S_AscomConnect_Switch", "True")
                        Wait(Function() frm.ovl_ascom_switch.FillColor = Color.Green, "the driver to be seen")

                        switch.WriteValue(SwitchID, "S3", "1")
                        switch.WriteValue(SwitchID, "D2", "1")
                        switch.WriteValue(SwitchID, "D2V", "40")
                        ' With D2 on, a D2V of 40 is expected as a dew2_power of 102. That is 40 ×
                        ' 255 / 100 with the fraction dropped.
                        Wait(Function() Hub("port3") = 1 AndAlso Hub("dew2_power") = 102, "the hub to follow")
                        Assert.True(frm.swiP3.Checked)
                        Assert.Equal("40%", frm.lblDew2.Text)

                        switch.WriteValue(SwitchID, "D2V", "20")
                        switch.WriteValue(SwitchID, "S3", "0")
                        ' With a level of 20, the same scaling gives 51, and S3 set to 0 turns
                        ' port 3 off.
                        Wait(Function() Hub("port3") = 0 AndAlso Hub("dew2_power") = 51, "the hub to follow again")
                    End Sub)
    End Sub

    <Fact>
    Sub ASCOM_Reset_marks_the_focuser_driver_disconnected()
        OnWindow(Sub(frm)
                     Driver("Focuser").WriteValue(FocuserID, "S_AscomConnect_Focus", "True")
                     Assert.Equal({"ASCOM has been set to disconnected"}, Answer(Sub() Click(frm.btn_ascom_reset)))
                     Assert.Equal("False", Driver("Focuser").GetValue(FocuserID, "S_AscomConnect_Focus"))
                 End Sub)
    End Sub
End Class

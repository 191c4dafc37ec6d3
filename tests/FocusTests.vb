''' <summary>
''' Exercises the Focus tab against the test's hub state file, with each test going through OnPolled
''' before it acts. Moves are started by raising MouseDown or MouseUp on the in and out buttons, or
''' by clicking the slew, preset and Set buttons. Each result is checked in up to three places: the
''' hub file's position, the position label and the focuser driver's S_CPOS profile value. Refused
''' input is caught by Answer, and later checks confirm that no position changed.
''' </summary>
Public Class FocusTests
    Inherits HubTest

    ''' <summary>
    ''' Reads from the focuser driver's profile in the folder that ASCOM_PROFILE points at, so
    ''' assertions compare strings such as "5020", not numbers.
    ''' </summary>
    Private Function Profiled(name As String) As String
        Return Driver("Focuser").GetValue("ASCOM.MHPV4.Focuser", name)
    End Function

    ''' <summary>
    ''' Connected, after the first poll has read the focuser's position, with the Focus tab shown.
    ''' </summary>
    Private Sub OnPolled(body As Action(Of Form1))
        ' A 100 ms poll interval makes the first poll come at once, and lblNumTimeout reading "0"
        ' marks it as done. Setting 5000 back keeps further polls from changing the labels or the
        ' hub while the body checks them.
        OnConnected(Sub(frm)
                        frm.tmrTempHum.Interval = 100
                        Wait(Function() frm.lblNumTimeout.Text = "0", "the first poll")
                        frm.tmrTempHum.Interval = 5000
                        ShowTab(frm.btnFocusIn)
                        body(frm)
                    End Sub)
    End Sub

    <Fact>
    Sub Focus_out_and_back_in_by_steps_takes_up_the_backlash()
        ' The positions start at the hub file's 5000, and each press moves 20 steps. The asserts
        ' expect exact 20-step totals, so the backlash of 5 must not change where the focuser
        ' ends.
        OnPolled(Sub(frm)
                     frm.txtSteps.Text = "20"
                     frm.txtBack.Text = "5"
                     frm.chkRev.Checked = True
                     Mouse(frm.btnFocusOut, "MouseDown")
                     Assert.Equal(5020, Hub("position"))
                     Assert.NotEqual(0, Hub("reverse"))
                     Assert.Equal("5020", frm.lblCurrPos.Text)
                     Assert.Equal("5020", Profiled("S_CPOS"))
                     Mouse(frm.btnFocusOut, "MouseDown")
                     Assert.Equal("5040", frm.lblCurrPos.Text)
                     Assert.Equal("5040", Profiled("S_CPOS"))

                     ' Moving in after two moves out: 5040 − 20 = 5020, as in the hub, the label
                     ' and the profile.
                     Mouse(frm.btnFocusIn, "MouseDown")
                     Assert.Equal(5020, Hub("position"))
                     Assert.Equal("5020", frm.lblCurrPos.Text)
                     Assert.Equal("5020", Profiled("S_CPOS"))

                     ' tmrTimeout ticks with no wait running; the next move still waits for its reply.
                     Dim timeout As Reflection.FieldInfo = GetType(Form1).GetField("Timeout", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                     ' With tmrTimeout at 100 ms, the private Timeout field turns True while no
                     ' move is waiting. The move in to 5020 − 20 = 5000 must still show its reply,
                     ' so a Timeout left over from before must not end the next wait early.
                     frm.tmrTimeout.Interval = 100
                     Wait(Function() CBool(timeout.GetValue(frm)), "a timeout with no wait running")
                     Mouse(frm.btnFocusIn, "MouseDown")
                     Assert.Equal("5000", frm.lblCurrPos.Text)
                     Assert.Equal("5000", Profiled("S_CPOS"))
                 End Sub)
    End Sub

    <Fact>
    Sub Continuous_focus_in_runs_until_the_button_is_released()
        ' Holding the in button for about 0.3 s at full speed must stop between 10 and 100 steps
        ' below 5000. The stop position is read from the hub before the label is checked.
        OnPolled(Sub(frm)
                     frm.rdoCont.Checked = True
                     frm.trkSpeed.Value = 100
                     Mouse(frm.btnFocusIn, "MouseDown")
                     Pump(Function() False, 0.3)
                     Mouse(frm.btnFocusIn, "MouseUp")
                     Dim stopped As Double = Hub("position")
                     Assert.InRange(stopped, 4900, 4990)
                     ' The label is only refreshed by a poll, so polls are sped up until it
                     ' matches the hub.
                     frm.tmrTempHum.Interval = 100
                     Wait(Function() frm.lblCurrPos.Text = CStr(stopped), "the position shown")

                     ' A hub that never answers the move out: the wait ends on its timeout.
                     File.Move(HubFile, HubFile & ".away")
                     ' If the move out still blocks after 8 s, the rescue tick records this and
                     ' writes 114 into RespCode. Assert.False then requires the wait to have ended
                     ' on its own timeout before then.
                     Dim rescued As Boolean
                     Using rescue As New Windows.Forms.Timer With {.Interval = 8000}
                         AddHandler rescue.Tick, Sub()
                                                     rescued = True
                                                     frm.RespCode = 114
                                                 End Sub
                         rescue.Start()
                         ' Mouse calls OnMouseDown directly, so this line returns only when the
                         ' move's wait returns. The rescue timer can tick only while that wait
                         ' pumps messages.
                         Mouse(frm.btnFocusOut, "MouseDown")
                     End Using
                     Assert.False(rescued, "the move out waited past its timeout")
                 End Sub)
    End Sub

    <Fact>
    Sub DC_mode_moves_the_DC_focuser()
        ' In DC mode the 30 steps go to dc_position (5000 + 30 = 5030). A 0.3 s full-speed hold in
        ' must then end between 10 below and 25 above 5000.
        OnPolled(Sub(frm)
                     frm.rdoDCMode.Checked = True
                     frm.txtSteps.Text = "30"
                     Mouse(frm.btnFocusOut, "MouseDown")
                     Assert.Equal(5030, Hub("dc_position"))
                     Assert.Equal("5030", frm.lblCurrPos.Text)

                     frm.rdoCont.Checked = True
                     frm.trkDCSpeed.Value = 100
                     Mouse(frm.btnFocusIn, "MouseDown")
                     Pump(Function() False, 0.3)
                     Mouse(frm.btnFocusIn, "MouseUp")
                     Assert.InRange(Hub("dc_position"), 4990, 5025)
                 End Sub)
    End Sub

    <Fact>
    Sub Bad_step_counts_are_refused()
        ' A refused count shows one message, resets txtSteps to "10" and leaves the position at
        ' 5000. Text that is not a number is caught when the box is left.
        OnPolled(Sub(frm)
                     frm.txtSteps.Text = "150"
                     Assert.Equal({"Please enter a value between 1 and 99"}, Answer(Sub() Mouse(frm.btnFocusIn, "MouseDown")))
                     Assert.Equal("10", frm.txtSteps.Text)
                     Assert.Equal(5000, Hub("position"))

                     frm.txtSteps.Text = "abc"
                     Assert.Equal({"Please enter a numeric value between 1 and 99"}, Answer(Sub() Leave(frm.txtSteps)))
                     Assert.Equal("10", frm.txtSteps.Text)

                     ' The poll sends the step count as one byte.
                     frm.txtSteps.Text = "300"
                     frm.tmrTempHum.Interval = 100
                     Wait(Function() frm.txtSteps.Text = "10", "the poll to reset the step count")
                     frm.tmrTempHum.Interval = 5000

                     ' DC mode refuses 300 through the same 1 to 99 check, and dc_position stays
                     ' at 5000.
                     frm.rdoDCMode.Checked = True
                     frm.txtSteps.Text = "300"
                     Assert.Equal({"Please enter a value between 1 and 99"}, Answer(Sub() Mouse(frm.btnFocusIn, "MouseDown")))
                     Assert.Equal(5000, Hub("dc_position"))
                 End Sub)
    End Sub

    <Fact>
    Sub Slew_presets_and_Set_move_to_an_absolute_position()
        OnPolled(Sub(frm)
                     frm.txtNewPos.Text = "6000"
                     Click(frm.btnSlew)
                     Assert.Equal(6000, Hub("position"))
                     Assert.Equal("6000", frm.lblCurrPos.Text)
                     Assert.Equal("6000", Profiled("S_CPOS"))

                     frm.txtPre1.Text = "6500"
                     Click(frm.btnGo1)
                     Assert.Equal(6500, Hub("position"))
                     Assert.Equal("6500", frm.lblCurrPos.Text)

                     frm.txtNewPos.Text = "1234"
                     Click(frm.btnPosSet)
                     Assert.Equal(1234, Hub("position"))
                     Assert.Equal("1234", frm.lblCurrPos.Text)

                     ' 70000 is above 65535, the largest unsigned 16-bit value, so Set and Slew
                     ' both refuse it and the position stays 1234.
                     frm.txtNewPos.Text = "70000"
                     Assert.Equal({"Enter a value between 0 and 65535"}, Answer(Sub() Click(frm.btnPosSet)))
                     Assert.Equal({"Enter a value between 0 and 65535"}, Answer(Sub() Click(frm.btnSlew)))
                     Assert.Equal(1234, Hub("position"))
                 End Sub)
    End Sub

    <Fact>
    Sub Mode_changes_the_speed_slider_and_is_kept()
        ' The mode is written to the profile as IsStep ("0" for DC, "1" for stepper) and to the
        ' FocusMode setting ("D" or "S"). OnWindow resets the settings afterwards.
        OnPolled(Sub(frm)
                     frm.rdoDCMode.Checked = True
                     Assert.Equal("Focus Speed DC", frm.lblSpeedHead.Text)
                     Assert.True(frm.trkDCSpeed.Visible)
                     Assert.False(frm.trkSpeed.Visible)
                     Assert.Equal("DC", frm.lblFocusMode.Text)
                     Assert.Equal("0", Profiled("IsStep"))
                     Assert.Equal("D", Global.Mount_Hub_Pro_V4.My.MySettings.Default.FocusMode)

                     frm.rdoStepperMode.Checked = True
                     Assert.Equal("Focus Speed Stepper", frm.lblSpeedHead.Text)
                     Assert.Equal("1", Profiled("IsStep"))
                     Assert.Equal("S", Global.Mount_Hub_Pro_V4.My.MySettings.Default.FocusMode)
                 End Sub)
    End Sub

    <Fact>
    Sub Temp_comp_training_gives_the_slope_of_two_points()
        ' The temperature is set before connecting, so the first poll already reads 20.
        Hub("temperature") = 20
        OnPolled(Sub(frm)
                     frm.tmrTempHum.Interval = 100
                     Wait(Function() frm.lblTemp2.Text = "20.0°C", "the temperature")
                     Click(frm.btnTrain)
                     Dim training As temp_comp = Application.OpenForms.OfType(Of temp_comp)().Single()
                     Click(training.btnFirst)

                     Hub("temperature") = 15
                     Hub("position") = 4900
                     Wait(Function() frm.lblTemp2.Text = "15.0°C" AndAlso frm.lblCurrPos.Text = "4900", "the second point")
                     Click(training.btnSecond)
                     ' The two points are (20 °C, 5000) and (15 °C, 4900), so the slope is (4900 −
                     ' 5000) / (15 − 20) = −100 / −5 = 20.0.
                     Assert.Equal("20.0", frm.lblSlope.Text)

                     ' The first point is taken again at 15 °C, so both points share a
                     ' temperature; the second is then refused and the slope keeps 20.0.
                     Click(training.btnFirst)
                     Assert.Equal({"Both points are at the same temperature. Record the second point at another temperature."},
                                  Answer(Sub() Click(training.btnSecond)))
                     Assert.Equal("20.0", frm.lblSlope.Text)
                     ' The training form is closed here because OnWindow disposes only the main
                     ' window.
                     training.Close()
                 End Sub)
    End Sub
End Class

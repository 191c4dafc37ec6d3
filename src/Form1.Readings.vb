' Each tick of tmrTempHum reads the ASCOM profile flags for the focuser and switch drivers, starts
' or stops the matching ASCOM timers, and then runs a fixed series of HID exchanges with the
' device. The exchanges cover temperature, supply volts, four output currents, three dew currents,
' USB current and the focuser position, and then send the focuser settings. Each exchange fills
' BufferOut, writes it with AHid_Write and spins with DoEvents until RespCode equals the command
' number or the Timeout flag is set. The other handlers edit the label values the tick reads back
' as current limits, and the hour timers. With Option Compare Text, comparisons such as the
' profile value against "False" ignore case.
Option Compare Text

Imports System.Threading
Imports ASCOM
Imports ASCOM.Utilities

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Timer Tick
    Private Sub tmrTempHum_Tick(sender As Object, e As EventArgs) Handles tmrTempHum.Tick

        ' A single Profile object serves both drivers. Its DeviceType must name the right branch
        ' before each GetValue or WriteValue, so the method switches it between "Focuser" and
        ' "Switch".
        Dim Profile1 As Profile

        Profile1 = New Profile()
        Profile1.DeviceType = "Focuser"

        'start of new stepper driver function---------------------------------------------------------------------

        If Profile1.GetValue(s_csDriverID_stepper, "S_AscomConnect_Focus") = "False" Then
            ' With the focuser driver reported disconnected, the manual focus controls are
            ' enabled; when it is connected they are disabled.
            ovl_asc_stepper.FillColor = Color.Red
            ascom_stepper_connected = False
            enable_focus()
        Else
            ovl_asc_stepper.FillColor = Color.Green
            ascom_stepper_connected = True
            disable_focus()
        End If

        If ascom_stepper_connected = True Then

            ' Acting only when the timer's state must change makes this edge-triggered. The
            ' position labels are copied into both S_APOS and S_CPOS once, at the moment the ASCOM
            ' timer starts, not on every tick.
            If tmr_ascom_focus.Enabled = False Then
                Profile1.WriteValue(s_csDriverID_stepper, "S_APOS", lblCurrPos.Text)
                Profile1.WriteValue(s_csDriverID_stepper, "S_CPOS", lblCurrPos.Text)
                tmr_ascom_focus.Start()
                lblFocusMode.Text = "ASCOM"
            End If
        Else

            ' On disconnect the current label position is written to both keys before the mode
            ' label falls back to Stepper or DC, depending on focusmode.
            If tmr_ascom_focus.Enabled = True Then
                tmr_ascom_focus.Stop()
                Profile1.WriteValue(s_csDriverID_stepper, "S_APOS", lblCurrPos.Text)
                Profile1.WriteValue(s_csDriverID_stepper, "S_CPOS", lblCurrPos.Text)
                If focusmode Then
                    lblFocusMode.Text = "Stepper"
                Else
                    lblFocusMode.Text = "DC"
                End If
            End If

        End If

        ' Switch keys are looked up under this type. The focuser writes after the temperature read
        ' need DeviceType set back to "Focuser" first.
        Profile1.DeviceType = "Switch"

        'end of stepper focuser driver function -------------------------------------------------------------------

        'ascom switch
        If Profile1.GetValue(s_csDriverID_switch, "S_AscomConnect_Switch") = "False" Then
            ovl_ascom_switch.FillColor = Color.Red
            ascom_switch_connected = False
        Else
            ovl_ascom_switch.FillColor = Color.Green
            ascom_switch_connected = True
        End If

        If ascom_switch_connected = True Then
            If tmr_ascom_switch.Enabled = False Then
                tmr_ascom_switch.Start()
                ' This overwrites lblFocusMode with "ASCOM" whenever the switch timer starts, even
                ' if the focuser is not under ASCOM control.
                lblFocusMode.Text = "ASCOM"
            End If
        Else
            If tmr_ascom_switch.Enabled = True Then
                tmr_ascom_switch.Stop()
            End If
        End If

        timerrunning = True ' start blocking user form update

        Dim wrote As UInteger

        ' RespCode is cleared so the wait below cannot be satisfied by a reply to an earlier
        ' exchange.
        RespCode = 0
        fillbuffer(30, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        ' tmrTimeout is started only here; later waits just reassign the 4000 ms Interval and
        ' clear Timeout when it fires.
        tmrTimeout.Interval = 4000
        Timeout = False
        tmrTimeout.Start()

        'check for timeout or response
        Do Until RespCode = 30

            ' On timeout, the values read by that command keep what they held, but for the currents,
            ' which are cleared before each read. lblTimeoutSrc shows which wait expired,
            ' numtimeout counts it, and the sequence carries on with the next command.
            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "15"

                numtimeout += 1
                Exit Do

            End If

            ' DoEvents keeps the form responsive while this loop spins. It also means other event
            ' handlers can run in the middle of this tick.
            Application.DoEvents()

        Loop
        ' temp is then taken from slot 4 of temp_array, whatever that slot held when the wait
        ' ended.
        temp = 0
        hum = 0
        temp = temp_array(4)
        ' While start_temp is nonzero the label shows "Wait", but temp still gets the raw value,
        ' and that raw value is written to AscomTemp below.
        If start_temp = 0 Then
            If rdoDegC.Checked Then
                lblTempRaw.Text = temp
                lblTemp2.Text = Format(temp, "00.0") + "°C"
            Else

                ' Worked case: 20.0 °C becomes 20 × 1.8 + 32 = 68.0 °F. temp keeps the converted
                ' value, so AscomTemp is stored in whichever unit the form shows.
                temp = temp * 1.8 + 32
                lblTempRaw.Text = temp
                lblTemp2.Text = Format(temp, "00.0") + "°F"

            End If
        Else
            lblTemp2.Text = "Wait"
        End If

        'read monitor
        Profile1.DeviceType = "Focuser"
        ' The temperature is formatted with one decimal, for example 7.25 becomes "07.3".
        Profile1.WriteValue(s_csDriverID_stepper, "AscomTemp", Format(temp, "00.0"))

        RespCode = 0
        fillbuffer(74, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()

        tmrTimeout.Interval = 4000
        'check for timeout or response
        Do Until RespCode = 74

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "16"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        ' volts is displayed with one decimal and a "v" suffix, for example 12.46 shows as
        ' "12.5v".
        lblVolts.Text = Format(volts, "#0.0") + "v"

        'check control module for updates
        RespCode = 0
        ' The select command 75 is always paired with the channel flag: a second byte of 1 goes
        ' with channel False, and 0 goes with channel True. The same read codes (70, 71, 72, 73)
        ' are then reused for two outputs each.
        channel = False
        fillbuffer(75, 1, 0, 0, 0, 0, 0, 0)

        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)

        emptybuffer()

        tmrTimeout.Interval = 4000

        'switch o/p 1 currently selected...
        Do Until RespCode = 75

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "17"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        ' This pause of 50 ms between the select and the read blocks the UI thread.
        Thread.Sleep(50)

        ' RespCode is not cleared here because it still holds 75, and this wait looks for 70.
        fillbuffer(70, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()

        tmrTimeout.Interval = 4000

        curr1 = 0.00
        'switch o/p 1 currently selected...
        Do Until RespCode = 70

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "18"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        ' The label shows 0.00A when the output is off, whatever curr1 holds.
        If power1_state = True Then
            lblAmps1.Text = Format(curr1, "###.00") + "A"
        Else
            lblAmps1.Text = "0.00A"
        End If

        ' lbllimw1.Text, set by the wheel and click handlers below, is converted back into the
        ' numeric limit. Worked case: with a limit of 2.0, the LED turns orange above 1.8 A. Above
        ' 2.0 A the second test turns it red, switches swiP1 off and marks the timer ended. A
        ' timed-out read leaves curr1 at 0, so the LED shows green.
        If chkLim1.Checked = True Then
            lim1_val = lbllimw1.Text
            If curr1 > (lim1_val * 0.9) Then
                ledlim1.FillColor = Color.Orange
            Else
                ledlim1.FillColor = Color.Green
            End If
            If curr1 > lim1_val Then
                swiP1.Checked = False
                ledlim1.FillColor = Color.Red
                btn_Timer1.Text = "Timer End"
            End If

        End If

        ' RespCode must be cleared because the previous select also answered 75. Without the reset
        ' this loop would exit at once.
        RespCode = 0
        channel = True
        fillbuffer(75, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        'switch o/p 2 currently selected...
        Do Until RespCode = 75

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "19"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop
        System.Threading.Thread.Sleep(50)
        fillbuffer(70, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()

        tmrTimeout.Interval = 4000

        ' Cleared like curr1, so a timeout here leaves 0 in curr2 for the display and the limit
        ' check.
        curr2 = 0.00

        Do Until RespCode = 70

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "20"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        If power2_state = True Then
            lblAmps2.Text = Format(curr2, "###.00") + "A"
        Else
            lblAmps2.Text = "0.00A"
        End If

        ' This uses the same 90 % orange and over-limit red rule as output 1, with its own limit
        ' label, switch and timer button.
        If chkLim2.Checked = True Then

            lim2_val = lbllimw2.Text

            If curr2 > (lim2_val * 0.9) Then
                ledlim2.FillColor = Color.Orange
            Else
                ledlim2.FillColor = Color.Green
            End If

            If curr2 > lim2_val Then
                swiP2.Checked = False
                ledlim2.FillColor = Color.Red
                btn_timer2.Text = "Timer End"

            End If

        End If

        RespCode = 0
        channel = False
        fillbuffer(75, 1, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        'switch o/p 3 currently selected...
        Do Until RespCode = 75

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "21"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        System.Threading.Thread.Sleep(50)
        ' Outputs 3 and 4 share read code 71, told apart only by the select sent just before.
        fillbuffer(71, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        curr3 = 0.00

        Do Until RespCode = 71

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "22"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        If power3_state = True Then
            lblAmps3.Text = Format(curr3, "###.00") + "A"
        Else
            lblAmps3.Text = "0.00A"
        End If

        ' This applies the same limit rule to output 3: the warning starts at 90 % of lbllimw3's
        ' value, and swiP3 is cleared when the limit is exceeded.
        If chkLim3.Checked = True Then
            lim3_val = lbllimw3.Text
            If curr3 > (lim3_val * 0.9) Then
                ledlim3.FillColor = Color.Orange
            Else
                ledlim3.FillColor = Color.Green
            End If
            If curr3 > (lim3_val) Then
                swiP3.Checked = False
                ledlim3.FillColor = Color.Red
                btn_timer3.Text = "Timer End"
            End If

        End If

        RespCode = 0
        channel = True
        fillbuffer(75, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        'switch o/p 4 currently selected...
        Do Until RespCode = 75

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "23"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        System.Threading.Thread.Sleep(50)
        fillbuffer(71, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        curr4 = 0.00
        Do Until RespCode = 71

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "24"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        If power4_state = True Then
            lblAmps4.Text = Format(curr4, "###.00") + "A"
        Else
            lblAmps4.Text = "0.00A"
        End If

        ' This applies the same limit rule to output 4.
        If chkLim4.Checked = True Then
            lim4_val = lbllimw4.Text
            If curr4 > (lim4_val * 0.9) Then
                ledlim4.FillColor = Color.Orange
            Else
                ledlim4.FillColor = Color.Green
            End If

            If curr4 > (lim4_val) Then
                swiP4.Checked = False
                ledlim4.FillColor = Color.Red
                btn_timer4.Text = "Timer End"
            End If

        End If

        ' Each dew channel is queried only while it is on. An off channel skips both exchanges and
        ' shows "0A" without a device read.
        If dew1_state = True Then

            RespCode = 0
            channel = False
            fillbuffer(75, 1, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            Do Until RespCode = 75

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "25"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop
            System.Threading.Thread.Sleep(50)
            fillbuffer(72, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            ' dew1 is cleared before the wait, so a timeout displays 0.00A.
            dew1 = 0.00
            'dew1...
            Do Until RespCode = 72

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "26"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop

            ' Readings above 5 are shown as "0A" rather than as their value. For example, 7.3 is
            ' displayed as 0A, while 4.2 shows as "4.20A".
            If dew1 > 5 Then
                lblDewAmp1.Text = "0A"
            Else
                lblDewAmp1.Text = Format(dew1, "###.00") + "A"
            End If
        Else
            lblDewAmp1.Text = "0A"
        End If

        If dew2_state = True Then
            'dew2...
            RespCode = 0
            channel = True
            fillbuffer(75, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            Do Until RespCode = 75

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "27"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop
            System.Threading.Thread.Sleep(50)
            fillbuffer(72, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            dew2 = 0.00
            'dew2...
            Do Until RespCode = 72

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "28"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop

            If dew2 > 5 Then
                lblDewAmp2.Text = "0A"
            Else
                lblDewAmp2.Text = Format(dew2, "###.00") + "A"
            End If
            ' Only the dew 2 branch forces a repaint and a message pump at this point.
            Update()
            Application.DoEvents()
        Else
            lblDewAmp2.Text = "0A"
        End If

        If dew3_state = True Then
            RespCode = 0
            channel = False
            fillbuffer(75, 1, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            Do Until RespCode = 75

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "29"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop
            System.Threading.Thread.Sleep(50)
            ' Dew 3 and the USB current below share read code 73, told apart by the channel select
            ' sent just before each.
            fillbuffer(73, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000
            dew3 = 0.00

            Do Until RespCode = 73

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "30"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop



            If dew3 > 5 Then
                lblDewAmp3.Text = "0A"
            Else
                lblDewAmp3.Text = Format(dew3, "###.00") + "A"
            End If
        Else
            lblDewAmp3.Text = "0A"
        End If
        ' The USB current is read on every tick, with no on/off state check.
        RespCode = 0
        channel = True
        fillbuffer(75, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        Do Until RespCode = 75

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "31"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        System.Threading.Thread.Sleep(50)
        fillbuffer(73, 0, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        usbcurr = 0.00
        'get usb amps
        Do Until RespCode = 73

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "32"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        ' usbcurr is scaled to milliamps with four digits: 0.25 gives "0250mA" and 1.5 gives
        ' "1500mA".
        lblUSBAmps.Text = Format(usbcurr * 1000, "0000") + "mA"

        'i2c focus control step position...

        If focusmode Then

            ' In stepper mode the device position is fetched with code 60. It is copied to the
            ' label and to both profile keys, so the focuser driver sees the same position.
            fillbuffer(60, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000

            'request step position
            Do Until RespCode = 60

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "33"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop

            ' The profile is still on the "Focuser" device type from the temperature write, so
            ' these keys land under the stepper driver.
            lblCurrPos.Text = steppos
            Profile1.WriteValue(s_csDriverID_stepper, "S_CPOS", steppos)
            Profile1.WriteValue(s_csDriverID_stepper, "S_APOS", steppos)

        Else

            ' In DC mode the position comes from code 52, and only the label is updated; the
            ' profile keys are left as they were.
            fillbuffer(52, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()

            tmrTimeout.Interval = 4000
            'request DC focuser step position
            Do Until RespCode = 52

                If Timeout = True Then

                    Timeout = False

                    lblTimeoutSrc.Text = "34"

                    numtimeout += 1
                    Exit Do

                End If

                Application.DoEvents()

            Loop

            lblCurrPos.Text = dcpos

        End If

        ' numtimeout is never cleared in this method, so the label shows the running total of
        ' expired waits across all ticks.
        lblNumTimeout.Text = numtimeout

        ' The two settings exchanges below run after this flag is cleared, so form updates are no
        ' longer held back while they wait.
        timerrunning = False 'user form can now update itself

        Dim mode As Byte
        Dim spd As Byte
        Dim steps As Byte
        Dim ccon As Byte

        ' mode is 0 when DC mode is selected and 1 otherwise. ccon is 0, with contstep False, when
        ' rdoCont is checked.
        If rdoDCMode.Checked = True Then
            mode = 0
        Else
            mode = 1
        End If

        If rdoCont.Checked = True Then
            contstep = False
            ccon = 0
        Else
            contstep = True
            ccon = 1
        End If

        ' steps is a Byte, so txtSteps must hold 0 to 255 to convert. Any other entry sends 0 on
        ' this tick and resets the box to 10 for the next one.
        If IsNumeric(txtSteps.Text) AndAlso CDbl(txtSteps.Text) >= 0 AndAlso CDbl(txtSteps.Text) <= 255 Then
            steps = txtSteps.Text
        Else
            steps = 0
            txtSteps.Text = 10
        End If

        ' The speed trackbar value is narrowed to a Byte for the fourth data byte of command 61.
        spd = trkSpeed.Value()

        'send stepper focuser size continuous settings
        fillbuffer(61, mode, ccon, steps, spd, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        Do Until RespCode = 61

            If Timeout = True Then

                Timeout = False

                lblTimeoutSrc.Text = "56"

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        Application.DoEvents()

        spd = trkDCSpeed.Value()

        ' The DC speed is sent as command 130. Its wait does not set lblTimeoutSrc, so an expiry
        ' here only raises the count.
        fillbuffer(130, spd, 0, 0, 0, 0, 0, 0)
        _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
        emptybuffer()
        tmrTimeout.Interval = 4000

        Do Until RespCode = 130

            If Timeout = True Then

                Timeout = False

                numtimeout += 1
                Exit Do

            End If

            Application.DoEvents()

        Loop

        Application.DoEvents()

    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' DoEvents lets the "Wait" text paint before the UI thread sleeps for 3 seconds.
        btnExit.Text = "Wait"
        Application.DoEvents()

        Thread.Sleep(3000)

        'End Program
        End

    End Sub


    ''' <summary>
    ''' Each port name box renames its power group live, one character at a time.
    ''' </summary>
    Private Sub txtPort1_TextChanged(sender As Object, e As EventArgs) Handles txtPort1.TextChanged
        grpPwr1.Title = txtPort1.Text
    End Sub


    Private Sub txtPort4_TextChanged(sender As Object, e As EventArgs) Handles txtPort4.TextChanged
        grpPwr4.Title = txtPort4.Text
    End Sub

    Private Sub txtPort2_TextChanged(sender As Object, e As EventArgs) Handles txtPort2.TextChanged
        grpPwr2.Title = txtPort2.Text
    End Sub

    Private Sub txtPort3_TextChanged(sender As Object, e As EventArgs) Handles txtPort3.TextChanged
        grpPwr3.Title = txtPort3.Text
    End Sub

    'row 1 limit wattage
    Private Sub lbllimw1_MouseWheel(sender As Object, e As MouseEventArgs) Handles lbllimw1.MouseWheel
        ' One standard wheel notch has a Delta of 120, which moves the limit by 120 / 1200 = 0.1;
        ' both branches add the signed delta. The value is clamped to 0–5, and the label text is
        ' what the tick reads as the limit.
        If e.Delta > 0 Then
            limw1 += e.Delta / 1200
        Else
            limw1 += e.Delta / 1200
        End If

        If limw1 < 0 Then limw1 = 0
        If limw1 > 5 Then limw1 = 5

        lbllimw1.Text = Format(limw1, "0.0")

    End Sub
    ''' <summary>
    ''' A right click raises the limit by 0.1 and a left click lowers it, with the same 0–5 clamp as
    ''' the wheel. For example, 4.95 plus 0.1 is capped at 5.0.
    ''' </summary>
    Private Sub lbllimw1_MouseClick(sender As Object, e As MouseEventArgs) Handles lbllimw1.MouseClick

        If e.Button = MouseButtons.Right Then
            limw1 += 0.1
            If limw1 > 5 Then limw1 = 5

        End If

        If e.Button = MouseButtons.Left Then
            limw1 -= 0.1
            If limw1 < 0 Then limw1 = 0

        End If
        lbllimw1.Text = Format(limw1, "0.0")
    End Sub
    ''' <summary>
    ''' This works like output 1's wheel handler: 0.1 per notch, clamped 0–5, written to lbllimw2
    ''' for the tick's limit check.
    ''' </summary>
    Private Sub lbllimw2_MouseWheel(sender As Object, e As MouseEventArgs) Handles lbllimw2.MouseWheel
        If e.Delta > 0 Then
            limw2 += e.Delta / 1200
        Else
            limw2 += e.Delta / 1200
        End If

        If limw2 < 0 Then limw2 = 0
        If limw2 > 5 Then limw2 = 5

        lbllimw2.Text = Format(limw2, "0.0")
    End Sub
    ''' <summary>
    ''' A right click adds 0.1 and a left click subtracts 0.1, kept within 0–5.
    ''' </summary>
    Private Sub lbllimw2_MouseClick(sender As Object, e As MouseEventArgs) Handles lbllimw2.MouseClick
        If e.Button = MouseButtons.Right Then
            limw2 += 0.1
            If limw2 > 5 Then limw2 = 5

        End If

        If e.Button = MouseButtons.Left Then
            limw2 -= 0.1
            If limw2 < 0 Then limw2 = 0

        End If
        lbllimw2.Text = Format(limw2, "0.0")
    End Sub

    ''' <summary>
    ''' This wheel handler sets output 3's limit at 0.1 per notch within 0–5.
    ''' </summary>
    Private Sub lbllimw3_MouseWheel(sender As Object, e As MouseEventArgs) Handles lbllimw3.MouseWheel
        If e.Delta > 0 Then
            limw3 += e.Delta / 1200
        Else
            limw3 += e.Delta / 1200
        End If

        If limw3 < 0 Then limw3 = 0
        If limw3 > 5 Then limw3 = 5

        lbllimw3.Text = Format(limw3, "0.0")
    End Sub
    ''' <summary>
    ''' Clicks step output 3's limit by 0.1 within 0–5.
    ''' </summary>
    Private Sub lbllimw3_MouseClick(sender As Object, e As MouseEventArgs) Handles lbllimw3.MouseClick
        If e.Button = MouseButtons.Right Then
            limw3 += 0.1
            If limw3 > 5 Then limw3 = 5

        End If

        If e.Button = MouseButtons.Left Then
            limw3 -= 0.1
            If limw3 < 0 Then limw3 = 0

        End If
        lbllimw3.Text = Format(limw3, "0.0")
    End Sub

    ''' <summary>
    ''' This wheel handler sets output 4's limit at 0.1 per notch within 0–5.
    ''' </summary>
    Private Sub lbllimw4_MouseWheel(sender As Object, e As MouseEventArgs) Handles lbllimw4.MouseWheel
        If e.Delta > 0 Then
            limw4 += e.Delta / 1200
        Else
            limw4 += e.Delta / 1200
        End If

        If limw4 < 0 Then limw4 = 0
        If limw4 > 5 Then limw4 = 5

        lbllimw4.Text = Format(limw4, "0.0")
    End Sub
    ''' <summary>
    ''' Clicks step output 4's limit by 0.1 within 0–5.
    ''' </summary>
    Private Sub lbllimw4_MouseClick(sender As Object, e As MouseEventArgs) Handles lbllimw4.MouseClick
        If e.Button = MouseButtons.Right Then
            limw4 += 0.1
            If limw4 > 5 Then limw4 = 5

        End If

        If e.Button = MouseButtons.Left Then
            limw4 -= 0.1
            If limw4 < 0 Then limw4 = 0

        End If
        lbllimw4.Text = Format(limw4, "0.0")
    End Sub

    'get hh values
    Private Sub lblhh1_MouseWheel(sender As Object, e As MouseEventArgs) Handles lblhh1.MouseWheel
        ' Here a notch is a whole hour (120 / 120 = 1), and the value wraps instead of clamping.
        ' For example, 99 plus one notch gives 100, which becomes 0, and 0 minus one notch gives
        ' 99.
        If e.Delta > 0 Then
            hh1 += e.Delta / 120
        Else
            hh1 += e.Delta / 120
        End If

        If hh1 < 0 Then hh1 = 99
        If hh1 > 99 Then hh1 = 0

        lblhh1.Text = Format(hh1, "00")
        ' Changing the hours resets the LED to green and the button text to "Start Timer",
        ' replacing the "Timer End" text a limit trip sets.
        ledP1.FillColor = Color.Green
        btn_Timer1.Text = "Start Timer"

    End Sub
    ''' <summary>
    ''' This works like hh1's handler: whole hours that wrap between 0 and 99, and a reset of output
    ''' 2's LED and timer button.
    ''' </summary>
    Private Sub lblhh2_MouseWheel(sender As Object, e As MouseEventArgs) Handles lblhh2.MouseWheel
        If e.Delta > 0 Then
            hh2 += e.Delta / 120
        Else
            hh2 += e.Delta / 120
        End If

        If hh2 < 0 Then hh2 = 99
        If hh2 > 99 Then hh2 = 0

        lblhh2.Text = Format(hh2, "00")
        ledp2.FillColor = Color.Green
        btn_timer2.Text = "Start Timer"
    End Sub


End Class

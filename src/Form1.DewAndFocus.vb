' Drives the form's dew-heater and focuser controls by sending fixed-size command reports to a HID
' device. Most exchanges have the same shape: fillbuffer loads BufferOut with a command byte and
' seven arguments, AHid_Write sends it on _OBS_OUT_PIPE, and emptybuffer runs. After that,
' tmrTimeout.Interval is set to 4000 and a DoEvents loop spins until RespCode equals the command
' code or the shared Timeout flag is raised. Heater switches, sliders and preset buttons share
' dew1_state and dew2_state to decide when a level is sent. Focus buttons drive a stepper or a DC
' motor depending on focusmode, in fixed steps or continuously depending on rdoSteps, and pause
' tmrTempHum during a move. Stepper positions are recorded in the ASCOM Focuser profile.
Imports System.Threading
Imports ASCOM.Utilities
Imports ASCOM.DeviceInterface
Imports System.Math
Imports System.IO.Ports.SerialPort
Imports Microsoft
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns heater 1 on or off in two exchanges, each awaited in turn. Command 210 goes first with
    ''' all-zero arguments, then command 220 carries the level. The level is trkDew1's percentage
    ''' times 2.55, so 25 gives 63.75, which CByte rounds to 64. Nothing is sent while startup is
    ''' True, and dew1_state then keeps its old value.
    ''' </summary>
    Private Sub swiD1_CheckedChanged(sender As Object) Handles swiD1.CheckedChanged
        Dim wrote As UInteger

        If Not startup Then
            If swiD1.Checked Then
                fillbuffer(210, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                ' The wait ends when RespCode reaches the command code or Timeout is raised. On a
                ' timeout the flag is cleared for the next wait, "42" is written to lblTimeoutSrc
                ' so this particular wait can be identified, numtimeout counts it, and the next
                ' command is sent anyway.
                While RespCode <> 210
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "42"
                        numtimeout += 1
                        Exit While
                    End If
                    ' DoEvents keeps the form processing messages while the loop spins, so timer
                    ' ticks and other handlers, including ones that send commands of their own,
                    ' can run in the middle of this one.
                    Application.DoEvents()
                End While
                ' Sent only after the 210 wait has ended. The slider is read at this moment, which
                ' is why the preset buttons set trkDew values before touching the switch.
                fillbuffer(220, CByte(trkDew1.Value * 2.55), 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 220
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "43"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                ' Set after both exchanges end, whether they were answered or timed out;
                ' trkDew1_MouseUp sends slider changes only while this is True.
                dew1_state = True
            Else
                ' Switching off repeats the 210 exchange and sends a level of 0 instead of the
                ' slider value, so the slider position survives for the next time the switch is
                ' turned on.
                fillbuffer(210, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 210
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "44"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                fillbuffer(220, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 220
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "45"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                dew1_state = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marks the focuser as disconnected by writing the text "False" to S_AscomConnect_Focus under
    ''' the stepper driver ID in the ASCOM profile; no command goes to the device.
    ''' </summary>
    Private Sub btn_ascom_reset_Click(sender As Object, e As EventArgs) Handles btn_ascom_reset.Click
        Dim p As New Profile
        p.DeviceType = "Focuser"
        p.WriteValue(s_csDriverID_stepper, "S_AscomConnect_Focus", "False")
        MsgBox("ASCOM has been set to disconnected", vbOKOnly, AppName)
    End Sub

    ''' <summary>
    ''' Re-enables both focus buttons on each tick; the MouseUp handlers disable them while a stop
    ''' command is sent.
    ''' </summary>
    Private Sub tmr_cont_Tick(sender As Object, e As EventArgs)
        btnFocusIn.Enabled = True
        btnFocusOut.Enabled = True

    End Sub

    ''' <summary>
    ''' Always updates the label, but sends the level only while dew1_state is True. For example, 75
    ''' percent becomes 191.25 and is sent as 191. With the heater off, swiD1_CheckedChanged sends
    ''' the current slider value when it is next switched on.
    ''' </summary>
    Private Sub trkDew1_MouseUp(sender As Object, e As MouseEventArgs) Handles trkDew1.MouseUp
        lblDew1.Text = trkDew1.Value & "%"
        Dim wrote As UInteger
        If dew1_state Then
            fillbuffer(220, CByte(trkDew1.Value * 2.55), 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000
            While RespCode <> 220
                If Timeout Then
                    Timeout = False
                    lblTimeoutSrc.Text = "46"
                    numtimeout += 1
                    Exit While
                End If
                Application.DoEvents()
            End While
        End If

    End Sub

    ''' <summary>
    ''' Heater 2 version using command 240 and dew2_state. The preset buttons also call it directly,
    ''' and since e is never read they pass Nothing for it.
    ''' </summary>
    Private Sub trkDew2_MouseUp(sender As Object, e As MouseEventArgs) Handles trkDew2.MouseUp
        lblDew2.Text = trkDew2.Value & "%"
        Dim wrote As UInteger
        If dew2_state Then
            fillbuffer(240, CByte(trkDew2.Value * 2.55), 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000
            While RespCode <> 240
                If Timeout Then
                    Timeout = False
                    lblTimeoutSrc.Text = "47"
                    numtimeout += 1
                    Exit While
                End If
                Application.DoEvents()
            End While
        End If

    End Sub

    ''' <summary>
    ''' The trackbar value is set before Checked, so if CheckedChanged fires, its handler reads the
    ''' new value. A heater that is already on gets the new level from its slider's MouseUp handler.
    ''' </summary>
    Private Sub btn_d2_0_Click(sender As Object, e As EventArgs) Handles btn_d2_0.Click
        ' Unchecking an already-off switch changes only the slider and label. Otherwise
        ' swiD2_CheckedChanged sends 230 and a level of 0.
        trkDew2.Value = 0
        swiD2.Checked = False
        lblDew2.Text = "0%"
    End Sub

    Private Sub btn_dew2_25_Click(sender As Object, e As EventArgs) Handles btn_dew2_25.Click
        trkDew2.Value = 25
        ' A heater that is already on gets the level straight from trkDew2_MouseUp. Otherwise
        ' checking the switch routes through swiD2_CheckedChanged, which sends 230 and then the
        ' level, so the level is sent once either way.
        If swiD2.Checked Then trkDew2_MouseUp(trkDew2, Nothing) Else swiD2.Checked = True
        ' Set last; when trkDew2_MouseUp ran it has already written this same text.
        lblDew2.Text = "25%"
    End Sub

    Private Sub btn_dew2_50_Click(sender As Object, e As EventArgs) Handles btn_dew2_50.Click
        trkDew2.Value = 50
        If swiD2.Checked Then trkDew2_MouseUp(trkDew2, Nothing) Else swiD2.Checked = True
        lblDew2.Text = "50%"
    End Sub

    Private Sub btn_dew2_75_Click(sender As Object, e As EventArgs) Handles btn_dew2_75.Click
        trkDew2.Value = 75
        If swiD2.Checked Then trkDew2_MouseUp(trkDew2, Nothing) Else swiD2.Checked = True
        lblDew2.Text = "75%"
    End Sub

    Private Sub btn_dew2_100_Click(sender As Object, e As EventArgs) Handles btn_dew2_100.Click
        trkDew2.Value = 100
        If swiD2.Checked Then trkDew2_MouseUp(trkDew2, Nothing) Else swiD2.Checked = True
        lblDew2.Text = "100%"
    End Sub

    ''' <summary>
    ''' Heater 3 presets follow the heater 2 pattern with swiD3, trkDew3 and lblDew3, setting the
    ''' slider value before the switch or slider handler runs.
    ''' </summary>
    Private Sub btn_d3_0_Click(sender As Object, e As EventArgs) Handles btn_d3_0.Click
        trkDew3.Value = 0
        swiD3.Checked = False
        lblDew3.Text = "0%"
    End Sub

    Private Sub btn_dew3_25_Click(sender As Object, e As EventArgs) Handles btn_dew3_25.Click
        trkDew3.Value = 25
        If swiD3.Checked Then trkDew3_MouseUp(trkDew3, Nothing) Else swiD3.Checked = True
        lblDew3.Text = "25%"
    End Sub

    Private Sub btn_dew3_50_Click(sender As Object, e As EventArgs) Handles btn_dew3_50.Click
        trkDew3.Value = 50
        If swiD3.Checked Then trkDew3_MouseUp(trkDew3, Nothing) Else swiD3.Checked = True
        lblDew3.Text = "50%"
    End Sub

    Private Sub btn_dew3_75_Click(sender As Object, e As EventArgs) Handles btn_dew3_75.Click
        trkDew3.Value = 75
        If swiD3.Checked Then trkDew3_MouseUp(trkDew3, Nothing) Else swiD3.Checked = True
        lblDew3.Text = "75%"
    End Sub

    Private Sub btn_dew3_100_Click(sender As Object, e As EventArgs) Handles btn_dew3_100.Click
        trkDew3.Value = 100
        If swiD3.Checked Then trkDew3_MouseUp(trkDew3, Nothing) Else swiD3.Checked = True
        lblDew3.Text = "100%"
    End Sub

    Private Sub swi_AOT_CheckedChanged(sender As Object) Handles swi_AOT.CheckedChanged
        If swi_AOT.Checked Then
            Me.TopMost = True

        Else
            Me.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' Heater 2 counterpart of swiD1_CheckedChanged. Turning on sends command 230 with zero
    ''' arguments, then 240 with trkDew2's value times 2.55; turning off sends 230, then 240 with 0.
    ''' Timeouts are tagged 48 to 51, and dew2_state is updated only after both exchanges.
    ''' </summary>
    Private Sub swiD2_CheckedChanged(sender As Object) Handles swiD2.CheckedChanged
        Dim wrote As UInteger
        If Not startup Then

            If swiD2.Checked = True Then
                fillbuffer(230, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 230
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "48"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                fillbuffer(240, CByte(trkDew2.Value * 2.55), 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 240
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "49"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                dew2_state = True
            Else
                fillbuffer(230, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 230
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "50"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                fillbuffer(240, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 240
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "51"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                dew2_state = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each heater's group title follows its name box on every change, including an empty name.
    ''' </summary>
    Private Sub txtDewName1_TextChanged(sender As Object, e As EventArgs) Handles txtDewName1.TextChanged
        grpDew1.Title = txtDewName1.Text
    End Sub

    Private Sub txtDewName2_TextChanged(sender As Object, e As EventArgs) Handles txtDewName2.TextChanged
        grpDew2.Title = txtDewName2.Text
    End Sub

    Private Sub txtDewName3_TextChanged(sender As Object, e As EventArgs) Handles txtDewName3.TextChanged
        grpDew3.Title = txtDewName3.Text
    End Sub

    ''' <summary>
    ''' Moves the focuser inward. With focusmode True it drives the stepper and otherwise the DC
    ''' motor. rdoSteps chooses a fixed move of txtSteps steps, which waits for its reply, or a
    ''' continuous move that runs until btnFocusIn_MouseUp sends the stop.
    ''' </summary>
    Private Sub btnFocusIn_MouseDown(sender As Object, e As MouseEventArgs) Handles btnFocusIn.MouseDown


        Dim rev As Boolean
        ' rev mirrors chkRev and is passed as an argument of every move command below.
        If chkRev.Checked Then
            rev = True
        Else
            rev = False
        End If

        Dim wrote As UInteger
        RespCode = 0 : Timeout = False ' each wait below ends on this move's own reply or timeout, not on an earlier one

        Dim high As Byte
        Dim low As Byte

        ' Bad or out-of-range text is reset to 10 before anything is sent, so nothing moves, in
        ' either mode.
        If IsNumeric(txtSteps.Text) Then

            If CInt(txtSteps.Text) < 0 Or CInt(txtSteps.Text) > 99 Then

                MessageBox.Show("Please enter a value between 1 and 99", "Mount Hub Pro v4")
                txtSteps.Text = 10
                Exit Sub
            End If
        Else
            MessageBox.Show("Please enter a numeric value between 1 and 99", "Mount Hub Pro v4")
            txtSteps.Text = 10
            Exit Sub
        End If

        If focusmode Then
            Dim fp = New Profile()
            fp.DeviceType = "Focuser" 'Set the device type to "Focuser"
            If rdoSteps.Checked Then

                ' tmrTempHum stays stopped from here until the move and any position correction
                ' have finished.
                tmrTempHum.Stop()

                ' backlash and oldpos change only for a valid 0 to 99 entry. Otherwise backlash
                ' becomes 0, so backsteps is 0 and the correction block that reads oldpos is
                ' skipped.
                If IsNumeric(txtBack.Text) Then
                    If CInt(txtBack.Text) >= 0 And CInt(txtBack.Text) < 100 Then

                        backlash = CInt(txtBack.Text)
                        ' oldpos is where the requested steps alone would land: with lblCurrPos at
                        ' 500 and 10 steps it is 490.
                        oldpos = CInt(lblCurrPos.Text) - CInt(txtSteps.Text)
                    Else
                        MessageBox.Show("Backlash must be between 0 and 99", "Mount Hub Pro v4")
                        txtBack.Text = 0
                        backlash = 0
                    End If
                Else
                    txtBack.Text = 0
                    backlash = 0
                End If

                ' lastdir True means the previous stepper move was outward, so this inward move is
                ' a reversal and adds backlash; two inward moves in a row add nothing.
                If lastdir Then
                    backsteps = backlash
                Else
                    backsteps = 0
                End If

                ' A higher slider gives a shorter delay: trkSpeed 30 gives 75, and 100 gives 5.
                stepdelay = 100 - trkSpeed.Value + 5 'speed shows as 5-105 but the cc(axe) thinks its 0-100,so + 5 to those values
                txtSpeed.Text = stepdelay
                ' While firstfocus is True the move adds no backlash whichever way the previous
                ' move went, and clearing the flag lets later reversals add it.
                If firstfocus Then
                    backsteps = 0
                    firstfocus = False
                End If

                ' The motor turns the requested steps plus backsteps.
                fillbuffer(STSTEPIN, stepdelay, 0, CInt(txtSteps.Text) + backsteps, rev, 0, 0, 0)
                ' With 10 steps and a backlash of 20 after an outward move, the count sent is 30.
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> STSTEPIN
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "52"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                ' steppos is read once the wait ends, answered or timed out, and copied to the
                ' label and to both S_CPOS and S_APOS.
                lblCurrPos.Text = CStr(steppos)
                fp.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(steppos))
                fp.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(steppos))

                ' After a reversal the motor turned backsteps more than asked. Command 62, the
                ' same one btnPosSet_Click uses to set the stepper position, resets the stored
                ' position to oldpos so the extra steps do not count toward it.
                If backsteps > 0 Then
                    ' Keeping oldpos in 0 to 65535 keeps the high byte in 0 to 255, so the Byte
                    ' conversions below cannot overflow.
                    If oldpos < 0 Or oldpos > 65535 Then
                        MessageBox.Show("Enter a value between 0 and 65535")
                        lastdir = False : tmrTempHum.Start() ' the motor has moved, so the direction is kept and the poll goes on
                        Exit Sub
                    End If
                    ' oldpos 1000 splits into high 3 and low 232, because 3 times 256 is 768.
                    high = Floor(oldpos / 256)
                    low = oldpos - high * 256
                    fillbuffer(62, high, low, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    While RespCode <> 62
                        If Timeout Then
                            Timeout = False
                            numtimeout += 1
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                    lblCurrPos.Text = oldpos
                    fp.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(oldpos))
                    fp.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(oldpos))
                End If

                Application.DoEvents()

                ' Set only when the move completes normally; the early exit above sets it itself.
                lastdir = False
                tmrTempHum.Start()

            Else

                ' Continuous inward motion is sent without waiting for a reply. The poll stays
                ' stopped until btnFocusIn_MouseUp restarts it, which happens only while contstep
                ' is False.
                tmrTempHum.Stop()

                stepdelay = 100 - trkSpeed.Value + 5 'speed shows as 5-105 but the cc(axe) thinks its 0-100,so + 5 to those values
                txtSpeed.Text = stepdelay
                fillbuffer(STCONTIN, stepdelay, rev, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()

            End If

        Else
            ' DC moves use trkDCSpeed unchanged as the speed, add no backlash and write nothing to
            ' the profile; the label shows dcpos once the wait ends.
            If rdoSteps.Checked Then
                tmrTempHum.Stop()
                stepdelay = trkDCSpeed.Value
                txtSpeed.Text = stepdelay
                ' DC commands put the step count in the third slot and the speed in the fourth,
                ' the reverse of the stepper order.
                fillbuffer(DCSTEPIN, 0, CInt(txtSteps.Text), stepdelay, rev, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> DCSTEPIN
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "53"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                lblCurrPos.Text = dcpos

                Application.DoEvents()
                tmrTempHum.Start()
            Else
                tmrTempHum.Stop()
                stepdelay = trkDCSpeed.Value
                txtSpeed.Text = stepdelay
                ' As with the stepper, a continuous DC move returns at once without a reply wait.
                fillbuffer(DCCONTIN, stepdelay, rev, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
            End If


        End If
    End Sub

    ''' <summary>
    ''' Stops motion when the button is released, but only while contstep is False. The stop goes
    ''' out whether MouseDown made a step or a continuous move. Both buttons are disabled, the poll
    ''' restarts, and the UI thread sleeps 200 ms for the stepper or 100 ms for the DC motor before
    ''' re-enabling them. No reply is awaited.
    ''' </summary>
    Private Sub btnFocusIn_MouseUp(sender As Object, e As MouseEventArgs) Handles btnFocusIn.MouseUp
        Application.DoEvents()

        Dim wrote As UInteger

        If Not contstep Then

            btnFocusIn.Enabled = False
            btnFocusOut.Enabled = False
            If focusmode Then

                fillbuffer(STCONTINBR, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTempHum.Start()
                ' Sleep blocks the form's message loop, so no events are processed during the
                ' pause.
                Thread.Sleep(200)
                btnFocusIn.Enabled = True ' apres chaque action dans les deux sens de la mise au point on s'assure que les boutons sont "réinitialisés" sinon sous linux ils restent bloqués 
                btnFocusOut.Enabled = True
            Else

                fillbuffer(DCCONTINBR, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTempHum.Start()
                Thread.Sleep(100)
                btnFocusIn.Enabled = True ' apres chaque action dans les deux sens de la mise au point on s'assure que les boutons sont "réinitialisés" sinon sous linux ils restent bloqués 
                btnFocusOut.Enabled = True

            End If
        End If


    End Sub

    ''' <summary>
    ''' Outward counterpart of btnFocusIn_MouseDown with the same checks and flow. Here oldpos is
    ''' the current position plus the steps, backlash is added when the previous move was inward,
    ''' lastdir ends True, and continuous stepper motion waits for its reply.
    ''' </summary>
    Private Sub btnFocusOut_MouseDown(sender As Object, e As EventArgs) Handles btnFocusOut.MouseDown


        Dim fpout As Profile
        fpout = New Profile
        fpout.DeviceType = "Focuser" 'Set the device type to "Focuser"

        Dim rev As Boolean
        If chkRev.Checked Then
            rev = True
        Else
            rev = False
        End If


        Dim wrote As UInteger
        RespCode = 0 : Timeout = False ' each wait below ends on this move's own reply or timeout, not on an earlier one


        Dim high As Byte
        Dim low As Byte

        ' The same 0 to 99 check as the inward move; bad text is reset to 10 and nothing is sent.
        If IsNumeric(txtSteps.Text) Then


            If CInt(txtSteps.Text) < 0 Or CInt(txtSteps.Text) > 99 Then

                MessageBox.Show("Please Enter a steps value between 1 and 99", "Mount Hub Pro v4")
                txtSteps.Text = 10
                Exit Sub

            End If

        Else
            MessageBox.Show("Please enter a numeric value between 1 and 99", "Mount Hub Pro v4")
            txtSteps.Text = 10
            Exit Sub
        End If
        If focusmode Then
            If rdoSteps.Checked Then


                tmrTempHum.Stop()

                If IsNumeric(txtBack.Text) Then
                    If CInt(txtBack.Text) >= 0 And CInt(txtBack.Text) < 100 Then
                        backlash = CInt(txtBack.Text)
                        ' With lblCurrPos at 500 and 10 steps, oldpos is 510.
                        oldpos = CInt(lblCurrPos.Text) + CInt(txtSteps.Text)
                    Else
                        MessageBox.Show("Backlash must be between 1 and 99", "Mount Hub Pro v4")
                        txtBack.Text = 0
                        backlash = 0
                    End If
                Else
                    txtBack.Text = 0
                    backlash = 0
                End If


                If Not lastdir Then 'changement de sens on applique le backlash
                    backsteps = backlash
                Else
                    backsteps = 0
                End If

                ' As inward, the first move while firstfocus is True adds no backlash and clears
                ' the flag.
                If firstfocus Then
                    backsteps = 0
                    firstfocus = False
                End If

                stepdelay = 100 - trkSpeed.Value + 5 'speed shows as 5-105 but the cc(axe) thinks its 0-100,so + 5 to those values
                txtSpeed.Text = stepdelay

                fillbuffer(STSTEPOUT, stepdelay, 0, CInt(txtSteps.Text) + backsteps, rev, 0, 0, 0) 'premier mouvement avec backlash
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()


                tmrTimeout.Interval = 4000
                While RespCode <> STSTEPOUT
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "54"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                lblCurrPos.Text = CStr(steppos)
                fpout.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(steppos))
                fpout.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(steppos))


                ' The same correction as inward: command 62 sets the stored position back to
                ' oldpos, so the extra backsteps are not counted.
                If backsteps > 0 Then
                    If oldpos < 0 Or oldpos > 65535 Then
                        MessageBox.Show("Enter a value between 0 and 65535")
                        lastdir = True : tmrTempHum.Start() ' the motor has moved, so the direction is kept and the poll goes on
                        Exit Sub
                    End If
                    high = Floor(oldpos / 256)
                    low = oldpos - high * 256
                    fillbuffer(62, high, low, 0, 0, 0, 0, 0)
                    _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                    emptybuffer()
                    tmrTimeout.Interval = 4000
                    While RespCode <> 62
                        If Timeout Then
                            Timeout = False
                            numtimeout += 1
                            Exit While
                        End If
                        Application.DoEvents()
                    End While
                    lblCurrPos.Text = oldpos
                    fpout.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(oldpos))
                    fpout.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(oldpos))
                End If

                Application.DoEvents()

                lastdir = True
                tmrTempHum.Start()
            Else

                tmrTempHum.Stop()

                stepdelay = 100 - trkSpeed.Value + 5 'speed shows as 5-105 but the cc(axe) thinks its 0-100,so + 5 to those values
                txtSpeed.Text = stepdelay
                ' Continuous outward motion waits for its reply, or a timeout, before returning.
                ' btnFocusOut_MouseUp sends the stop.
                fillbuffer(STCONTOUT, stepdelay, rev, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> STCONTOUT
                    If Timeout Then
                        Timeout = False
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
            End If

        Else
            ' DC outward moves mirror the inward ones: fixed moves wait and show dcpos, and
            ' continuous ones return at once.
            If rdoSteps.Checked Then
                tmrTempHum.Stop()
                stepdelay = trkDCSpeed.Value
                txtSpeed.Text = stepdelay
                ' The DC outward move takes the same argument order as DCSTEPIN.
                fillbuffer(DCSTEPOUT, 0, CInt(txtSteps.Text), stepdelay, rev, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> DCSTEPOUT
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "55"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                lblCurrPos.Text = dcpos
                Application.DoEvents()
                tmrTempHum.Start()
            Else
                tmrTempHum.Stop()
                stepdelay = trkDCSpeed.Value
                txtSpeed.Text = stepdelay
                fillbuffer(DCCONTOUT, stepdelay, rev, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Outward stop, working like btnFocusIn_MouseUp but with STCONTOUTBR or DCCONTOUTBR.
    ''' </summary>
    Private Sub btnFocusOut_MouseUp(sender As Object, e As MouseEventArgs) Handles btnFocusOut.MouseUp
        Application.DoEvents()

        Dim wrote As UInteger

        If Not contstep Then

            btnFocusIn.Enabled = False
            btnFocusOut.Enabled = False
            If focusmode Then
                fillbuffer(STCONTOUTBR, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTempHum.Start()
                Thread.Sleep(200)
                btnFocusIn.Enabled = True ' apres chaque action dans les deux sens de la mise au point on s'assure que les boutons sont réinitialisés sinon sous linux ils restent bloqués 
                btnFocusOut.Enabled = True
            Else
                fillbuffer(DCCONTOUTBR, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTempHum.Start()
                Thread.Sleep(100)
                btnFocusIn.Enabled = True ' apres chaque action dans les deux sens de la mise au point on s'assure que les boutons sont réinitialisés sinon sous linux ils restent bloqués 
                btnFocusOut.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes the number in txtNewPos to slewtostep, then writes it as both S_CPOS and S_APOS once
    ''' slewtostep returns; non-numeric text does nothing.
    ''' </summary>
    Private Sub btnSlew_Click(sender As Object, e As EventArgs) Handles btnSlew.Click
        Dim fp = New Profile()
        fp.DeviceType = "Focuser" 'Set the device type to "Focuser"
        If IsNumeric(txtNewPos.Text) Then
            Dim newpos As Integer = CInt(txtNewPos.Text)

            slewtostep(newpos)
            fp.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(newpos))
            fp.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(newpos))

        End If
    End Sub

    ''' <summary>
    ''' Sends txtNewPos as the current position. The value must be 0 to 65535 and is split into high
    ''' and low bytes, 65535 giving 255 and 255. It goes out as command 62 for the stepper or 54 for
    ''' the DC motor.
    ''' </summary>
    Private Sub btnPosSet_Click(sender As Object, e As EventArgs) Handles btnPosSet.Click
        Dim wrote As UInteger

        Dim high As Integer
        Dim low As Integer
        Dim pos As Integer
        Dim fp = New Profile()
        fp.DeviceType = "Focuser" 'Set the device type to "Focuser"
        If IsNumeric(txtNewPos.Text) Then
            pos = CInt(txtNewPos.Text)
            ' Out-of-range numbers are rejected with a message before anything is sent;
            ' non-numeric text is ignored silently.
            If pos < 0 Or pos > 65535 Then
                MessageBox.Show("Enter a value between 0 and 65535")
                Return
            End If
            high = Floor(pos / 256)
            low = pos - high * 256

            If focusmode Then
                fillbuffer(62, high, low, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 62
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "57"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While

                ' The label takes pos even when the wait timed out; only the stepper path also
                ' stores it in the profile.
                lblCurrPos.Text = CStr(pos)

                fp.WriteValue(s_csDriverID_stepper, "S_CPOS", CStr(pos))
                fp.WriteValue(s_csDriverID_stepper, "S_APOS", CStr(pos))

            Else
                ' The DC path updates only the label and writes nothing to the profile.
                fillbuffer(54, high, low, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                While RespCode <> 54
                    If Timeout Then
                        Timeout = False
                        lblTimeoutSrc.Text = "58"
                        numtimeout += 1
                        Exit While
                    End If
                    Application.DoEvents()
                End While
                lblCurrPos.Text = CStr(pos)
            End If
        End If
    End Sub


End Class

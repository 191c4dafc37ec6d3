' Drives a USB HID focuser and power/dew hub from the main form, and mirrors its state into the
' ASCOM profile store. Commands are packed by fillbuffer and sent with AHid_Write. Each sender
' then spins on Application.DoEvents until RespCode equals the command byte, or until the
' tmrTimeout tick raises the shared Timeout flag. Two timers poll the Focuser and Switch profiles:
' a target position that differs from the current one triggers slewtostep, and switch or dew
' values that disagree with the form's cached state flip the matching controls. Dlg_OnCreate loads
' the AHid library for the process bitness and initialises it with the window handle, and
' Dlg_OnDeviceChange tracks whether the out and in pipes are attached. Option Compare Text makes
' every string "=" here case-insensitive, so "false" matches "False".
Option Compare Text

Imports System.IO
Imports ASCOM.Utilities
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Slew to Step"

    ''' <summary>
    ''' Moves the focuser to an absolute position. It takes direction and distance from steppos in
    ''' stepper mode or dcpos in DC mode, splits the distance into two bytes, sends one in or out
    ''' command and waits for its echo. The position label is refreshed from steppos or dcpos as
    ''' they stand when the wait ends.
    ''' </summary>
    Private Sub slewtostep(newpos As Integer)
        Dim distance As Integer = 0
        Dim outward As Boolean
        Dim high, low As Integer
        Dim wrote As UInt32
        Dim reva As Boolean

        ' The profile is opened in the Focuser scope and is only used by the stepper branch, for
        ' the S_Moving flag and the position pair.
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"

        ' The reverse flag is only sent in DC mode, where it follows the delay byte.
        If chkRev.Checked = True Then
            reva = True
        Else
            reva = False
        End If

        'Calculate the direction move in steps
        If newpos < 0 Or newpos > 65535 Then
            MessageBox.Show("Enter a value between 0 and 65535")
            Exit Sub
        End If

        ' For example, steppos 500 and newpos 800 give distance 300, outward True. A target equal
        ' to the current position returns before any timer or profile value is touched.
        If focusmode Then
            If newpos = steppos Then
                Exit Sub
            End If
            If newpos > steppos Then
                distance = newpos - steppos
                outward = True
            End If
            If newpos < steppos Then
                distance = steppos - newpos
                outward = False
            End If
        Else
            If newpos = dcpos Then
                Exit Sub
            End If
            If newpos > dcpos Then
                distance = newpos - dcpos
                outward = True
            End If
            If newpos < dcpos Then
                distance = dcpos - newpos
                outward = False
            End If
        End If

        'Value higher than 255 must be divied
        If distance <= 255 Then
            high = 0
            low = distance

        Else
            ' Splits the distance into high and low bytes, e.g. 1000 steps gives high 3 and low 232
            ' (3 * 256 + 232). The 0-65535 check keeps high within one byte.
            high = Math.Floor(distance / 256)
            low = distance - high * 256
        End If

        ' Stopped only after the early returns, so every path that reaches here also reaches the
        ' restart at the end of the method.
        tmrTempHum.Stop()
        RespCode = 0 : Timeout = False ' each wait below ends on this move's own reply or timeout, not on an earlier one

        ' A slider value v gives a delay of 105 - v. For example, 50 gives 55, so a faster slider
        ' setting sends a shorter delay.
        stepdelay = 100 - trkSpeed.Value + 5

        'Ascom rules the code below is for ASCOM device only

        If focusmode Then
            ' S_Moving stays "True" for the whole stepper move and is reset to "False" after the
            ' wait, whether the echo arrived or the wait timed out.
            fPro.WriteValue(s_csDriverID_stepper, "S_Moving", "True")
            If outward = True Then
                ' S_CPOS and S_APOS are both set to the target, so tmr_ascom_focus_Tick finds no
                ' difference between them and does not start a second slew.
                fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
                fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

                ' STSTEPOUT moves to a higher position and STSTEPIN to a lower one. Both carry the
                ' delay first and then the high and low distance bytes.
                fillbuffer(STSTEPOUT, stepdelay, high, low, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                ' The wait limit is 4000 ms; the tmrTimeout tick raises Timeout, which ends the
                ' loop below.
                tmrTimeout.Interval = 4000
                ' DoEvents keeps window messages flowing, so the timer tick can fire and RespCode
                ' can change while this loop spins. On timeout the flag is cleared for the next
                ' wait, lblTimeoutSrc gets a code naming this wait point, and numtimeout is
                ' incremented.
                Do Until RespCode = STSTEPOUT
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "59"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                lblCurrPos.Text = steppos
                Application.DoEvents()
            Else
                fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
                fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

                ' Uses the same byte layout as the outward move; only the command byte and the
                ' echo waited for differ.
                fillbuffer(STSTEPIN, stepdelay, high, low, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                Do Until RespCode = STSTEPIN
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "60"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                lblCurrPos.Text = steppos
                Application.DoEvents()
            End If
            fPro.WriteValue(s_csDriverID_stepper, "S_Moving", "False")
        Else
            ' Code not for ASCOM
            stepdelay = 100 - trkSpeed.Value + 5

            If outward = True Then
                txtSpeed.Text = stepdelay

                fillbuffer(DCSTEPOUT, high, low, stepdelay, reva, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                ' Same wait pattern as the stepper branch, with its own timeout codes.
                Do Until RespCode = DCSTEPOUT
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "61"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                lblCurrPos.Text = dcpos
                Application.DoEvents()
            Else
                txtSpeed.Text = stepdelay

                fillbuffer(DCSTEPIN, high, low, stepdelay, reva, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                Do Until RespCode = DCSTEPIN
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "62"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                lblCurrPos.Text = dcpos
                Application.DoEvents()
            End If
        End If
        tmrTempHum.Start()
    End Sub

#End Region

    ''' <summary>
    ''' Sends the focuser to the first preset box's position. Text that IsNumeric rejects does
    ''' nothing. Numeric text is converted implicitly to Integer, and the profile pair is set equal
    ''' before the slew so the focus timer does not repeat it.
    ''' </summary>
    Private Sub btnGo1_Click(sender As Object, e As EventArgs) Handles btnGo1.Click
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"
        Dim newpos As Integer
        ' Connect to the current Pro via ASCOM to set the step position

        If IsNumeric(txtPre1.Text) Then
            newpos = txtPre1.Text

            fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
            fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

            slewtostep(newpos)

        End If

    End Sub

    Private Sub btnGo2_Click(sender As Object, e As EventArgs) Handles btnGo2.Click
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"
        Dim newpos As Integer
        ' Connect to the current Pro via ASCOM to set the step position

        If IsNumeric(txtPre2.Text) Then
            newpos = txtPre2.Text

            fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
            fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

            slewtostep(newpos)

        End If

    End Sub

    Private Sub btnGo3_Click(sender As Object, e As EventArgs) Handles btnGo3.Click
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"
        Dim newpos As Integer
        ' Connect to the current Pro via ASCOM to set the step position

        If IsNumeric(txtPre3.Text) Then
            newpos = txtPre3.Text

            fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
            fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

            slewtostep(newpos)

        End If

    End Sub

    Private Sub btnGo4_Click(sender As Object, e As EventArgs) Handles btnGo4.Click
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"
        Dim newpos As Integer
        ' Connect to the current Pro via ASCOM to set the step position

        If IsNumeric(txtPre4.Text) Then
            newpos = txtPre4.Text

            fPro.WriteValue(s_csDriverID_stepper, "S_CPOS", newpos)
            fPro.WriteValue(s_csDriverID_stepper, "S_APOS", newpos)

            slewtostep(newpos)

        End If

    End Sub

    ''' <summary>
    ''' contstep False means continuous focusing and True means fixed steps. The letter in
    ''' lblContStep is what connect_set reads back to restore the choice.
    ''' </summary>
    Private Sub rdoCont_CheckedChanged(sender As Object) Handles rdoCont.CheckedChanged
        If rdoCont.Checked = True Then
            lblContStep.Text = "C"
            contstep = False
        End If

    End Sub

    Private Sub rdoSteps_CheckedChanged(sender As Object) Handles rdoSteps.CheckedChanged
        If rdoSteps.Checked = True Then
            lblContStep.Text = "S"
            contstep = True
        End If
    End Sub


    ''' <summary>
    ''' The startup guard keeps the hub from being commanded while the form is being set up.
    ''' Switching on sends half the slider value, converted with round-half-to-even: 100 gives 50,
    ''' 75 gives 37.5 and so 38. Switching off sends 0. dew3_state records the requested state after
    ''' the wait even if it timed out, and tmr_ascom_switch_Tick compares against it.
    ''' </summary>
    Private Sub swiD3_CheckedChanged(sender As Object) Handles swiD3.CheckedChanged
        If startup = False Then
            Dim i As Integer
            Dim wrote As UInt32
            If swiD3.Checked = True Then
                i = trkDew3.Value / 2
                fillbuffer(&HFA, i, 0, 0, 0, 0, 0, 0)

                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                Do Until RespCode = &HFA
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "63"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                dew3_state = True
            Else
                fillbuffer(&HFA, 0, 0, 0, 0, 0, 0, 0)
                _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
                emptybuffer()
                tmrTimeout.Interval = 4000
                Do Until RespCode = &HFA
                    If Timeout = True Then
                        Timeout = False
                        lblTimeoutSrc.Text = "64"
                        numtimeout += 1
                        Exit Do
                    End If
                    Application.DoEvents()
                Loop
                dew3_state = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no startup guard. tmr_ascom_switch_Tick also calls it with e as Nothing, which is safe
    ''' here because e is never read.
    ''' </summary>
    Private Sub trkDew3_MouseUp(sender As Object, e As MouseEventArgs) Handles trkDew3.MouseUp
        lblDew3.Text = trkDew3.Value & "%"
        Dim i As Integer
        Dim wrote As UInt32
        If swiD3.Checked = True Then
            i = trkDew3.Value / 2
            fillbuffer(&HFA, i, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000
            Do Until RespCode = &HFA
                If Timeout = True Then
                    Timeout = False
                    lblTimeoutSrc.Text = "65"
                    numtimeout += 1
                    Exit Do
                End If
                Application.DoEvents()
            Loop
            dew3_state = True
        Else
            fillbuffer(&HFA, 0, 0, 0, 0, 0, 0, 0)
            _write1 = AHid_Write(_OBS_OUT_PIPE, BufferOut, _repSize1, wrote)
            emptybuffer()
            tmrTimeout.Interval = 4000
            Do Until RespCode = &HFA
                If Timeout = True Then
                    Timeout = False
                    lblTimeoutSrc.Text = "66"
                    numtimeout += 1
                    Exit Do
                End If
                Application.DoEvents()
            Loop
            dew3_state = False
        End If
    End Sub

    ''' <summary>
    ''' Updates only the display and focusmode. Writing IsStep to the profile and setting lblMode
    ''' are done in rdoStepperMode_CheckedChanged, which tests both buttons, so either button's
    ''' event brings the mode fully into line.
    ''' </summary>
    Private Sub rdoDCMode_CheckedChanged(sender As Object) Handles rdoDCMode.CheckedChanged
        ' Note the mode has changed

        If rdoDCMode.Checked = True Then
            lblSpeedHead.Text = "Focus Speed DC"
            trkSpeed.Visible = False
            trkDCSpeed.Visible = True
            focusmode = False
            ' Any value other than "False" shows ASCOM, because the label text stands in for both
            ' connection states.
            If ascom_stepper_connected = "False" Then
                lblFocusMode.Text = "DC"
            Else
                lblFocusMode.Text = "ASCOM"
            End If
            chkTempComp.Visible = False
        End If

        If rdoStepperMode.Checked = True Then
            lblSpeedHead.Text = "Focus Speed Stepper"
            trkSpeed.Visible = True
            trkDCSpeed.Visible = False
            focusmode = True
            If ascom_stepper_connected = "False" Then
                lblFocusMode.Text = "Stepper"
            Else
                lblFocusMode.Text = "ASCOM"
            End If
            chkTempComp.Visible = True
        End If

    End Sub

    Private Sub rdoStepperMode_CheckedChanged(sender As Object) Handles rdoStepperMode.CheckedChanged
        ' Note the mode has changed
        Dim fPro As New Profile
        fPro.DeviceType = "Focuser"

        If rdoDCMode.Checked = True Then
            ' IsStep is stored in the Focuser profile as "0" for DC and "1" for stepper.
            fPro.WriteValue(s_csDriverID_stepper, "IsStep", "0")
            lblSpeedHead.Text = "Focus Speed DC"
            trkSpeed.Visible = False
            trkDCSpeed.Visible = True
            focusmode = False
            If ascom_stepper_connected = "False" Then
                lblFocusMode.Text = "DC"
            Else
                lblFocusMode.Text = "ASCOM"
            End If
            lblMode.Text = "D"
        End If

        If rdoStepperMode.Checked = True Then
            fPro.WriteValue(s_csDriverID_stepper, "IsStep", "1")
            lblSpeedHead.Text = "Focus Speed Stepper"
            trkSpeed.Visible = True
            trkDCSpeed.Visible = False
            focusmode = True
            If ascom_stepper_connected = "False" Then
                lblFocusMode.Text = "Stepper"
            Else
                lblFocusMode.Text = "ASCOM"
            End If
            lblMode.Text = "S"
        End If
    End Sub
    ''' <summary>
    ''' Shows the message in a centred form2 dialog. ShowDialog blocks the caller until the user
    ''' closes it.
    ''' </summary>
    Private Sub ERRBOX(errstr As String)

        ' Custom error message box routine..

        Dim errForm As New form2

        errForm.StartPosition = FormStartPosition.CenterScreen

        errForm.Label1.Text = errstr
        errForm.ShowDialog()

    End Sub

    Private Sub txtSteps_Leave(sender As Object, e As EventArgs) Handles txtSteps.Leave
        ' Only the numeric test is applied here. Non-numeric text is reset to 10, and numeric text
        ' is left as typed.
        If IsNumeric(txtSteps.Text) = False Then
            ERRBOX("Please enter a numeric value between 1 and 99")
            txtSteps.Text = 10
        End If
    End Sub

    Private Sub txtFil1_VisibleChanged(sender As Object, e As EventArgs) Handles txtFil1.VisibleChanged
    End Sub


    Private Sub txtFil1_KeyUp(sender As Object, e As KeyEventArgs) Handles txtFil1.KeyUp
    End Sub


    ''' <summary>
    ''' Trims filter names to five characters, for example "Luminance" becomes "Lumin". The repaint
    ''' and settings save happen only when a trim occurred.
    ''' </summary>
    Private Sub txtFil1_Leave(sender As Object, e As EventArgs) Handles txtFil1.Leave

        ' Filter name error trap routine

        If Len(txtFil1.Text) > 5 Then
            txtFil1.Text = Microsoft.VisualBasic.Left(txtFil1.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil2_Leave(sender As Object, e As EventArgs) Handles txtFil2.Leave

        ' Filter name error trap routine

        If Len(txtFil2.Text) > 5 Then
            txtFil2.Text = Microsoft.VisualBasic.Left(txtFil2.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil3_Leave(sender As Object, e As EventArgs) Handles txtFil3.Leave

        ' Filter name error trap routine

        If Len(txtFil3.Text) > 5 Then
            txtFil3.Text = Microsoft.VisualBasic.Left(txtFil3.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil4_Leave(sender As Object, e As EventArgs) Handles txtFil4.Leave

        ' Filter name error trap routine

        If Len(txtFil4.Text) > 5 Then
            txtFil4.Text = Microsoft.VisualBasic.Left(txtFil4.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil5_Leave(sender As Object, e As EventArgs) Handles txtFil5.Leave

        ' Filter name error trap routine

        If Len(txtFil5.Text) > 5 Then
            txtFil5.Text = Microsoft.VisualBasic.Left(txtFil5.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil6_Leave(sender As Object, e As EventArgs) Handles txtFil6.Leave

        ' Filter name error trap routine

        If Len(txtFil6.Text) > 5 Then
            txtFil6.Text = Microsoft.VisualBasic.Left(txtFil6.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    Private Sub txtFil7_Leave(sender As Object, e As EventArgs) Handles txtFil7.Leave

        ' Filter name error trap routine

        If Len(txtFil7.Text) > 5 Then
            txtFil7.Text = Microsoft.VisualBasic.Left(txtFil7.Text, 5)
            Me.Invalidate()
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Raises the flag that every wait loop in this file polls; each loop clears it when it acts on
    ''' it.
    ''' </summary>
    Private Sub tmrTimeout_Tick(sender As Object, e As EventArgs) Handles tmrTimeout.Tick
        Timeout = True
    End Sub

    ''' <summary>
    ''' Only the Celsius handler is held back during startup; the Fahrenheit one always updates
    ''' lblUnit.
    ''' </summary>
    Private Sub rdoDegC_CheckedChanged(sender As Object) Handles rdoDegC.CheckedChanged
        If startup = False Then
            If rdoDegC.Checked = True Then
                lblUnit.Text = "C"
            End If
        End If
    End Sub

    Private Sub rdoDegF_CheckedChanged(sender As Object) Handles rdoDegF.CheckedChanged
        If rdoDegF.Checked = True Then
            lblUnit.Text = "F"
        End If
    End Sub

    ''' <summary>
    ''' Restores the radio buttons from the letters kept in the labels. Each Checked change raises
    ''' the handlers above, so a stored "S" mode also rewrites IsStep in the profile. A letter other
    ''' than the ones tested leaves that group unchanged.
    ''' </summary>
    Private Sub connect_set()

        'Stepper mode
        If lblUnit.Text = "C" Then rdoDegC.Checked = True
        If lblUnit.Text = "F" Then rdoDegF.Checked = True
        If lblMode.Text = "D" Then rdoDCMode.Checked = True
        If lblMode.Text = "S" Then rdoStepperMode.Checked = True

        If lblContStep.Text = "C" Then rdoCont.Checked = True
        If lblContStep.Text = "S" Then rdoSteps.Checked = True

    End Sub


#Region "ASCOM Focuser Connect Tick"
    ''' <summary>
    ''' Polls the Focuser profile on each tick. The stored strings are converted to Integer as they
    ''' are read.
    ''' </summary>
    Private Sub tmr_ascom_focus_Tick(sender As Object, e As EventArgs) Handles tmr_ascom_focus.Tick

        Dim P As New Profile                           ' New Pro switch profile
        P.DeviceType = "Focuser"                       ' Set type

        Dim cpos As Integer = P.GetValue(s_csDriverID_stepper, "S_CPOS")
        Dim apos As Integer = P.GetValue(s_csDriverID_stepper, "S_APOS") 'Get the aposition from the driver in ASCOM
        Dim tcomp As String = P.GetValue(s_csDriverID_stepper, "TempComp") 'Get the status the temp comp from the driver in ASCOM

        'Slew to the new position required
        If cpos <> apos Then
            P.WriteValue(s_csDriverID_stepper, "S_CPOS", apos)
            P.WriteValue(s_csDriverID_stepper, "S_APOS", apos)
            slewtostep(apos)
        End If

        ' if switch temp comp has changed
        ' Check the temp comp on the driver at ASCOM level
        If chkTempComp.Checked = False And tcomp = "True" Then chkTempComp.Checked = True
        If tcomp = "False" And chkTempComp.Checked = True Then chkTempComp.Checked = False

    End Sub
#End Region

#Region "ASCOM Switch Connect Tick"
    ''' <summary>
    ''' Polls the Switch profile and brings the power switches, dew switches and dew sliders into
    ''' line with it.
    ''' </summary>
    Private Sub tmr_ascom_switch_Tick(sender As Object, e As EventArgs) Handles tmr_ascom_switch.Tick


        Dim P As New Profile                           ' New Pro switch profile
        P.DeviceType = "Switch"                        ' Set type

        Dim sw1 As Integer = P.GetValue(s_csDriverID_switch, "S1")          'Power 1 Status
        Dim sw2 As Integer = P.GetValue(s_csDriverID_switch, "S2")          'Power 2 Status
        Dim sw3 As Integer = P.GetValue(s_csDriverID_switch, "S3")          'Power 3 Status
        Dim sw4 As Integer = P.GetValue(s_csDriverID_switch, "S4")          'Power 4 Status
        Dim d1 As Integer = P.GetValue(s_csDriverID_switch, "D1")          'Dew Heater 1 On Off Status
        Dim d2 As Integer = P.GetValue(s_csDriverID_switch, "D2")          'Dew Heater 2 On Off Status
        Dim d3 As Integer = P.GetValue(s_csDriverID_switch, "D3")          'Dew Heater 3 On Off Status
        Dim d1v As Integer = P.GetValue(s_csDriverID_switch, "D1V")        'Dew Heater 1 Value
        Dim d2v As Integer = P.GetValue(s_csDriverID_switch, "D2V")        'Dew Heater 2 Value
        Dim d3v As Integer = P.GetValue(s_csDriverID_switch, "D3V")        'Dew Heater 3 Value

        ' Check the power switch status on the driver at ASCOM level
        If power1_state = False And sw1 = 1 Then swiP1.Checked = True
        If power1_state = True And sw1 = 0 Then swiP1.Checked = False
        If power2_state = False And sw2 = 1 Then swiP2.Checked = True
        If power2_state = True And sw2 = 0 Then swiP2.Checked = False
        If power3_state = False And sw3 = 1 Then swiP3.Checked = True
        If power3_state = True And sw3 = 0 Then swiP3.Checked = False
        If power4_state = False And sw4 = 1 Then swiP4.Checked = True
        If power4_state = True And sw4 = 0 Then swiP4.Checked = False

        ' Check the dew heater switch status on the driver at ASCOM level
        If dew1_state = False And d1 = 1 Then swiD1.Checked = True
        If dew1_state = True And d1 = 0 Then swiD1.Checked = False
        If dew2_state = False And d2 = 1 Then swiD2.Checked = True
        If dew2_state = True And d2 = 0 Then swiD2.Checked = False
        If dew3_state = False And d3 = 1 Then swiD3.Checked = True
        If dew3_state = True And d3 = 0 Then swiD3.Checked = False

        ' Levels outside 0-100 are ignored. Setting Value from code raises no MouseUp, so the
        ' slider's MouseUp handler is called to show the level and send it to the hub.
        If trkDew1.Value <> d1v Then
            If d1v >= 0 And d1v < 101 Then
                trkDew1.Value = d1v
                trkDew1_MouseUp(trkDew1, Nothing)
            End If
        End If

        If trkDew2.Value <> d2v Then
            If d2v >= 0 And d2v < 101 Then
                trkDew2.Value = d2v
                trkDew2_MouseUp(trkDew2, Nothing)
            End If
        End If

        If trkDew3.Value <> d3v Then
            If d3v >= 0 And d3v < 101 Then
                trkDew3.Value = d3v
                trkDew3_MouseUp(trkDew3, Nothing)
            End If
        End If


    End Sub
#End Region
#Region "ASCOM Enable Disable Focus"
    ''' <summary>
    ''' enable_focus turns back on exactly the same sixteen controls.
    ''' </summary>
    Private Sub disable_focus()             ' disable the whole focus area

        btnFocusIn.Enabled = False
        btnFocusOut.Enabled = False
        rdoCont.Enabled = False
        rdoSteps.Enabled = False
        txtSteps.Enabled = False
        txtBack.Enabled = False
        trkSpeed.Enabled = False
        trkDCSpeed.Enabled = False
        chkTempComp.Enabled = False

        txtNewPos.Enabled = False
        btnSlew.Enabled = False
        btnPosSet.Enabled = False

        btnGo1.Enabled = False
        btnGo2.Enabled = False
        btnGo3.Enabled = False
        btnGo4.Enabled = False

    End Sub

    Private Sub enable_focus()             ' enable the whole focus area

        btnFocusIn.Enabled = True
        btnFocusOut.Enabled = True
        rdoCont.Enabled = True
        rdoSteps.Enabled = True
        txtSteps.Enabled = True
        txtBack.Enabled = True
        trkSpeed.Enabled = True
        trkDCSpeed.Enabled = True
        chkTempComp.Enabled = True

        txtNewPos.Enabled = True
        btnSlew.Enabled = True
        btnPosSet.Enabled = True

        btnGo1.Enabled = True
        btnGo2.Enabled = True
        btnGo3.Enabled = True
        btnGo4.Enabled = True

    End Sub
#End Region

    ''' <summary>
    ''' Picks the x64 or x86 subfolder of the start-up folder to match the bitness of the running
    ''' process, and loads AHid.dll from there by full path.
    ''' </summary>
    Private Sub LoadAHidDll()
        Dim dllpath As String

        If Environment.Is64BitProcess = True Then
            dllpath = Path.Combine(Application.StartupPath, "x64\", "AHid.dll")
        Else
            dllpath = Path.Combine(Application.StartupPath, "x86\", "AHid.dll")
        End If

        ' LoadLibrary returns 0 on failure. A parameterless Win32Exception picks up the last Win32
        ' error code as its message.
        If LoadLibrary(dllpath) = 0 Then
            Throw New Win32Exception
        End If
    End Sub

    ''' <summary>
    ''' Handles window creation by loading the AHid library and initialising it with this window's
    ''' handle and the ASCII bytes of the device key string.
    ''' </summary>
    Protected Sub Dlg_OnCreate(ByRef m As Message)
        Dim Parm1 As Byte()
        Dim Intf As Byte
        Dim VidPid As String
        VidPid = "YOUR_AHID_DEVICE_KEY"
        Parm1 = System.Text.Encoding.ASCII.GetBytes(VidPid)
        ' This call sits outside the Try block, so an exception from a failed load is not caught
        ' here; the Catch covers only AHid_Init.
        LoadAHidDll()

        Try

            Intf = AHid_Init(m.HWnd, Parm1)

        Catch
            MessageBox.Show("An important application component could not be found!", "Error!", MessageBoxButtons.OK)
            Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Keeps each pipe's attach flag in step with what AHid_Attached answers for that pipe.
    ''' </summary>
    Protected Sub Dlg_OnDeviceChange(ByRef m As Message)
        ' Only the low 32 bits of each message parameter are kept, so a 64-bit value never
        ' overflows the UInteger. For example, &H100000005 becomes 5.
        Dim wparam As UInteger = m.WParam.ToInt64() And UInteger.MaxValue
        Dim lparam As UInteger = m.LParam.ToInt64() And UInteger.MaxValue
        ' _attached1 follows the out pipe and _attached2 the in pipe. Any answer other than
        ' attached or removed leaves the flag as it was.
        Select Case AHid_Attached(_OBS_OUT_PIPE, wparam, lparam)
            Case AHID_DEVICE_ATTACHED : _attached1 = True
            Case AHID_DEVICE_REMOVED : _attached1 = False
        End Select
        Select Case AHid_Attached(_OBS_IN_PIPE, wparam, lparam)
            Case AHID_DEVICE_ATTACHED : _attached2 = True
            Case AHID_DEVICE_REMOVED : _attached2 = False
        End Select
    End Sub

End Class
